Imports OfficeOpenXml

''' <summary>Master data (DataBrowserForm) and raw-material stock (StockListForm).</summary>
Public Class MasterDataTests
    Inherits ProgramTest

    ''' <summary>
    ''' Each test instance gets its own database, built from the 小料.sql script under the account's
    ''' folder, and the constructor seeds it, so every fact starts from the same two 配料 rows and two
    ''' 原料库 rows.
    ''' </summary>
    Private ReadOnly Conn As String = CreateDatabase("小料\" & Account & "\" & Account & ".db", "小料.sql")

    Public Sub New()
        ' 序号 1 and 2 are the keys the product screen sorts on, so newest first puts L2 in grid row
        ' 0 and L1 in grid row 1.
        Execute(Conn, "insert into 配料 (序号, 落料日期, 线号) values (1, '2026-12-01', 'L1'), (2, '2026-12-02', 'L2')")
        ' Here 序号 holds dates, and sorting them newest first puts 花椒 (2026-12-03) ahead of 辣椒
        ' (2025-12-01).
        Execute(Conn, "insert into 原料库 (序号, 原料品名, 数量) values ('2025-12-01', '辣椒', 5), ('2026-12-03', '花椒', 7)")
        ' The export folder: on Linux the path's backslashes are part of one folder name.
        Directory.CreateDirectory("小料\" & Account)
    End Sub

    ''' <summary>
    ''' Reads the sheet at index 1, the same index the exporters write to.
    ''' </summary>
    Private Shared Function Sheet(file As String) As ExcelWorksheet
        Return New ExcelPackage(New FileInfo(file)).Workbook.Worksheets(1)
    End Function

    <Fact>
    Public Sub ProductsOpenWithTheNewestFirstThenStopAtTheHiddenColumns()
        Dim form As DataBrowserForm = Open(ApplicationHost.MainForm.ProductsForm)
        Assert.Equal({2L, 1L}, Values(form.dgvTani, "序号"))
        ' The rows are already in the grid when the load fails, and its null-reference error is
        ' the last message shown.
        Assert.Equal("Object reference not set to an instance of an object", MessageBoxes.Last)
        Assert.StartsWith(form.dtpYearMonth.Value.ToString("yyyy年"), form.dtpYearMonth.Text)
    End Sub

    <Fact>
    Public Sub ProductsPasteACopiedColumnAndExportIt()
        Dim form As DataBrowserForm = Open(ApplicationHost.MainForm.ProductsForm)
        ' Pasting at row 0, column 2 (线号) writes L7 over row 0 and L8 over row 1.
        PasteInto(form.dgvTani, "L7" & Environment.NewLine & "L8", 0, 2)
        Assert.Equal({"L7", "L8"}, Values(form.dgvTani, "线号"))

        form.Text2.Text = "配料"
        form.btnGoToSearch.PerformClick()
        ' The expected path is rebuilt the way the export names its file: the text typed in Text2
        ' followed by today's date.
        Dim file As String = "小料\" & Account & "\配料" & Now.ToString("yyyy_MM_dd") & ".xlsx"
        Assert.Equal("导出完成 " & Path.GetFullPath(file), MessageBoxes.Last)
        Dim cells As ExcelWorksheet = Sheet(file)
        Assert.Equal("线号", cells.Cells(1, 3).Value)
        Assert.Equal("L7", cells.Cells(2, 3).Value)
        ' Cell (2,1) is the first grid row's 序号, which is 2 because the rows are shown newest
        ' first.
        Assert.Equal(2L, Convert.ToInt64(cells.Cells(2, 1).Value))
    End Sub

    <Fact>
    Public Sub ProductsUpdateWritesTheGridBackTheCurrentRowToo()
        Dim form As DataBrowserForm = Open(ApplicationHost.MainForm.ProductsForm)
        form.dgvTani.Rows(1).Cells("线号").Value = "L5"
        ' Row 0 is left mid-edit with L6 still in the editing control, so the expected result
        ' shows the update also takes the current cell's pending text.
        form.dgvTani.CurrentCell = form.dgvTani.Rows(0).Cells("线号")
        form.dgvTani.BeginEdit(True)
        form.dgvTani.EditingControl.Text = "L6"
        form.btnGoToImport.PerformClick()
        Assert.Equal("-2089891508", MessageBoxes.Last)
        ' Read back by 序号 descending, the rows come out as grid row 0 (L6) and then grid row 1
        ' (L5).
        Assert.Equal({"L6", "L5"}, Query(Conn, "select 线号 from 配料 order by 序号 desc").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray())
    End Sub

    <Fact>
    Public Sub ProductsSaveStepsPriceStampAndCopyTheOutboundRows()
        ' Both purchase rows carry the same 落料日期, 2026-12-01; one has a 余量 of 2.5 and the other a
        ' null 余量.
        Execute(Conn, "insert into 购入信息 (落料日期, ""in"", 余量) values ('2026-12-01', '2026-11-01', 2.5), ('2026-12-01', '2026-10-01', null)")
        Dim form As DataBrowserForm = Open(ApplicationHost.MainForm.ProductsForm)
        ' As the load does once past its hidden column names.
        form.dgvTani.AllowUserToAddRows = False
        form.dgvTani.Rows(1).Cells("出库净数").Value = 12.5
        form.FormatDateColumn()
        form.LoadLatestValues()
        form.SubtractColumns()
        form.SaveRowsToDatabase()
        Dim saved As DataRow = Query(Conn, "select 线号, ""in"", Weight from 出库信息").Rows.Cast(Of DataRow).Single()
        ' Grid row 1 is 序号 1, so the single saved row holds line L1, the picker's date and time as
        ' text, and a Weight of 10.
        Assert.Equal({"L1", form.dtpYearMonth.Value.ToString("yyyy-MM-dd HH:mm:ss"), 10R}, saved.ItemArray)
    End Sub

    <Fact>
    Public Sub ProductsSaveStopsAtItsFirstHiddenStep()
        Dim form As DataBrowserForm = Open(ApplicationHost.MainForm.ProductsForm)
        ' The first press answers Cancel to the confirmation, so the save does nothing and the
        ' caption label stays hidden.
        MessageBoxes.Answers.Enqueue(DialogResult.Cancel)
        Press(form.btnReload)
        Assert.False(form.CaptionLabel.Visible)

        Press(form.btnReload)
        ' The confirmation is the second-to-last message, and the last one is the connection error
        ' raised from the joined path pieces.
        Assert.Equal("是否确认保存？", MessageBoxes.Texts(MessageBoxes.Texts.Count - 2))
        Assert.StartsWith("Invalid ConnectionString format for part ""-2089878453-2089878790" & Account, MessageBoxes.Last)
        Assert.True(form.CaptionLabel.Visible)
    End Sub

    <Fact>
    Public Sub StockLoadsNewestFirstPastesAndExportsWithADateColumn()
        Dim form As StockListForm = Open(ApplicationHost.MainForm.InventoryForm)
        Assert.Equal({"花椒", "辣椒"}, Values(form.DataGridView8, "原料品名"))
        ' Column 7 in the zero-based grid is column 8 in the one-based sheet, which is 入库日期.
        PasteInto(form.DataGridView8, "2026-12-05" & Environment.NewLine & "2026-12-06", 0, 7)
        form.Text2.Text = "库存"
        form.ExportButton.PerformClick()
        Dim cells As ExcelWorksheet = Sheet("小料\" & Account & "\库存" & Now.ToString("yyyy_MM_dd") & ".xlsx")
        Assert.Equal("入库日期", cells.Cells(1, 8).Value)
        Assert.Equal("2026-12-05", cells.Cells(2, 8).Text)
        ' The date column is given a yyyy-MM-dd format, so the cell's Text reads the pasted date
        ' back unchanged.
        Assert.Equal("yyyy-MM-dd", cells.Cells(2, 8).Style.Numberformat.Format)
    End Sub

    <Fact>
    Public Sub StockAppendsAThousandRowsAndTheSavePressTrimsThem()
        Dim form As StockListForm = Open(ApplicationHost.MainForm.InventoryForm)
        form.AddRowsButton.PerformClick()
        Dim table As DataTable = form.DataGridView8.DataSource
        ' The two seeded rows plus 1000 appended blank rows make 1002.
        Assert.Equal(1002, table.Rows.Count)
        Press(form.SaveButton)
        ' Pressing save removes the 1000 blank rows and leaves the two seeded ones.
        Assert.Equal(2, CType(form.DataGridView8.DataSource, DataTable).Rows.Count)
        AssertKeyboardSaveTrims(form.DataGridView8, form.SaveButton)
    End Sub

    <Fact>
    Public Sub StockSaveRefusesANumberWithoutAName()
        Dim form As StockListForm = Open(ApplicationHost.MainForm.InventoryForm)
        ' This row keeps its 数量 but loses its name, which makes it invalid.
        form.DataGridView8.Rows(0).Cells("原料品名").Value = DBNull.Value
        Press(form.SaveButton)
        Assert.Equal("数据无效", MessageBoxes.Last)
        ' Two named rows remain in the database, so the refused save wrote nothing.
        Assert.Equal(2L, Query(Conn, "select count(*) n from 原料库 where 原料品名 is not null").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub StockSaveFillsBlanksThenStopsAtTheLatestDate()
        Dim form As StockListForm = Open(ApplicationHost.MainForm.InventoryForm)
        Dim table As DataTable = form.DataGridView8.DataSource
        ' The new row has only a name and a count, so the save has to fill 录入人 and 序号 itself
        ' before it reaches the connection error.
        table.Rows.Add(DBNull.Value, DBNull.Value, "八角", DBNull.Value, DBNull.Value, 3)
        Press(form.SaveButton)
        Assert.Equal("张三", table.Rows(2)("录入人"))
        Assert.Equal(form.DateTimePicker11.Value.Date, CDate(table.Rows(2)("序号")).Date)
        Assert.StartsWith("Invalid ConnectionString format", MessageBoxes.Last)
        AssertGridFollowsAResize(form, form.DataGridView8)
    End Sub
End Class
