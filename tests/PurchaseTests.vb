Imports OfficeOpenXml

''' <summary>Batch print (RecordsForm), purchases (GridEditorForm) and consumption (RecordGridForm2, SecondaryRecordGridForm2).</summary>
Public Class PurchaseTests
    Inherits ProgramTest

    ''' <summary>
    ''' Every path the tests below create lives under this account folder.
    ''' </summary>
    Private ReadOnly Root As String = "D:\2019YQ\" & Account
    Private ReadOnly Conn As String = CreateDatabase(Root & "/db/" & Account & ".sqlite", "2019YQ.sql")

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from these two stock rows
    ''' and two purchases.
    ''' </summary>
    Public Sub New()
        Execute(Conn, "insert into 入库 (品名, 数量) values ('辣椒', 5), ('花椒', 3)")
        Execute(Conn, "insert into 进货 (Name, Total, Date, PayStatus) values ('甲厂', 100, '2026-12-01', '已付'), ('乙厂', 50, '2026-12-02', '未付')")
    End Sub

    <Fact>
    Public Sub BatchPrintLoadsPastesABlockAppendsTrimsExportsAndClosesToTheMenu()
        Dim form As RecordsForm = Open(ApplicationHost.MainForm.StockInQueryForm)
        Assert.Equal({"辣椒", "花椒"}, Values(form.DataGrid, "品名"))
        ' The two-line, two-field block is pasted from row 0, column 1, so each line's first field
        ' lands in 品名 and its second in 数量, replacing both rows.
        PasteInto(form.DataGrid, "八角" & vbTab & "9" & Environment.NewLine & "桂皮" & vbTab & "4", 0, 1)
        Assert.Equal({"八角", "桂皮"}, Values(form.DataGrid, "品名"))
        ' Quantities come back as Double, hence the R suffix.
        Assert.Equal({9R, 4R}, Values(form.DataGrid, "数量"))

        ' Appending reloads the table first, so the pasted edits go.
        form.AppendButton.PerformClick()
        ' The two reloaded rows plus the 5000 blank rows the button appends: 2 + 5000 = 5002.
        Assert.Equal(5002, CType(form.DataGrid.DataSource, DataTable).Rows.Count)
        ' A mouse-down on save removes the blank rows and leaves the two that hold data.
        MouseDownOn(form.SaveButton)
        Assert.Equal(2, CType(form.DataGrid.DataSource, DataTable).Rows.Count)
        AssertKeyboardSaveTrims(form.DataGrid, form.SaveButton)

        form.txtno.Text = "批次"
        form.ExportButton.PerformClick()
        ' An export into a folder that does not exist is refused with a message.
        Assert.StartsWith("路径不存在", MessageBoxes.Last)
        Directory.CreateDirectory(Root & "\")
        form.ExportButton.PerformClick()
        ' The export is named after txtno and written into Root; row 1 holds the headers, so row 3
        ' is the second data row.
        Dim cells = New ExcelPackage(New FileInfo(Root & "\批次.xlsx")).Workbook.Worksheets("进货").Cells
        Assert.Equal("品名", cells(1, 2).Value)
        ' The append reloaded the database rows, so 花椒 is back in the second row.
        Assert.Equal("花椒", cells(3, 2).Value)

        ApplicationHost.MainForm.Hide()
        ' Closing the screen shows the hidden menu again.
        form.Close()
        Assert.True(ApplicationHost.MainForm.Visible)
    End Sub

    <Fact>
    Public Sub BatchPrintRefusesDuplicateNames()
        Dim form As RecordsForm = Open(ApplicationHost.MainForm.StockInQueryForm)
        ' Renaming the second row to match the first makes the two names collide.
        form.DataGrid.Rows(1).Cells("品名").Value = "辣椒"
        Press(form.SaveButton)
        Assert.Equal("品名辣椒重复！！", MessageBoxes.Last)
        ' The refusal leaves the 入库 table untouched.
        Assert.Equal({"辣椒", "花椒"}, Query(Conn, "select 品名 from 入库 order by 编号").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub BatchPrintSaveWritesTheRowsThenCreateTableStopsAtItsBlankConnection()
        Dim form As RecordsForm = Open(ApplicationHost.MainForm.StockInQueryForm)
        form.DataGrid.Rows(1).Cells("品名").Value = "八角"
        ' The save writes the grid into 入库 first and then stops while building the table, on a
        ' connection string it cannot parse.
        Press(form.SaveButton)
        Assert.Equal({"辣椒", "八角"}, Query(Conn, "select 品名 from 入库 order by 编号").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        ' The message quotes the connection-string part that was rejected.
        Assert.StartsWith("Invalid ConnectionString format for part ""甲仓甲仓""", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub PurchasesLoadPasteTrimAndExport()
        Dim form As GridEditorForm = Open(ApplicationHost.MainForm.PurchaseEntryForm)
        Assert.Equal({"甲厂", "乙厂"}, Values(form.MainDataGrid, "Name"))
        ' The second line has only a Name field, so row 1 keeps its other cells.
        PasteInto(form.MainDataGrid, "丙厂" & vbTab & "1" & Environment.NewLine & "丁厂", 0, 1)
        Assert.Equal({"丙厂", "丁厂"}, Values(form.MainDataGrid, "Name"))

        Dim table As DataTable = form.MainDataGrid.DataSource
        ' The two blank rows stand for blanks a user could leave behind; the mouse-down save must
        ' remove them.
        table.Rows.Add(table.NewRow())
        table.Rows.Add(table.NewRow())
        MouseDownOn(form.SaveButton)
        Assert.Equal(2, CType(form.MainDataGrid.DataSource, DataTable).Rows.Count)
        AssertKeyboardSaveTrims(form.MainDataGrid, form.SaveButton)

        Directory.CreateDirectory(Root & "\")
        form.txtno.Text = "进货"
        form.ExportButton.PerformClick()
        ' The success message ends with the full path of the written file, taken here from after
        ' its fixed prefix.
        Dim file As String = MessageBoxes.Last.Substring("表格导出成功，导出的excel是：".Length)
        ' The file name starts with txtno's text inside Root and may carry more after it.
        Assert.StartsWith(Path.GetFullPath(Root & "\进货"), file)
        ' Nothing reloads the grid in this test, so the pasted 丁厂 is what gets exported.
        Assert.Equal("丁厂", New ExcelPackage(New FileInfo(file)).Workbook.Worksheets("进货").Cells(3, 2).Value)
    End Sub

    <Fact>
    Public Sub PurchasesSaveRefusesANameWithoutTotalThenFillsDefaultsAndStopsAtTheLatestDate()
        Dim form As GridEditorForm = Open(ApplicationHost.MainForm.PurchaseEntryForm)
        ' A purchase that has a name but no Total is refused before any other step.
        form.MainDataGrid.Rows(0).Cells("Total").Value = DBNull.Value
        Press(form.SaveButton)
        Assert.Equal("总计为必填项", MessageBoxes.Last)

        form.MainDataGrid.Rows(0).Cells("Total").Value = 80
        form.MainDataGrid.Rows(1).Cells("Date").Value = DBNull.Value
        form.MainDataGrid.Rows(1).Cells("PayStatus").Value = DBNull.Value
        ' The default pay status comes from the main menu's combo box, not from this screen.
        ApplicationHost.MainForm.cbPayStatus.Text = "赊账"
        Press(form.SaveButton)
        ' The blank Date is filled from the screen's dtpDate, and the blank PayStatus from that
        ' combo box.
        Assert.Equal(form.dtpDate.Value.Date, CDate(form.MainDataGrid.Rows(1).Cells("Date").Value).Date)
        Assert.Equal("赊账", form.MainDataGrid.Rows(1).Cells("PayStatus").Value)
        Assert.StartsWith("Invalid ConnectionString format", MessageBoxes.Last)
    End Sub
End Class

''' <summary>
''' Two consumption screens that share one database: WholeShipmentForm shows 原料消费 and
''' MonthStatisticsForm shows 产品消费.
''' </summary>
Public Class ConsumptionTests
    Inherits ProgramTest

    Private ReadOnly Kind As String = "D:\原料库进销存\产品管理\" & Account & "\"
    Private ReadOnly Conn As String = CreateDatabase(Kind & "商品入库\" & Account & "入库.db", "商品入库.sql")

    ''' <summary>
    ''' Seeds two rows in each table and creates the folder the screens export into.
    ''' </summary>
    Public Sub New()
        Execute(Conn, "insert into 原料消费 (物料消费单号, 入库商品编号, 消费数量, 消费日期) values ('X1', 'A1', 2, '2026-12-01 08:00'), ('X2', 'A2', 3, '2026-12-02 09:30')")
        Execute(Conn, "insert into 产品消费 (物料消费单号, 产品编号, 消费数量, 消费日期) values ('Y1', 'P1', 1, '2026-12-01 10:00'), ('Y2', 'P2', 4, '2026-12-02 11:00')")
        Directory.CreateDirectory(Kind & "原料消费流水\")
    End Sub

    <Theory>
    <InlineData(False, "入库商品编号", 9, 5002)>
    <InlineData(True, "产品编号", 7, 1002)>
    Public Sub ConsumptionLoadsPastesAppendsTrimsAndExports(product As Boolean, codeColumn As String, dateColumn As Integer, appended As Integer)
        ' False picks WholeShipmentForm, with code column 入库商品编号, the date at grid index 9 and
        ' 5000 appended rows; True picks MonthStatisticsForm, with 产品编号, index 7 and 1000 rows.
        Dim form As Form = Open(If(product, DirectCast(ApplicationHost.MainForm.MonthStatisticsForm, Form), ApplicationHost.MainForm.WholeShipmentForm))
        ' The two forms have different types, so the grid is taken as the form's only DataGridView
        ' and the buttons are found by name: Button1 appends, Button2 exports and Button3 saves.
        Dim grid As DataGridView = form.Controls.OfType(Of DataGridView)().Single()
        Assert.Equal(If(product, {"P1", "P2"}, {"A1", "A2"}), Values(grid, codeColumn))
        ' A one-column block pasted from row 0, column 1 rewrites 物料消费单号 on both rows.
        PasteInto(grid, "Z1" & Environment.NewLine & "Z2", 0, 1)
        Assert.Equal("Z2", grid.Rows(1).Cells("物料消费单号").Value)

        CType(form.Controls.Find("Button1", True)(0), Button).PerformClick()
        ' The two loaded rows plus the appended blanks: 2 + 5000 = 5002, or 2 + 1000 = 1002.
        Assert.Equal(appended, CType(grid.DataSource, DataTable).Rows.Count)
        MouseDownOn(form.Controls.Find("Button3", True)(0))
        Assert.Equal(2, CType(grid.DataSource, DataTable).Rows.Count)
        AssertKeyboardSaveTrims(grid, form.Controls.Find("Button3", True)(0))

        CType(form.Controls.Find("Button2", True)(0), Button).PerformClick()
        ' The message is 导出完成, then a CRLF, then the file path.
        Dim file As String = MessageBoxes.Last.Substring(("导出完成" & vbCrLf).Length)
        Dim cells = New ExcelPackage(New FileInfo(file)).Workbook.Worksheets("sheet1").Cells
        ' Excel columns count from 1 and grid indexes from 0, hence dateColumn + 1; the date in
        ' row 2 keeps its minutes in the number format.
        Assert.Equal("消费日期", cells(1, dateColumn + 1).Value)
        Assert.Equal("yyyy-MM-dd HH:mm", cells(2, dateColumn + 1).Style.Numberformat.Format)
    End Sub

    <Theory>
    <InlineData(False, "入库商品编号", "入库商品编号为空")>
    <InlineData(True, "产品编号", "产品编号为空")>
    Public Sub ConsumptionSaveRefusesAnOrderWithoutCodeThenStopsAtTheLatestDate(product As Boolean, codeColumn As String, refusal As String)
        Dim form As Form = Open(If(product, DirectCast(ApplicationHost.MainForm.MonthStatisticsForm, Form), ApplicationHost.MainForm.WholeShipmentForm))
        Dim grid As DataGridView = form.Controls.OfType(Of DataGridView)().Single()
        Dim save As Button = form.Controls.Find("Button3", True)(0)
        ' An order number with no code is refused with the screen's own message.
        grid.Rows(0).Cells(codeColumn).Value = DBNull.Value
        Press(save)
        Assert.Equal(refusal, MessageBoxes.Last)

        grid.Rows(0).Cells(codeColumn).Value = "C9"
        Press(save)
        ' Once the code is set, the save fills 仓库编号 with the account name before it stops at the
        ' connection string.
        Assert.Equal(Account, grid.Rows(0).Cells("仓库编号").Value)
        Assert.StartsWith("Invalid ConnectionString format", MessageBoxes.Last)
        AssertGridFollowsAResize(form, grid)
    End Sub
End Class
