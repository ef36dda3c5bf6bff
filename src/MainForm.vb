''' <summary>
''' Serves as a hub window. Most menu handlers hide it and show one of the forms reached through
''' ApplicationHost.MainForm, and one handler closes them all and returns to LoginForm. The year-end
''' handler works in four steps: it checks that the newest OutPutList AddTime falls in December,
''' backs up the account's database file, creates 年结算记录 if it is absent, and copies every OutPutList
''' row into that table inside one transaction. Each database helper here rebuilds the same SQLite
''' path and connection string from the item selected in LoginForm.cbx_UserNames, so that selection
''' must be set first. Closing is refused while ExitCommand is False.
''' </summary>
Public NotInheritable Class MainForm
    ''' <summary>
    ''' Must be True for the window to close; see MainForm_FormClosing.
    ''' </summary>
    Dim ExitCommand As Boolean = False
#Region "打开其它窗体"
    ''' <summary>
    ''' Each handler in this region is bound to its menu item by its Handles clause, not by its
    ''' method name. The main form is hidden, not closed, so it stays alive and can be shown again
    ''' later.
    ''' </summary>
    Private Sub btn客户列表_Click(sender As Object, e As EventArgs) Handles 客户列表ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.CustomerListForm.Show()
    End Sub
    ''' <summary>
    ''' This handler is bound to 录入进货ToolStripMenuItem but opens AddCustomerForm; to rebind it,
    ''' change the Handles clause, since renaming the method has no effect.
    ''' </summary>
    Private Sub btn录入客户_Click(sender As Object, e As EventArgs) Handles 录入进货ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.AddCustomerForm.Show()
    End Sub
    Private Sub btn进货总量_Click(sender As Object, e As EventArgs) Handles 进货总量ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.PurchaseEntryForm.Show()
    End Sub
    ''' <summary>
    ''' Bound to the 出货查询 item, this opens PurchaseDetailForm.
    ''' </summary>
    Private Sub btn进货明细_Click(sender As Object, e As EventArgs) Handles 出货查询ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.PurchaseDetailForm.Show()
    End Sub
    Private Sub btn入库查询_Click(sender As Object, e As EventArgs) Handles 入库查询ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.StockInQueryForm.Show()
    End Sub
    Private Sub btn入库记录_Click(sender As Object, e As EventArgs) Handles 入库明细ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.StockInRecordForm.Show()
    End Sub
    Private Sub btn入库_Click(sender As Object, e As EventArgs) Handles 录入入库ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.StockInForm.Show()
    End Sub
    Private Sub 散件出货_Click(sender As Object, e As EventArgs) Handles 散件出货ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.LooseShipmentForm.Show()
    End Sub
    Private Sub 整件出货_Click(sender As Object, e As EventArgs) Handles 整件出货ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.WholeShipmentForm.Show()
    End Sub
    Private Sub 录入出货_Click(sender As Object, e As EventArgs) Handles 录入出货ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.ShipmentEntryForm.Show()
    End Sub
    Private Sub 出货明细_Click(sender As Object, e As EventArgs) Handles 出货明细ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.ShipmentDetailForm.Show()
    End Sub
    ''' <summary>
    ''' Bound to the 室内零售 item, this opens StockAlarmForm.
    ''' </summary>
    Private Sub 报警_Click(sender As Object, e As EventArgs) Handles 室内零售ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.StockAlarmForm.Show()
    End Sub
    Private Sub 一月统计_Click(sender As Object, e As EventArgs) Handles 一月统计ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.SingleMonthStatisticsForm.Show()
    End Sub
    ''' <summary>
    ''' Bound to the 月进货总量 item, this opens MonthStatisticsForm.
    ''' </summary>
    Private Sub 月份统计_Click(sender As Object, e As EventArgs) Handles 月进货总量ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.MonthStatisticsForm.Show()
    End Sub
    ''' <summary>
    ''' Bound to the 库存查询 item, this opens InventoryForm.
    ''' </summary>
    Private Sub 查询_Click(sender As Object, e As EventArgs) Handles 库存查询ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.InventoryForm.Show()
    End Sub
    Private Sub 库存报警_Click(sender As Object, e As EventArgs) Handles 库存报警ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.StockReminderForm.Show()
    End Sub
    ''' <summary>
    ''' Bound to the 统计报表 item, this opens ProductsForm.
    ''' </summary>
    Private Sub 统计报表_Click(sender As Object, e As EventArgs) Handles 统计报表ToolStripMenuItem.Click
        Me.Hide()
        ApplicationHost.MainForm.ProductsForm.Show()
    End Sub
    ''' <summary>
    ''' Logs out by closing each child form that is not yet disposed; the IsDisposed guard skips
    ''' forms already closed, since closing a modeless form disposes it. A form added to the region
    ''' above must also be added to this list, or it stays open after LoginForm is shown again.
    ''' </summary>
    Private Sub 年终结算_Click(sender As Object, e As EventArgs) Handles 年终结算ToolStripMenuItem.Click
        If Not ApplicationHost.MainForm.CustomerListForm.IsDisposed Then ApplicationHost.MainForm.CustomerListForm.Close()
        If Not ApplicationHost.MainForm.AddCustomerForm.IsDisposed Then ApplicationHost.MainForm.AddCustomerForm.Close()
        If Not ApplicationHost.MainForm.PurchaseEntryForm.IsDisposed Then ApplicationHost.MainForm.PurchaseEntryForm.Close()
        If Not ApplicationHost.MainForm.PurchaseDetailForm.IsDisposed Then ApplicationHost.MainForm.PurchaseDetailForm.Close()
        If Not ApplicationHost.MainForm.StockInQueryForm.IsDisposed Then ApplicationHost.MainForm.StockInQueryForm.Close()
        If Not ApplicationHost.MainForm.StockInRecordForm.IsDisposed Then ApplicationHost.MainForm.StockInRecordForm.Close()
        If Not ApplicationHost.MainForm.StockInForm.IsDisposed Then ApplicationHost.MainForm.StockInForm.Close()
        If Not ApplicationHost.MainForm.LooseShipmentForm.IsDisposed Then ApplicationHost.MainForm.LooseShipmentForm.Close()
        If Not ApplicationHost.MainForm.WholeShipmentForm.IsDisposed Then ApplicationHost.MainForm.WholeShipmentForm.Close()
        If Not ApplicationHost.MainForm.ShipmentEntryForm.IsDisposed Then ApplicationHost.MainForm.ShipmentEntryForm.Close()
        If Not ApplicationHost.MainForm.ShipmentDetailForm.IsDisposed Then ApplicationHost.MainForm.ShipmentDetailForm.Close()
        If Not ApplicationHost.MainForm.StockAlarmForm.IsDisposed Then ApplicationHost.MainForm.StockAlarmForm.Close()
        If Not ApplicationHost.MainForm.SingleMonthStatisticsForm.IsDisposed Then ApplicationHost.MainForm.SingleMonthStatisticsForm.Close()
        If Not ApplicationHost.MainForm.MonthStatisticsForm.IsDisposed Then ApplicationHost.MainForm.MonthStatisticsForm.Close()
        If Not ApplicationHost.MainForm.ProductsForm.IsDisposed Then ApplicationHost.MainForm.ProductsForm.Close()
        If Not ApplicationHost.MainForm.InventoryForm.IsDisposed Then ApplicationHost.MainForm.InventoryForm.Close()
        If Not ApplicationHost.MainForm.StockReminderForm.IsDisposed Then ApplicationHost.MainForm.StockReminderForm.Close()
        Me.Hide()
        ApplicationHost.MainForm.LoginForm.Show()
    End Sub
#End Region
    ''' <summary>
    ''' Every close request, including the title-bar button, is cancelled while ExitCommand is
    ''' False. When it is True the event is left untouched and the close proceeds.
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If ExitCommand = True Then
            Return
        Else
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Returns a boxed Boolean that is True only when the latest AddTime in OutPutList is in
    ''' December. An empty table or a NULL result gives False. 账户 is the selected item of
    ''' cbx_UserNames, so the database path depends on that choice. The selection must be set, or
    ''' ToString is called on Nothing.
    ''' </summary>
    Function LatestShipmentInDecember() As Object
        ' This starts False, so an empty table, a NULL maximum or any month other than December
        ' all return False.
        Dim InDecember As Boolean = False
        '赋值传递
        Dim 账户 As String = ApplicationHost.MainForm.LoginForm.cbx_UserNames.SelectedItem.ToString
        '连接数据库
        Dim st从ConText连接数据库 As String = "Data Source="
        ' The path is a folder built around the account, then a file name holding the account
        ' again plus 数据库文件. The same recipe is repeated in every helper in this class, so a change
        ' must be made in all of them.
        Dim st文件文件夹路径 As String = "<目录前缀>" + 账户 + "<目录后缀>"
        Dim st文件后缀名称 As String = "数据库文件"
        Dim st文件文件路径 As String = st文件文件夹路径 + "<文件名前缀>" + 账户 + st文件后缀名称
        Dim st文件名称带后缀 As String = st从ConText连接数据库 + st文件文件路径
        ' The password clause follows the path, giving "Data Source=path;Password=…" as the full
        ' connection string.
        Dim st文件路径和密码 As String = ";Password=<数据库密码>"
        Dim ConText连接数据库 As String = st文件名称带后缀 + st文件路径和密码
        Using c连接数据库类 As New Data.SQLite.SQLiteConnection(ConText连接数据库)
            c连接数据库类.Open() '打开数据库类
            ' MAX returns one row even on an empty table, holding NULL, so ExecuteScalar yields
            ' DBNull; that is why the check below tests both Nothing and DBNull.
            Using CS查询命令 As New Data.SQLite.SQLiteCommand("SELECT Max(AddTime) FROM  OutPutList", c连接数据库类)
                Dim Result4GetNowTime As Object = CS查询命令.ExecuteScalar() '获取查询命令的值
                If Result4GetNowTime IsNot Nothing AndAlso Not IsDBNull(Result4GetNowTime) Then '验证是否为空
                    '返回时间表内提取的时间值
                    Dim NowTime As Date = CDate(Result4GetNowTime)
                    ' For example, a latest AddTime of 2023-12-15 gives Month 12 and True, while
                    ' 2023-11-30 gives False.
                    If NowTime.Month = 12 Then
                        InDecember = True
                    End If
                End If
            End Using
        End Using
        Return InDecember
    End Function
    ''' <summary>
    ''' Copies the user's database file into 产品数据库 under the startup folder. The copy is named from
    ''' 账户 and the current time to the second.
    ''' </summary>
    Public Sub BackupDatabaseFile()
        '赋值传递
        Dim 账户 As String = ApplicationHost.MainForm.LoginForm.cbx_UserNames.SelectedItem.ToString
        Dim st文件文件夹路径 As String = "<目录前缀>" + 账户 + "<目录后缀>"
        Dim st文件后缀名称 As String = "数据库文件"
        Dim st文件文件路径 As String = st文件文件夹路径 + "<文件名前缀>" + 账户 + st文件后缀名称
        ' The backup name is the account followed by the current time to the second, e.g.
        ' 2024年01月05日09时03分07秒 for 09:03:07 on 5 January 2024, ending in .gzdb.
        Dim st备份文件的路径 As String = System.Windows.Forms.Application.StartupPath + "\产品数据库\" + 账户 + Now.ToString("yyyy年MM月dd日HH时mm分ss秒") + ".gzdb"
        ' File.Copy without overwrite throws when the target exists, so a file with the same name,
        ' from two backups in the same second, is deleted first. The 产品数据库 folder is not created
        ' here.
        If System.IO.File.Exists(st备份文件的路径) Then
            System.IO.File.Delete(st备份文件的路径)
        End If
        System.IO.File.Copy(st文件文件路径, st备份文件的路径)
    End Sub
    ''' <summary>
    ''' Creates 年结算记录 only when absent, so repeated settlements append to the same table. Its column
    ''' order decides where the positional INSERT in the year-end handler puts each value.
    ''' </summary>
    Public Sub CreateSettlementTable()
        '赋值传递
        Dim 账户 As String = ApplicationHost.MainForm.LoginForm.cbx_UserNames.SelectedItem.ToString
        '连接数据库
        Dim st从ConText连接数据库 As String = "Data Source="
        Dim st文件文件夹路径 As String = "<目录前缀>" + 账户 + "<目录后缀>"
        Dim st文件后缀名称 As String = "数据库文件"
        Dim st文件文件路径 As String = st文件文件夹路径 + "<文件名前缀>" + 账户 + st文件后缀名称
        Dim st文件名称带后缀 As String = st从ConText连接数据库 + st文件文件路径
        Dim st文件路径和密码 As String = ";Password=<数据库密码>"
        Dim ConText连接数据库 As String = st文件名称带后缀 + st文件路径和密码
        Using c连接数据库类 As New Data.SQLite.SQLiteConnection(ConText连接数据库)
            c连接数据库类.Open() '打开数据库类
            Dim CS备份表的命令 As New Data.SQLite.SQLiteCommand("CREATE TABLE if Not EXISTS 年结算记录(序号 integer,出货总量 decimal,出货总额 decimal,进货总量 decimal,进货总额 decimal,出公司总量 decimal,录入时间 datetime)", c连接数据库类)
            CS备份表的命令.ExecuteNonQuery()
        End Using
    End Sub
    ''' <summary>
    ''' Returns the newest OutPutList AddTime as a boxed Date. With an empty table or a NULL
    ''' maximum, DTM keeps its default of 0001-01-01 at midnight. The year-end handler calls this
    ''' only after LatestShipmentInDecember found a December value.
    ''' </summary>
    Function LatestShipmentTime() As Object
        '赋值传递
        Dim 账户 As String = ApplicationHost.MainForm.LoginForm.cbx_UserNames.SelectedItem.ToString
        '连接数据库
        Dim st从ConText连接数据库 As String = "Data Source="
        Dim st文件文件夹路径 As String = "<目录前缀>" + 账户 + "<目录后缀>"
        Dim st文件后缀名称 As String = "数据库文件"
        Dim st文件文件路径 As String = st文件文件夹路径 + "<文件名前缀>" + 账户 + st文件后缀名称
        Dim st文件名称带后缀 As String = st从ConText连接数据库 + st文件文件路径
        Dim st文件路径和密码 As String = ";Password=<数据库密码>"
        Dim ConText连接数据库 As String = st文件名称带后缀 + st文件路径和密码
        Dim DTM As Date
        Using c连接数据库类 As New Data.SQLite.SQLiteConnection(ConText连接数据库)
            c连接数据库类.Open() '打开数据库类
            Using CS查询命令 As New Data.SQLite.SQLiteCommand("SELECT Max(AddTime) FROM  OutPutList", c连接数据库类)
                Dim Result4GetNowTime As Object = CS查询命令.ExecuteScalar() '获取查询命令的值
                If Result4GetNowTime IsNot Nothing AndAlso Not IsDBNull(Result4GetNowTime) Then '验证是否为空
                    '返回时间表内提取的时间值
                    DTM = CDate(Result4GetNowTime)
                End If
            End Using
        End Using
        Return DTM
    End Function
    Private Sub 年终数据结算备份_Click(sender As Object, e As EventArgs) Handles GiveMeAHintOfStringToolStripMenuItem.Click
        ' An OK/Cancel confirmation comes first; Cancel returns before anything is read or
        ' written.
        Dim btn带取消选项 As MsgBoxResult = MsgBox("确定要进行年终数据结算么？当前操作系统会对数据库里的数据进行结算并备份，然后清空原来的进货、出货、入库等所有数据库里的数据", MsgBoxStyle.OkCancel)
        If btn带取消选项 = MsgBoxResult.Cancel Then Return
        ' When the newest shipment is not in December, the handler shows guidance and returns
        ' before any backup or table change.
        If LatestShipmentInDecember() = False Then
            MsgBox("年终结算向导:因新年初的时候必须月进货表中必须录入有上年度的进货数据，您所录入数据表中缺乏上半年的数据并且是该年度最后一个月份！想要进行年终结算，那么你必须先在12月份的月进货量中进行数据录入！录入标准：根据当年12月份出货量，然后加上明年预计的进货量，再加上本年度还剩下的库存，也就是你的12月份进货量，包含下一年度的库存数量，这是因为下一年度一月份的库存和进货数据都是由本年度的12月份数据来决定的。做这一步完成之后，才可以进行年终数据结算！", MsgBoxStyle.OkOnly)
            Return
        End If
        '赋值传递
        Dim 账户 As String = ApplicationHost.MainForm.LoginForm.cbx_UserNames.SelectedItem.ToString
        '年终数据结算
        BackupDatabaseFile()
        '连接数据库
        Dim st从ConText连接数据库 As String = "Data Source="
        Dim st文件文件夹路径 As String = "<目录前缀>" + 账户 + "<目录后缀>"
        Dim st文件后缀名称 As String = "数据库文件"
        Dim st文件文件路径 As String = st文件文件夹路径 + "<文件名前缀>" + 账户 + st文件后缀名称
        Dim st文件名称带后缀 As String = st从ConText连接数据库 + st文件文件路径
        Dim st文件路径和密码 As String = ";Password=<数据库密码>"
        Dim ConText连接数据库 As String = st文件名称带后缀 + st文件路径和密码
        ' The settlement year is one past the newest shipment, e.g. 2023-12-20 gives 2024. It is
        ' read through a separate connection before this one opens.
        Dim YearLater As Integer = CDate(LatestShipmentTime()).Year + 1
        Using Sqliteconn As New Data.SQLite.SQLiteConnection(ConText连接数据库)
            ' Fill opens and closes the still-closed connection itself, loading all OutPutList
            ' rows into memory before any insert runs.
            Dim SqliteAdptAllTable As New Data.SQLite.SQLiteDataAdapter("Select * FROM OutPutList", Sqliteconn)
            Dim SqliteComd As New Data.SQLite.SQLiteCommandBuilder(SqliteAdptAllTable)
            Dim SqliteTable As New DataTable
            SqliteAdptAllTable.Fill(SqliteTable) '获取所有表格数据然后进行循环插入
            ' CreateSettlementTable uses its own connection and finishes before this one opens, so
            ' 年结算记录 exists when the inserts start.
            CreateSettlementTable()
            Sqliteconn.Open()
            Using trans As SQLite.SQLiteTransaction = Sqliteconn.BeginTransaction()
                Try
                    Dim InserCmdHbd As New SQLite.SQLiteCommand(Sqliteconn)
                    '生成测试时间，格式化存放部分 
                    Dim SSTRTIME As String = New DateTime(YearLater, 1, 1, 0, 0, 1).ToString("yyyy-MM-dd HH:mm:ss")
                    For Each row As DataRow In SqliteTable.Rows  '进行循环数据录入
                        ' With no column list, values land by position. OutPutListIndex,
                        ' OutputMoney, OutputPrice, FileName, InofNot, UserName and AddTime fill
                        ' 序号, 出货总量, 出货总额, 进货总量, 进货总额, 出公司总量 and 录入时间, so the settlement time is
                        ' the 录入时间. Reordering the columns in CreateSettlementTable changes this mapping.
                        InserCmdHbd.CommandText = "INSERT INTO 年结算记录 VALUES(@OutPutListIndex,@OutputMoney,@OutputPrice,@FileName,@InofNot,@UserName,@AddTime)"
                        ' One command is reused for every row, so its parameters are cleared each
                        ' time; otherwise the previous row's names would pile up alongside the new
                        ' ones.
                        InserCmdHbd.Parameters.Clear()
                        InserCmdHbd.Parameters.AddWithValue("@OutPutListIndex", row("OutPutListIndex")) '序号
                        InserCmdHbd.Parameters.AddWithValue("@OutputMoney", row("OutputMoney")) '进货金额
                        InserCmdHbd.Parameters.AddWithValue("@OutputPrice", row("OutputPrice")) '进货价格
                        InserCmdHbd.Parameters.AddWithValue("@FileName", row("FileName")) '名称
                        InserCmdHbd.Parameters.AddWithValue("@InofNot", row("InofNot")) '进货量
                        ' Parameters bind by name, so adding @AddTime before @UserName does not
                        ' change which placeholder each one fills.
                        InserCmdHbd.Parameters.AddWithValue("@AddTime", SSTRTIME) '录入时间
                        InserCmdHbd.Parameters.AddWithValue("@UserName", row("UserName"))
                        InserCmdHbd.ExecuteNonQuery() '执行插入命令
                    Next
                    ' Commit runs only after every row is inserted; any failed insert rolls back
                    ' the whole copy and ends the settlement without the completion message.
                    trans.Commit()
                Catch ex As Exception

                    ' After rollback, nothing from this run remains in 年结算记录. The backup file made
                    ' earlier stays on disk, and ex.Message is appended to a fixed message text.
                    trans.Rollback()
                    MessageBox.Show(String.Format("因备份表不存在，无法进行当前点击2!请点击""创建表""创建备份表格。错误为{0}", ex.Message))
                    Return
                End Try
            End Using
        End Using
        ' This completion message is reached only after the commit succeeds.
        MsgBox("年终数据备份已完成，所有数据已完成自动结算！注：出货的总价是所有出货数量*当时的价格，所以出货总价只做客户打印时查阅，不具有任何针对性和规范标准性。现在您可以去图片库查看您最后一月份的图片，并对其进行删除处理，软件将自动计算更新，还没有完成年终结算的，请进行客户零售最后一月统计，之后讲记录清除掉。密码恢复功能已反馈到客户邮箱想了解更多信息？请访问官方网站:www.vendor.example", MsgBoxStyle.OkOnly)
    End Sub

    '窗体加载函数
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '窗体置中
        FormHelper.CenterForm(Me)
    End Sub
    ''' <summary>
    ''' Looks for the workbook under 产品数据库 beside the executing assembly and opens it with its
    ''' associated program. A missing file does nothing, and any exception from the start is shown
    ''' in a message box.
    ''' </summary>
    Private Sub MainForm_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.HelpButtonClicked
        Try
            Dim StartupPath As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
            Dim FilePath As String = StartupPath + "\产品数据库\直播箱规格记录单.xlsx"
            If IO.File.Exists(FilePath) Then
                Process.Start(FilePath)
            End If
        Catch ex As Exception
            MsgBox("一些程序错误，请咨询管理员必要操作！错误文本为:" + ex.Message)
        End Try
    End Sub
End Class
