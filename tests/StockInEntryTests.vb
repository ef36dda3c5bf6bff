Imports OfficeOpenXml

''' <summary>The stock-in entry screens, BulkEntryForm (室内零售) and CellEntryForm (录入入库).</summary>
Public Class StockInEntryTests
    Inherits ProgramTest

    ''' <summary>
    ''' BulkEntryForm and CellEntryForm share this database.
    ''' </summary>
    Private ReadOnly Conn As String = CreateDatabase(BulkEntryDatabase(), "原料入库存管理.sql")
    ''' <summary>
    ''' For a path ending in a backslash, the account name and .db3, replacing that ending with /x
    ''' and taking the directory name leaves the folder in front of it; the exports go there.
    ''' </summary>
    Private ReadOnly ExportFolder As String = Path.GetDirectoryName(BulkEntryDatabase().Replace("\" & Account & ".db3", "/x"))

    Public Sub New()
        ' Deleting the folder makes the first export below fail.
        If Directory.Exists(ExportFolder) Then Directory.Delete(ExportFolder, True)
        ' itemlist入库检验 feeds BulkEntryForm and 主表入库 feeds CellEntryForm, with two rows each.
        Execute(Conn, "insert into itemlist入库检验 (入库日期, 商品编号, 商品名, 数量, 单价, 有效期) values ('2026-12-01', 'A1', '辣椒', 5, 2, '2027-06-30'), ('2026-12-02', 'A2', '花椒', 3, 4, '2027-07-31')")
        Execute(Conn, "insert into 主表入库 (入库日期, 商品编号, 商品名, 生产日期, 数量) values ('2026-12-01', 'B1', '八角', '2026-11-01', 2), ('2026-12-02', 'B2', '桂皮', '2026-11-02', 6)")
    End Sub

    <Fact>
    Public Sub BulkEntryShowsItsTableAndReportsItsHiddenSteps()
        Dim form As BulkEntryForm = Open(ApplicationHost.MainForm.StockAlarmForm)
        ' The grid shows the seeded table before the load stops.
        Assert.Equal({"辣椒", "花椒"}, Values(form._dataGrid, "商品名"))
        ' The load then stops at its blank column names; the two lookup lists stop at hidden strings.
        Assert.Contains("Object reference not set to an instance of an object", MessageBoxes.Texts)
        Assert.Empty(DataHelper.LookupItems)
        Assert.Empty(DataHelper.SettingEntries)

        ' Editing 规格 raises a message that starts with "Column".
        form._dataGrid.Rows(0).Cells("规格").Value = "1kg"
        Assert.StartsWith("Column", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub BulkEntryPastesAppendsTrimsAndExports()
        Dim form As BulkEntryForm = Open(ApplicationHost.MainForm.StockAlarmForm)
        ' Pasted from row 0, column 9, the 7 goes into 数量 and the x into the next column; the
        ' second line holds only the 8, for 数量 on row 1.
        PasteInto(form._dataGrid, "7" & vbTab & "x" & Environment.NewLine & "8", 0, 9)
        Assert.Equal({7R, 8R}, Values(form._dataGrid, "数量"))

        form._appendButton.PerformClick()
        ' The two rows plus 5000 appended blanks: 2 + 5000 = 5002.
        Assert.Equal(5002, CType(form._dataGrid.DataSource, DataTable).Rows.Count)
        Press(form._saveButton)
        Assert.Equal(2, CType(form._dataGrid.DataSource, DataTable).Rows.Count)
        AssertKeyboardSaveTrims(form._dataGrid, form._saveButton)

        form._exportButton.PerformClick()
        ' The first export fails because the constructor deleted the folder.
        Assert.StartsWith("文件不存在", MessageBoxes.Last)
        Directory.CreateDirectory(ExportFolder)
        form.ExportNameTextBox.Text = "检验"
        form._exportButton.PerformClick()
        Dim file As String = MessageBoxes.Last.Substring("已保存到".Length)
        Dim cells = New ExcelPackage(New FileInfo(file)).Workbook.Worksheets("数据").Cells
        Assert.Equal("有效期", cells(1, 12).Value)
        ' Text, not Value, compares the date as the cell displays it.
        Assert.Equal("2027-06-30", cells(2, 12).Text)
        Assert.Equal("辣椒", cells(2, 7).Value)
        ' Deleting the file leaves the folder empty for the next test's export.
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub BulkEntrySaveRefusesACodeWithoutAName()
        Dim form As BulkEntryForm = Open(ApplicationHost.MainForm.StockAlarmForm)
        ' The second row keeps its code but loses its name.
        form._dataGrid.Rows(1).Cells("商品名").Value = DBNull.Value
        Press(form._saveButton)
        Assert.Equal("请选择商品名", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub BulkEntrySaveFillsDateAndOperatorThenStopsAtTheLatestDate()
        Dim form As BulkEntryForm = Open(ApplicationHost.MainForm.StockAlarmForm)
        form._dataGrid.Rows(0).Cells("入库日期").Value = DBNull.Value
        Press(form._saveButton)
        ' The blank date takes the picker's day, and each blank operator, row 1's included,
        ' becomes 张三.
        Assert.Equal(form._datePicker.Value.Date, CDate(form._dataGrid.Rows(0).Cells("入库日期").Value).Date)
        Assert.Equal("张三", form._dataGrid.Rows(1).Cells("经办人").Value)
        Assert.StartsWith("Invalid ConnectionString format", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub BulkEntryContextMenuOpensEachScreenAndClosingShowsTheMenu()
        Dim form As BulkEntryForm = Open(ApplicationHost.MainForm.StockAlarmForm)
        Dim menu = ApplicationHost.MainForm
        ' Each of the eleven context-menu items is paired with the screen its click must bring up.
        Dim targets As New Dictionary(Of ToolStripMenuItem, Form) From {
            {form._newRecordMenuItem, menu.NewRecordForm}, {form._exportMenuItem, menu.ExportForm}, {form._fullImportMenuItem, menu.FullImportForm},
            {form._productsMenuItem, menu.ProductsForm}, {form._inventoryMenuItem, menu.InventoryForm}, {form._costsMenuItem, menu.CostsForm},
            {form._expiryMenuItem, menu.ExpiryForm}, {form._alertsMenuItem, menu.AlertsForm}, {form._suppliersMenuItem, menu.SuppliersForm},
            {form._casesMenuItem, menu.CasesForm}, {form._pepperTypesMenuItem, menu.PepperTypesForm}}
        For Each item In targets
            ' Each click hides this screen, so it is shown again first.
            form.Show()
            item.Key.PerformClick()
            Opened.Add(item.Value)
            Assert.False(form.Visible, item.Key.Text)
            Assert.True(item.Value.Visible, item.Key.Text)
            item.Value.Hide()
        Next
        form.Show()
        ' Closing the screen must show the hidden menu.
        menu.Hide()
        form.Close()
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub CellEntryLoadsPastesAppendsTrimsAndExports()
        Dim form As CellEntryForm = Open(ApplicationHost.MainForm.StockInForm)
        Assert.Equal({"八角", "桂皮"}, Values(form.DataGridView1, "商品名"))
        ' Three lines pasted from row 0, column 3 meet only two rows, so C3 finds no row and 条码
        ' holds C1 and C2.
        PasteInto(form.DataGridView1, "C1" & Environment.NewLine & "C2" & Environment.NewLine & "C3", 0, 3)
        Assert.Equal({"C1", "C2"}, Values(form.DataGridView1, "条码"))

        form.AddRowsButton.PerformClick()
        ' The two rows plus 1000 added blanks: 2 + 1000 = 1002.
        Assert.Equal(1002, CType(form.DataGridView1.DataSource, DataTable).Rows.Count)
        Press(form.提交按钮)
        Assert.Equal(2, CType(form.DataGridView1.DataSource, DataTable).Rows.Count)
        AssertKeyboardSaveTrims(form.DataGridView1, form.提交按钮)

        Directory.CreateDirectory(ExportFolder)
        form.ExportButton.PerformClick()
        Dim file As String = MessageBoxes.Last.Substring("已保存到".Length)
        Dim cells = New ExcelPackage(New FileInfo(file)).Workbook.Worksheets("数据").Cells
        Assert.Equal("生产日期", cells(1, 8).Value)
        ' Row 3 holds the second seeded row's 生产日期.
        Assert.Equal("2026-11-02", cells(3, 8).Text)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub CellEntrySaveRefusesACodeWithoutANameThenStopsAtTheLatestDate()
        Dim form As CellEntryForm = Open(ApplicationHost.MainForm.StockInForm)
        ' A code without a name is refused.
        form.DataGridView1.Rows(0).Cells("商品名").Value = DBNull.Value
        Press(form.提交按钮)
        Assert.Equal("请选择商品名", MessageBoxes.Last)
        ' The resize check runs on the screen as the refusal left it.
        AssertGridFollowsAResize(form, form.DataGridView1)

        form.DataGridView1.Rows(0).Cells("商品名").Value = "八角"
        Press(form.提交按钮)
        Assert.Equal("张三", form.DataGridView1.Rows(0).Cells("经办人").Value)
        Assert.StartsWith("Invalid ConnectionString format", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub GridHelpersOnAScreensGrid()
        Dim form As CellEntryForm = Open(ApplicationHost.MainForm.StockInForm)
        Dim grid = form.DataGridView1
        ' With the header, row 0 holds the column names and each data row moves down by one: 八角 is
        ' at (1, 4) with the header and at (0, 4) without it, and the first upper bound grows by
        ' one.
        Dim withHeader = DataHelper.GridToArray(grid, True)
        Assert.Equal("入库单号", withHeader(0, 0))
        Assert.Equal("八角", withHeader(1, 4))
        Assert.Equal(4, withHeader.GetUpperBound(0))
        Dim withoutHeader = DataHelper.GridToArray(grid, False)
        Assert.Equal("八角", withoutHeader(0, 4))
        Assert.Equal(3, withoutHeader.GetUpperBound(0))

        ' Row 0 already has an operator, so only the blank in row 1 is filled.
        grid.Rows(0).Cells("经办人").Value = "李四"
        DataHelper.FillBlankTexts(grid, "经办人", "王五")
        ' Both rows already have a 生产日期, so nothing changes.
        DataHelper.FillBlankDates(grid, "生产日期", #2026-12-31#)
        Assert.Equal({"李四", "王五"}, Values(grid, "经办人"))
        Assert.Equal({#2026-11-01#, #2026-11-02#}, Values(grid, "生产日期"))

        ' HasDateBefore reads a hidden column name: an empty grid passes, a row stops there.
        Assert.Throws(Of ArgumentException)(Sub() DataHelper.HasDateBefore(grid, Date.MinValue))
        Dim table As DataTable = grid.DataSource
        ' Deleting marks row 0 as Deleted but keeps it in Rows; after the two blank rows are
        ' added, the table holds four.
        table.Rows(0).Delete()
        table.Rows.Add(table.NewRow())
        table.Rows.Add(table.NewRow())
        Assert.Same(table, DataHelper.RemoveEmptyRows(table))
        ' The two blank rows go, while the deleted row and 桂皮 stay, so the count is 2 and row 0 is
        ' still Deleted.
        Assert.Equal(2, table.Rows.Count)
        Assert.Equal(DataRowState.Deleted, table.Rows(0).RowState)
        table.Rows.Clear()
        ' With no rows, HasDateBefore returns False.
        Assert.False(DataHelper.HasDateBefore(grid, Date.MaxValue))
    End Sub
End Class
