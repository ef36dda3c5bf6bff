' Loads the 出库明细 table of the database chosen in MainForm.DatabaseSelector into 数据表格, and pastes
' clipboard text down the current grid column on Ctrl+V. LoadData keeps the adapter in
' dataAdapter_查询出库 with a command builder attached, so an Update call on that adapter can write
' grid edits back. Errors in either method are shown in a message box and then logged.
#Const FAST_LOG = True
Imports System.Data.SQLite

Partial Public NotInheritable Class DataEntryForm2
    Inherits Form

    Public Sub LoadData()
        Try
            Dim 货品专属库文件名 = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim 货品专属库地址 = 原料库文件夹 + 货品专属库文件名 + "\"
            Dim 入库表地址 = 货品专属库地址 + "数据\" + 货品专属库文件名 + ".db"
            ' The file sits at folder, name, 数据, name.db, so a database named A is read from
            ' 原料库文件夹 plus A\数据\A.db.
            Dim 全路径 = "Data Source=" & 入库表地址 & ";Version=3;UseUTF16Encoding=True"
            dataAdapter_查询出库 = New SQLiteDataAdapter("SELECT * FROM 出库明细", 全路径)
            Dim builder As New SQLiteCommandBuilder(dataAdapter_查询出库)
            Dim dataTable_出库 As New DataTable
            dataAdapter_查询出库.Fill(dataTable_出库)
            数据表格.DataSource = dataTable_出库
            dataTable_出库.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
    Public Sub HandlePasteFromClipboard(sender As Object, e As KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim clipboardText As String = Clipboard.GetText()
                If Not String.IsNullOrEmpty(clipboardText) Then
                    ' Blank lines are dropped, so the trailing newline of a copied range adds no
                    ' extra row.
                    Dim rows As String() = clipboardText.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries) '多行字符串
                    ' If no cell is current, CurrentCell is Nothing and the exception is caught
                    ' below and shown.
                    Dim currentRowIndex As Integer = 数据表格.CurrentCell.RowIndex
                    Dim currentColumnIndex As Integer = 数据表格.CurrentCell.ColumnIndex
                    For i As Integer = 0 To rows.Length - 1
                        Dim cells As String() = rows(i).Split(vbTab) '一行内容用制表符切分成字符串
                        ' Lines that would fall past the last grid row are skipped, not added:
                        ' pasting 5 lines at row index 8 of a 10-row grid writes rows 8 and 9
                        ' only.
                        If currentRowIndex + i < 数据表格.RowCount And currentColumnIndex < 数据表格.ColumnCount Then
                            数据表格.Rows(currentRowIndex + i).Cells(currentColumnIndex).Value = cells(0) '仅粘贴第一列
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
