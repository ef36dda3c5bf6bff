' Runs month-end stock-take steps against the SQLite biz database of whichever entry is selected
' in ApplicationHost.MainForm.DatabaseSelector. Each database method rebuilds the path
' db\<name>\biz\<name>_biz.db under |DataDirectory| from that selection, so switching the
' selection retargets the next call. Most of them turn the month chosen in MonthPicker into a
' bound at its last day at 23:59:59 and filter receipts or month-end rows by it. Writes run inside
' a transaction that is rolled back and rethrown on any error.
Imports System.Data.SQLite

''' <summary>
''' Stock-take screen; each database method opens the biz database of the entry currently selected
''' in ApplicationHost.MainForm.DatabaseSelector.
''' </summary>
Partial Public NotInheritable Class MonthlyReportForm
    Public Sub New()
        InitializeComponents()
        ' Right-clicking the form opens MonthEndMenu, whose item leads to ClearMonthPrices.
        Me.ContextMenuStrip = Me.MonthEndMenu
        ' Click is wired here while MouseDown uses Handles, so both run for the same button.
        AddHandler StockTakeButton.Click, AddressOf RunSyncAndCopy
    End Sub

    Private Sub OnBackClick(sender As Object, e As EventArgs) Handles BackButton.Click
        ' Hiding rather than closing keeps this instance and its picked month for the next time it
        ' is shown.
        Me.Hide()
        MainForm.Show()
    End Sub

    Private Overloads Sub OnFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        MainForm.Show()
    End Sub

    Public Sub PriceStockedReceipts()
        Dim baseName As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
        Dim folderName As String = "db\" + baseName + "\"
        Dim bizName As String = folderName + "biz\" + baseName + "_biz.db"
        Dim bizConnString As String = "Data Source=|DataDirectory|\" + bizName + ";Version=3;"

        ' Only year and month of the picked value matter; in February of a leap year DaysInMonth
        ' gives 29, so the bound becomes the 29th at 23:59:59 and includes receipts from that
        ' whole last day.
        Dim monthend = MonthPicker.Value
        Dim y As Integer = monthend.Year
        Dim m As Integer = monthend.Month
        Dim day As Integer = DateTime.DaysInMonth(y, m)

        monthend = New DateTime(y, m, day, 23, 59, 59)
        Using conn As New SQLiteConnection(bizConnString)
            conn.Open()
            Using tran = conn.BeginTransaction()
                Try
                    Dim adapter As New SQLiteDataAdapter("select 入库时间, 入库单号, 库存数量, 库存单价 from 原料入库登记单" +
                                                         " where 入库时间 <= @EndDate" +
                                                        " order by 入库单号", conn)
                    adapter.SelectCommand.Parameters.AddWithValue("@EndDate", monthend)
                    ' The builder derives the UPDATE command from the select, so adapter.Update
                    ' can write edited rows back.
                    Dim Commandbuilder As SQLiteCommandBuilder = New SQLiteCommandBuilder(adapter)
                    Dim table As New DataTable()
                    adapter.Fill(table)

                    'process table
                    For Each row As DataRow In table.Rows
                        ' Only rows that have a 库存数量 get a default price; rows with a null
                        ' quantity keep a null 库存单价.
                        If row("库存数量") IsNot DBNull.Value Then
                            If IsDBNull(row("库存单价")) Then
                                row("库存单价") = "0"
                            End If
                        End If
                    Next row

                    ' Update sends only rows marked modified, so rows whose price was already set
                    ' cause no write.
                    adapter.Update(table)
                    tran.Commit()
                Catch ex As Exception
                    ' Rollback undoes any rows already written by Update before the error is
                    ' passed on to the caller.
                    If tran IsNot Nothing Then tran.Rollback()
                    Throw ex
                Finally
                    conn.Close()
                End Try
            End Using
        End Using
    End Sub
    ''' <summary>
    ''' Returns True and shows one message listing every material with a negative 现存库存数量 in the
    ''' month-end table, or returns False when none is negative or no rows match.
    ''' </summary>
    Public Function ValidateNegativeAmounts() As Boolean
        Dim baseName As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
        Dim folderName As String = "db\" + baseName + "\"
        Dim bizName As String = folderName + "biz\" + baseName + "_biz.db"
        Dim bizConnString As String = "Data Source=|DataDirectory|\" + bizName + ";Version=3;"

        Dim monthend = MonthPicker.Value
        Dim y As Integer = monthend.Year
        Dim m As Integer = monthend.Month
        Dim day As Integer = DateTime.DaysInMonth(y, m)

        monthend = New DateTime(y, m, day, 23, 59, 59)
        Using conn As New SQLiteConnection(bizConnString)
            conn.Open()
            ' 月末时间 must equal the computed bound exactly, so only month-end rows stored with the
            ' 23:59:59 timestamp of the picked month are checked.
            Using adapter As New SQLiteDataAdapter("select 原料物料编号,现存库存数量 from 月末库存表 where 月末时间= @EndDate", conn)
                adapter.SelectCommand.Parameters.AddWithValue("@EndDate", monthend)
                Dim table As New DataTable()
                adapter.Fill(table)
                Dim myList As New List(Of DataHelper.BudgetRecord)
                For Each row As DataRow In table.Rows
                    Dim mk As New DataHelper.BudgetRecord
                    mk.Name = row.Field(Of String)("原料物料编号")
                    ' Field(Of Double) throws on a null 现存库存数量, so such a row aborts the check
                    ' with an exception instead of being skipped.
                    mk.Balance = row.Field(Of Double)("现存库存数量")
                    myList.Add(mk)
                Next row
                Dim myStringList As New List(Of String)
                For Each mk As DataHelper.BudgetRecord In myList
                    If mk.Balance < 0 Then
                        myStringList.Add("原料库存：" + mk.Name + "存在未补足的盘亏")
                    End If

                Next mk
                If myStringList.Count > 0 Then
                    ' Each negative material becomes its own line below the heading of the message
                    ' box.
                    Dim Pk As String = String.Join(vbNewLine, myStringList)
                    MsgBox("月末库存不能为负数,补足原料方可执行盘点！" + vbNewLine + Pk)
                    Return True
                Else
                    Return False
                End If
            End Using
        End Using
    End Function

    Public Sub SaveMonth()
        Dim baseName As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
        Dim folderName As String = "db\" + baseName + "\"
        Dim bizName As String = folderName + "biz\" + baseName + "_biz.db"
        Dim bizConnString As String = "Data Source=|DataDirectory|\" + bizName + ";Version=3;"
        Using conn As New SQLiteConnection(bizConnString)
            conn.Open()
            Using tran = conn.BeginTransaction()
                Try
                    Dim cmd As New SQLiteCommand("insert into 月末操作表(月末操作时间)
                                                    values (@monthEnd);", conn)
                    ' The picked day itself is stored as yyyy-MM-dd text, not the month-end bound;
                    ' picking the 15th records the 15th.
                    cmd.Parameters.AddWithValue("@monthEnd", MonthPicker.Value.ToString("yyyy-MM-dd"))
                    cmd.ExecuteNonQuery()
                    tran.Commit()
                Catch ex As Exception
                    If tran IsNot Nothing Then tran.Rollback()
                    Throw ex
                Finally
                    conn.Close()
                End Try
            End Using
        End Using


    End Sub
    Private Sub OnStockTakeMouseDown(sender As Object, e As MouseEventArgs) Handles StockTakeButton.MouseDown
        ' MouseDown fires before Click, so the hint shows while the button is held, ahead of the
        ' Click handler's work.
        HintLabel.Visible = True
    End Sub
    Public Sub ClearMonthPrices()
        Dim baseName As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
        Dim folderName As String = "db\" + baseName + "\"
        Dim bizName As String = folderName + "biz\" + baseName + "_biz.db"
        Dim bizConnString As String = "Data Source=|DataDirectory|\" + bizName + ";Version=3;"

        Dim monthend = MonthPicker.Value
        Dim y As Integer = monthend.Year
        Dim m As Integer = monthend.Month
        Dim day As Integer = DateTime.DaysInMonth(y, m)

        monthend = New DateTime(y, m, day, 23, 59, 59)
        ' The range runs from midnight on day 1 to 23:59:59 on the last day, both ends inclusive,
        ' so only this month's receipts are touched.
        Dim monthStart As Date = DateSerial(monthend.Year, monthend.Month, 1)
        Using conn As New SQLiteConnection(bizConnString)
            conn.Open()
            Using tran = conn.BeginTransaction()
                Try
                    Dim adapter As New SQLiteDataAdapter("select  入库时间, 入库单号, 库存数量, 库存单价 from 原料入库登记单 where 入库时间 <= @EndDate and" +
                                                         " 入库时间 >= @StartDate order by 入库单号", conn)
                    adapter.SelectCommand.Parameters.AddWithValue("@EndDate", monthend)
                    adapter.SelectCommand.Parameters.AddWithValue("@StartDate", monthStart)

                    Dim Commandbuilder As SQLiteCommandBuilder = New SQLiteCommandBuilder(adapter)
                    Dim table As New DataTable()
                    adapter.Fill(table)

                    'process table
                    For Each row As DataRow In table.Rows
                        ' Skipping prices that are already null leaves those rows unmodified, so
                        ' Update writes only rows whose price actually changes.
                        If row("库存单价") IsNot DBNull.Value Then
                            row("库存单价") = System.DBNull.Value
                        End If
                    Next row

                    adapter.Update(table)
                    tran.Commit()
                Catch ex As Exception
                    If tran IsNot Nothing Then tran.Rollback()
                    Throw ex
                Finally
                    conn.Close()
                End Try
            End Using
        End Using
    End Sub
    Private Sub OnMonthEndMenuClick(sender As Object, e As EventArgs) Handles MonthEndMenuItem.Click
        ' Asked first; Cancel leaves the month's prices as they are.
        If MsgBox("将删除当月月末库存！", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ClearMonthPrices()
        End If
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shared setup is applied on Load, after the constructor has built the controls.
        FormHelper.InitializeForm(Me)
    End Sub
End Class
