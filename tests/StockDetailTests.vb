Imports OfficeOpenXml

''' <summary>Stock-in and stock-out detail (ExportForm, DataEntryForm2) and the monthly stock-take.</summary>
Public Class StockDetailTests
    Inherits ProgramTest

    ''' <summary>
    ''' Both the database and the export folder of these screens live under this account folder.
    ''' </summary>
    Private ReadOnly Library As String = "D:\原料库进销存\" & Account & "\"
    Private ReadOnly Conn As String = CreateDatabase(Library & "数据\" & Account & ".db", "货品专属库.sql")

    ''' <summary>
    ''' Seeds two stock-in rows and two stock-out rows and creates the export folder.
    ''' </summary>
    Public Sub New()
        Execute(Conn, "insert into 入库明细 (入库日期, 货品名称, 供应商, 入库数量, 入库金额) values ('2026-12-01', '辣椒', '甲厂', 8, 120), ('2026-12-02', '花椒', '乙厂', 4, 20)")
        Execute(Conn, "insert into 出库明细 (条码, 货品名称, 出库数量, 出库日期) values ('6901', '辣椒', 2, '2026-12-01'), ('6902', '花椒', 1, '2026-12-02')")
        Directory.CreateDirectory(Library & "导出")
    End Sub

    Private Function StockIn() As ExportForm
        Return Open(ApplicationHost.MainForm.StockInRecordForm)
    End Function

    ''' <summary>The day's rows as the load would show them had it got past GetLatestDate.</summary>
    Private Function StockInWithRows() As ExportForm
        Dim form = StockIn()
        ' Opens the same file Conn created and puts its whole table into the grid.
        form.数据表格.DataSource = Query("Data Source=" & Library & "数据\" & Account & ".db;Version=3;UseUTF16Encoding=True", "select * from 入库明细")
        Return form
    End Function

    <Fact>
    Public Sub StockInLoadStopsAtTheHiddenLatestDateAndLogsIt()
        Dim form = StockIn()
        ' The load stops at the connection-string message and leaves the grid without a source.
        Assert.StartsWith("Invalid ConnectionString format", MessageBoxes.Last)
        Assert.Null(form.数据表格.DataSource)
        ' ExportForm's file defines FAST_LOG, so the error also goes to the day's file under Log/.
        Dim log As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log", Now.ToString("yyyy-MM-dd") & ".log")
        Dim text As String = ""
        ' Polls up to 50 times, 100 ms apart, because the entry can reach the file after the
        ' message box.
        For tries As Integer = 1 To 50
            If File.Exists(log) Then
                ' FileShare.ReadWrite lets the file be read while the program may still hold it
                ' open for writing.
                Using reader As New StreamReader(New FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                    text = reader.ReadToEnd()
                End Using
            End If
            If text.Contains("WAR System.ArgumentException: Invalid ConnectionString format") Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The logged stack trace names the method that failed.
        Assert.Contains("at ExportForm.LoadSqliteData", text)
    End Sub

    <Fact>
    Public Sub StockInSaveRefusesNegativeAmountsBeforeTouchingAnything()
        Dim form = StockInWithRows()
        ' A negative amount on row 1 and a blank date on row 0 show which check runs first.
        form.数据表格.Rows(1).Cells("入库金额").Value = -20
        form.数据表格.Rows(0).Cells("入库日期").Value = DBNull.Value
        form.SaveButton.PerformClick()
        Assert.Equal("数量和金额不能为负数", MessageBoxes.Last)
        ' The date is still blank, so the negative check runs before any blank is filled.
        Assert.True(IsDBNull(form.数据表格.Rows(0).Cells("入库日期").Value))
    End Sub

    <Fact>
    Public Sub StockInSaveFillsBlankDatesThenStopsAtTheHiddenLatestDate()
        Dim form = StockInWithRows()
        form.数据表格.Rows(0).Cells("入库日期").Value = DBNull.Value
        form.SaveButton.PerformClick()
        ' The blank date takes the date picker's day.
        Assert.Equal(form.DTP_入库日期.Value.Date, CDate(form.数据表格.Rows(0).Cells("入库日期").Value).Date)
        Assert.StartsWith("Invalid ConnectionString format", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub StockInExportsToTheLibrarysExportFolder()
        Dim form = StockInWithRows()
        ' The text box gives the start of the file name.
        form.TXT_文件名.Text = "入库"
        form.ExportButton.PerformClick()
        Dim file As String = MessageBoxes.Last.Substring("成功生成文件 ".Length)
        Assert.StartsWith(Path.GetFullPath(Library & "导出\入库"), file)
        ' Row 1 holds the headers, and row 3 is the second data row.
        Dim cells = New ExcelPackage(New FileInfo(file)).Workbook.Worksheets("bom").Cells
        Assert.Equal("货品名称", cells(1, 3).Value)
        Assert.Equal("花椒", cells(3, 3).Value)
    End Sub

    <Fact>
    Public Sub StockOutLoadsPastesAppendsTrimsAndExports()
        Dim form As DataEntryForm2 = Open(ApplicationHost.MainForm.ShipmentEntryForm)
        Assert.Equal({"6901", "6902"}, Values(form.数据表格, "条码"))
        ' A one-column block pasted from row 0, column 5 writes 5 and 6 into 出库数量 as Doubles.
        PasteInto(form.数据表格, "5" & Environment.NewLine & "6", 0, 5)
        Assert.Equal(6R, form.数据表格.Rows(1).Cells("出库数量").Value)

        form.txt_文件名.Text = "出库"
        form.ExportButton.PerformClick()
        Dim cells = New ExcelPackage(New FileInfo(MessageBoxes.Last.Substring("成功生成文件 ".Length))).Workbook.Worksheets("bom").Cells
        Assert.Equal("出库日期", cells(1, 8).Value)
        ' Dates are exported with a day-only format.
        Assert.Equal("yyyy-MM-dd", cells(2, 8).Style.Numberformat.Format)

        form.AddRowsButton.PerformClick()
        ' The two rows plus the 1000 blanks the button adds: 2 + 1000 = 1002.
        Assert.Equal(1002, CType(form.数据表格.DataSource, DataTable).Rows.Count)
        Press(form.SaveButton)
        Assert.Equal(2, CType(form.数据表格.DataSource, DataTable).Rows.Count)
        AssertKeyboardSaveTrims(form.数据表格, form.SaveButton)
    End Sub

    <Fact>
    Public Sub StockOutSaveRefusesABarcodeWithoutQuantity()
        Dim form As DataEntryForm2 = Open(ApplicationHost.MainForm.ShipmentEntryForm)
        ' A barcode with no quantity is refused.
        form.数据表格.Rows(0).Cells("出库数量").Value = DBNull.Value
        Press(form.SaveButton)
        Assert.Equal("请填写出库数量", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub StockOutSaveFillsBlanksThenStopsAtTheHiddenLatestDate()
        Dim form As DataEntryForm2 = Open(ApplicationHost.MainForm.ShipmentEntryForm)
        form.数据表格.Rows(0).Cells("出库日期").Value = DBNull.Value
        Press(form.SaveButton)
        ' The save fills the operator column with 张三 before it stops.
        Assert.Equal("张三", form.数据表格.Rows(0).Cells("经办人").Value)
        Assert.StartsWith("Invalid ConnectionString format", MessageBoxes.Last)
        AssertGridFollowsAResize(form, form.数据表格)
    End Sub
End Class

''' <summary>
''' Tests the monthly stock-take screen against its own biz database, with November 2026 picked.
''' </summary>
Public Class MonthlyStockTakeTests
    Inherits ProgramTest

    Private ReadOnly Biz As String = CreateDatabase(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "\db\" & Account & "\biz\" & Account & "_biz.db"), "biz.sql")
    Private ReadOnly Form As MonthlyReportForm

    Public Sub New()
        ' Five receipts, with columns number, date, stock and price: 1 in October with 5; 2 at
        ' 20:00 on 30 November with 3; 3 in November with no stock; 4 in November with 2 and price
        ' 7.5; 5 on 1 December with 4.
        Execute(Biz, "insert into 原料入库登记单 values (1, @p0, 5, null), (2, @p1, 3, null), (3, @p2, null, null), (4, @p3, 2, 7.5), (5, @p4, 4, null)",
                New Date(2026, 10, 3), New Date(2026, 11, 30, 20, 0, 0), New Date(2026, 11, 5), New Date(2026, 11, 6), New Date(2026, 12, 1))
        Form = Open(ApplicationHost.MainForm.SingleMonthStatisticsForm)
        ' Any day in the month picks that month, so the 15th picks November.
        Form.MonthPicker.Value = New Date(2026, 11, 15)
    End Sub

    Private Function Prices() As Object()
        ' Returns the prices in receipt order, one per seeded row.
        Return Query(Biz, "select 库存单价 from 原料入库登记单 order by 入库单号").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray()
    End Function

    <Fact>
    Public Sub StockTakeRunsTheMonthEndAloneAndStopsAtItsFirstHiddenStepBeforePricing()
        Form.StockTakeButton.PerformClick()
        ' Only receipt 4 has a price, as it was seeded, so pricing never ran.
        Assert.Equal({DBNull.Value, DBNull.Value, DBNull.Value, 7.5R, DBNull.Value}, Prices())
        ' Exactly one message is raised: the failure of the first step.
        Assert.StartsWith("处理失败：Invalid ConnectionString format", Assert.Single(MessageBoxes.Texts))
    End Sub

    <Fact>
    Public Sub PricingCoversEveryReceiptUpToMonthEndThatHasStock()
        Form.PriceStockedReceipts()
        ' Receipts 1 and 2 get 0, and 2 counts because 20:00 on 30 November is still before month
        ' end. Receipt 3 has no stock, 4 keeps 7.5, and 5 falls in December.
        Assert.Equal({0R, 0R, DBNull.Value, 7.5R, DBNull.Value}, Prices())
    End Sub

    <Fact>
    Public Sub ManualMonthEndClearsThePricesOfThePickedMonth()
        Execute(Biz, "update 原料入库登记单 set 库存单价 = 9")
        ' The first confirmation is answered Cancel, so nothing changes.
        MessageBoxes.Answers.Enqueue(DialogResult.Cancel)
        Form.ContextMenuStrip.Items(0).PerformClick()
        Assert.Equal({9R, 9R, 9R, 9R, 9R}, Prices())
        ' With no queued answer, the second run clears the prices dated in November (receipts 2, 3
        ' and 4) and leaves October and December alone.
        Form.ContextMenuStrip.Items(0).PerformClick()
        Assert.Equal({9R, DBNull.Value, DBNull.Value, DBNull.Value, 9R}, Prices())
        Assert.Equal("将删除当月月末库存！", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub NegativeMonthEndStockIsListed()
        Dim monthEnd As New Date(2026, 11, 30, 23, 59, 59)
        ' M1 and M2 fall at November's month end; M3 falls at October's, outside the picked month.
        Execute(Biz, "insert into 月末库存表 values ('M1', -2, @p0), ('M2', 4, @p0), ('M3', -1, @p1)", monthEnd, monthEnd.AddMonths(-1))
        ' True means negative stock exists, and the message lists only M1.
        Assert.True(Form.ValidateNegativeAmounts())
        Assert.Equal("月末库存不能为负数,补足原料方可执行盘点！" & vbNewLine & "原料库存：M1存在未补足的盘亏", MessageBoxes.Last)
        Execute(Biz, "delete from 月末库存表 where 原料物料编号 = 'M1'")
        ' With M1 gone, no negative stock remains at the picked month end.
        Assert.False(Form.ValidateNegativeAmounts())
    End Sub

    <Fact>
    Public Sub SaveMonthRecordsThePickedDay()
        Form.SaveMonth()
        ' The picked day itself, not the month end, is stored as text.
        Assert.Equal("2026-11-15", Query(Biz, "select 月末操作时间 from 月末操作表").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub BackAndCloseReturnToTheMenu()
        ' Back hides the screen and shows the menu; closing the screen does the same.
        Form.BackButton.PerformClick()
        Assert.False(Form.Visible)
        Assert.True(ApplicationHost.MainForm.Visible)
        ApplicationHost.MainForm.Hide()
        Form.Show()
        Form.Close()
        Assert.True(ApplicationHost.MainForm.Visible)
    End Sub
End Class
