#Const FAST_LOG = True
Imports System.Data.SQLite

Partial Public NotInheritable Class DataEntryForm2
    Inherits Form

    ''' <summary>
    ''' Any row with a barcode needs a quantity. Blank dates and 经办人 are filled in before the
    ''' settlement-date check.
    ''' </summary>
    Private Sub 保存出库(sender As Object, e As EventArgs)
        Dim 数据行 As DataRow
        Dim 原始表格 As DataTable
        Dim 新表格 As DataTable
        Dim 表格行 As DataGridViewRow
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            清除多余空行(sender, Nothing)
            ' Layout stays suspended while the grid is checked and rebound, and the Finally
            ' resumes it even after an early Exit Sub.
            Me.SuspendLayout()
            Dim 结算日期 As Date
            ' The first row with a barcode but no quantity shows a message and exits before any
            ' date is filled or anything is saved.
            For Each 表格行 In 数据表格.Rows
                If 表格行.Cells("条码").Value IsNot DBNull.Value Then
                    If 表格行.Cells("出库数量").Value Is DBNull.Value Then
                        MsgBox("请填写出库数量")
                        Exit Sub
                    End If
                End If
            Next
            DataHelper.FillBlankDates(数据表格, "出库日期", DTP_出库日期.Value)
            DataHelper.FillBlankTexts(数据表格, "经办人", MainForm.OperatorBox.Text)
            结算日期 = CDate(DataHelper.GetLatestDate())
            ' The value from GetLatestDate is the settlement date, and a single grid row dated
            ' before it blocks the whole save.
            If DataHelper.HasDateBefore(数据表格, 结算日期) Then
                MsgBox("存在早于结算日期的记录，不能保存")
                Exit Sub
            End If
            原始表格 = CType(数据表格.DataSource, DataTable)
            ' Dates are normalized to yyyy-MM-dd text before Update, skipping deleted rows.
            For Each 数据行 In 原始表格.Rows
                If 数据行.RowState <> DataRowState.Deleted Then
                    If Not 数据行.IsNull("出库日期") Then
                        数据行("出库日期") = CDate(数据行("出库日期")).ToString("yyyy-MM-dd")
                    End If
                End If
            Next
            ' Update uses the adapter and command builder that 添加空行 stored, so that method must
            ' have run before a save.
            dataAdapter_查询出库.Update(原始表格)
            新表格 = New DataTable
            ' Filling a new table and binding it makes the grid show what the database now holds.
            dataAdapter_查询出库.Fill(新表格)
            数据表格.DataSource = 新表格
            LBL_提示.Visible = False
            MsgBox("保存成功")
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        Finally
            Me.ResumeLayout()
        End Try
    End Sub

    Private Sub 添加空行(sender As Object, e As EventArgs)
        Dim dataTable_出库 As DataTable
        Dim 行号 As Integer
        Dim 货品专属库文件名 As String
        Dim 原行数 As Integer
        Try
            货品专属库文件名 = MainForm.DatabaseSelector.SelectedItem.ToString
            ' For library A the file path becomes 原料库文件夹 + A\数据\A.db.
            Dim 货品专属库地址 = 原料库文件夹 + 货品专属库文件名 + "\"
            Dim 入库表地址 = 货品专属库地址 + "数据\" + 货品专属库文件名 + ".db"
            Dim 全路径 = "Data Source=" & 入库表地址 & ";Version=3;UseUTF16Encoding=True"
            ' The adapter is kept in a field because 保存出库 later calls Update and Fill on this same
            ' query.
            dataAdapter_查询出库 = New SQLiteDataAdapter("SELECT * FROM 出库明细", 全路径)
            ' The builder attaches to the adapter and generates the insert, update and delete
            ' commands that Update needs.
            Dim builder As New SQLiteCommandBuilder(dataAdapter_查询出库)
            dataTable_出库 = New DataTable
            dataAdapter_查询出库.Fill(dataTable_出库)
            原行数 = dataTable_出库.Rows.Count
            ' Appends 1000 blank rows after the loaded ones: 40 loaded rows give 1040.
            For 行号 = 原行数 To 原行数 + 1000 - 1
                Dim 空行 As DataRow = dataTable_出库.NewRow()
                dataTable_出库.Rows.Add(空行)
            Next
            数据表格.DataSource = dataTable_出库
            dataTable_出库.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
