Imports System.ComponentModel
Imports System.Reflection

''' <summary>The main menu, registration and the year-end settlement.</summary>
Public Class MenuTests
    Inherits ProgramTest

    ''' <summary>
    ''' The application's single main form, shared by every test; the tests show and hide it rather
    ''' than create a new one.
    ''' </summary>
    Private ReadOnly Menu As MainForm = ApplicationHost.MainForm

    <Fact>
    Public Sub EveryMenuItemHidesTheMenuAndOpensItsScreen()
        ' Each menu item is paired with the form its click must bring up, and the loop clicks them
        ' in this order.
        Dim items As New Dictionary(Of ToolStripMenuItem, Form) From {
            {Menu.客户列表ToolStripMenuItem, Menu.CustomerListForm}, {Menu.录入进货ToolStripMenuItem, Menu.AddCustomerForm},
            {Menu.进货总量ToolStripMenuItem, Menu.PurchaseEntryForm}, {Menu.出货查询ToolStripMenuItem, Menu.PurchaseDetailForm},
            {Menu.入库查询ToolStripMenuItem, Menu.StockInQueryForm}, {Menu.入库明细ToolStripMenuItem, Menu.StockInRecordForm},
            {Menu.录入入库ToolStripMenuItem, Menu.StockInForm}, {Menu.散件出货ToolStripMenuItem, Menu.LooseShipmentForm},
            {Menu.整件出货ToolStripMenuItem, Menu.WholeShipmentForm}, {Menu.录入出货ToolStripMenuItem, Menu.ShipmentEntryForm},
            {Menu.出货明细ToolStripMenuItem, Menu.ShipmentDetailForm}, {Menu.室内零售ToolStripMenuItem, Menu.StockAlarmForm},
            {Menu.一月统计ToolStripMenuItem, Menu.SingleMonthStatisticsForm}, {Menu.月进货总量ToolStripMenuItem, Menu.MonthStatisticsForm},
            {Menu.库存查询ToolStripMenuItem, Menu.InventoryForm}, {Menu.库存报警ToolStripMenuItem, Menu.StockReminderForm},
            {Menu.统计报表ToolStripMenuItem, Menu.ProductsForm}}
        For Each item In items
            ' The previous click hid the menu, so it is shown again first; otherwise Visible would
            ' already be False and the first assertion would prove nothing.
            Menu.Show()
            item.Key.PerformClick()
            ' The form goes into Opened before the assertions, so it is recorded even when one of
            ' them fails.
            Opened.Add(item.Value)
            ' The item's text is the assertion message, so a failure names the item that caused
            ' it.
            Assert.False(Menu.Visible, item.Key.Text)
            Assert.True(item.Value.Visible, item.Key.Text)
            ' Hiding the screen leaves only the menu for the next round.
            item.Value.Hide()
        Next
    End Sub

    <Fact>
    Public Sub ScreensWhoseLoadFailedWithNoAccountSelectedCloseToTheMenu()
        ' With no account selected, the open button still brings up the menu, so each of these
        ' three screens loads without an account.
        My.Forms.UserListForm.UserList.SelectedItem = Nothing
        My.Forms.UserListForm.OpenButton.PerformClick()
        For Each item In {Menu.室内零售ToolStripMenuItem, Menu.入库查询ToolStripMenuItem, Menu.统计报表ToolStripMenuItem}
            ' Clearing in each round makes First() the first message raised by this click alone.
            MessageBoxes.Texts.Clear()
            item.PerformClick()
            ' The click hid the menu, so the screen is the last open form that is visible and is
            ' not the account list.
            Dim screen As Form = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Visible AndAlso f IsNot My.Forms.UserListForm)
            Assert.Equal("Object reference not set to an instance of an object", MessageBoxes.Texts.First())
            screen.Close()
            Assert.True(screen.IsDisposed, item.Text)
            Assert.True(Menu.Visible, item.Text)
        Next
    End Sub

    <Fact>
    Public Sub TheMenuCannotBeClosedAndYearEndOpensRegistration()
        Menu.Show()
        ' Close on the menu is cancelled: the form is neither disposed nor hidden.
        Menu.Close()
        Assert.False(Menu.IsDisposed)
        Assert.True(Menu.Visible)

        Dim screen As Form = Open(Menu.StockInQueryForm)
        ' Year-end settlement disposes the open screen, hides the menu and shows LoginForm.
        Menu.年终结算ToolStripMenuItem.PerformClick()
        Assert.True(screen.IsDisposed)
        Assert.False(Menu.Visible)
        Assert.True(Menu.LoginForm.Visible)
        Opened.Add(Menu.LoginForm)
    End Sub

    <Fact>
    Public Sub RegistrationAddsTheNameOnceAndCopiesLibSqlite()
        Dim login As LoginForm = Open(Menu.LoginForm)
        ' The padding is trimmed, so the saved list and the folders use 丙仓.
        login.FirstInputBox.Text = " 丙仓 "
        login.OkButton.PerformClick()
        Assert.Equal("库创建成功", MessageBoxes.Last)
        ' userNames keeps the accounts as one comma-separated string, with the new name appended
        ' last.
        Assert.Equal(Account & ",乙仓,丙仓", My.Settings.userNames)
        Dim folder As String = "-2089878790丙仓-2089878848"
        Assert.True(Directory.Exists(folder & "-2089878821"))
        Assert.True(Directory.Exists(folder & "-2089879000"))
        Dim copy As String = folder & "-2089878930丙仓.sqlite"
        ' The copied database has the OutPutList table but no rows.
        Assert.Equal(0, Query("Data Source=" & copy, "select * from OutPutList").Rows.Count)

        login.FirstInputBox.Text = "丙仓"
        login.OkButton.PerformClick()
        ' A name that is already registered is refused, and the list stays as it was.
        Assert.Equal("库已存在", MessageBoxes.Last)
        Assert.Equal(Account & ",乙仓,丙仓", My.Settings.userNames)

        ' The queued Cancel answers the next message box, which abandons the registration of 丁仓.
        MessageBoxes.Answers.Enqueue(DialogResult.Cancel)
        login.FirstInputBox.Text = "丁仓"
        login.OkButton.PerformClick()
        Assert.DoesNotContain("丁仓", My.Settings.userNames)

        ' Cancel hides the registration screen and shows the menu; closing the screen later does
        ' the same.
        login.CancelActionButton.PerformClick()
        Assert.False(login.Visible)
        Assert.True(Menu.Visible)
        Menu.Hide()
        login.Show()
        login.Close()
        Assert.True(Menu.Visible)
    End Sub

    ''' <summary>
    ''' Builds the account's password-protected database with two shipments, one a month before
    ''' lastShipment and one on it. For 2026-12-20 they are dated 2026-11-20 and 2026-12-20, and
    ''' only the later one falls in December.
    ''' </summary>
    Private Function SettlementDatabase(lastShipment As Date) As String
        Dim conn As String = CreateDatabase("<目录前缀>" & Account & "<目录后缀><文件名前缀>" & Account & "数据库文件", "Lib.sql", "<数据库密码>")
        Execute(conn, "insert into OutPutList values (1, 12.5, 2.5, '辣椒', 5, @p0, '张三')", lastShipment.AddMonths(-1))
        Execute(conn, "insert into OutPutList values (2, 30, 3, '花椒', 10, @p0, '李四')", lastShipment)
        Return conn
    End Function

    <Fact>
    Public Sub SettlementRefusesWhenTheLastShipmentIsNotInDecember()
        Dim conn As String = SettlementDatabase(New Date(2026, 11, 20))
        Menu.GiveMeAHintOfStringToolStripMenuItem.PerformClick()
        Assert.StartsWith("年终结算向导", MessageBoxes.Last)
        ' The refusal comes before anything is written, so no 年结算记录 table exists.
        Assert.Empty(Query(conn, "select name from sqlite_master where name = '年结算记录'").Rows)
    End Sub

    <Fact>
    Public Sub SettlementCopiesTheDatabaseAndEveryShipmentIntoTheNewYear()
        Dim conn As String = SettlementDatabase(New Date(2026, 12, 20))
        ' Dropping the password part makes the query fail, which shows the file cannot be read
        ' without it.
        Assert.Throws(Of SQLite.SQLiteException)(Sub() Query(conn.Replace(";Password=<数据库密码>", ""), "select * from OutPutList"))

        Menu.GiveMeAHintOfStringToolStripMenuItem.PerformClick()
        Assert.StartsWith("年终数据备份已完成", MessageBoxes.Last)
        ' CAST(... AS TEXT) makes these two columns compare as strings, whatever type they were
        ' stored with.
        Dim rows As DataTable = Query(conn, "select 序号, 出货总额, CAST(进货总量 AS TEXT), CAST(出公司总量 AS TEXT), 录入时间 from 年结算记录 order by 序号")
        Assert.Equal(2, rows.Rows.Count)
        ' The second row carries the second shipment's values, stamped one second into the next
        ' year: a 2026 shipment gives 2027-01-01 00:00:01.
        Assert.Equal({2L, 3D, "花椒", "李四", New Date(2027, 1, 1, 0, 0, 1)}, rows.Rows(1).ItemArray)
        ' The backups sit in the 产品数据库 folder under the startup path and begin with the account
        ' name; deleting them keeps later tests from finding them.
        Dim backups = Directory.GetFiles(Path.GetDirectoryName(Application.StartupPath), Path.GetFileName(Application.StartupPath) & "\产品数据库\" & Account & "*.gzdb")
        Assert.NotEmpty(backups)
        Array.ForEach(backups, AddressOf File.Delete)
    End Sub

    <Fact>
    Public Sub HelpDoesNothingWithoutTheSpecSheet()
        ' OnHelpButtonClicked is protected, so reflection calls it on the menu directly.
        GetType(Form).GetMethod("OnHelpButtonClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Menu, {New CancelEventArgs()})
        Assert.Empty(MessageBoxes.Texts)
    End Sub
End Class
