#Const FAST_LOG = True
Imports System.Data.SQLite

Partial Public NotInheritable Class ExportForm
    Inherits Form

    ''' <summary>
    ''' Only stock-in rows dated exactly on the date from GetLatestDate are shown.
    ''' </summary>
    Public Sub LoadSqliteData()
        Try
            Dim 货品专属库文件名 = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim 货品专属库地址 = 原料库文件夹 + 货品专属库文件名 + "\"
            Dim 入库表地址 = 货品专属库地址 + "数据\" + 货品专属库文件名 + ".db"
            ' The database path is <library>\数据\<library>.db under 原料库文件夹. For library "A" that is
            ' 原料库文件夹 + "A\数据\A.db".
            Dim 全路径 = "Data Source=" & 入库表地址 & ";Version=3;UseUTF16Encoding=True"
            Dim 当天 As Date = CDate(DataHelper.GetLatestDate())

            ' The adapter is kept in a field because 保存入库 later calls Update and Fill on this same
            ' adapter and query.
            dataAdapter_查询入库 = New SQLiteDataAdapter("SELECT * FROM 入库明细 WHERE 入库日期 = @value1", 全路径)
            dataAdapter_查询入库.SelectCommand.Parameters.AddWithValue("@value1", 当天)
            ' The builder attaches itself to the adapter and supplies the insert, update and
            ' delete commands that Update uses.
            Dim foo1 As New SQLiteCommandBuilder(dataAdapter_查询入库)
            Dim dataTable_入库 As New DataTable
            dataAdapter_查询入库.Fill(dataTable_入库)
            数据表格.DataSource = dataTable_入库
            dataTable_入库.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Class

Partial Public NotInheritable Class DataEntryForm2
    Inherits Form

    Public Sub LoadData()
        Try
            Dim 货品专属库文件名 = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim 货品专属库地址 = 原料库文件夹 + 货品专属库文件名 + "\"
            Dim 入库表地址 = 货品专属库地址 + "数据\" + 货品专属库文件名 + ".db"
            Dim 全路径 = "Data Source=" & 入库表地址 & ";Version=3;UseUTF16Encoding=True"
            ' Stock-out loads every row of 出库明细, with no date filter.
            dataAdapter_查询出库 = New SQLiteDataAdapter("SELECT * FROM 出库明细", 全路径)
            Dim foo1 As New SQLiteCommandBuilder(dataAdapter_查询出库)
            Dim dataTable_出库 As New DataTable
            dataAdapter_查询出库.Fill(dataTable_出库)
            数据表格.DataSource = dataTable_出库
            dataTable_出库.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Each clipboard line fills one cell downward in the current column, and only the text before
    ''' the first tab is used. Three lines pasted at row 5 fill rows 5, 6 and 7.
    ''' </summary>
    Public Sub HandlePasteFromClipboard(sender As Object, e As KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim clipboardText As String = Clipboard.GetText()
                If Not String.IsNullOrEmpty(clipboardText) Then
                    ' Blank lines are dropped, so they leave no gap rows. Lines are split only on
                    ' Environment.NewLine.
                    Dim rows As String() = clipboardText.Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries) '多行字符串
                    Dim currentRowIndex As Integer = 数据表格.CurrentCell.RowIndex
                    Dim currentColumnIndex As Integer = 数据表格.CurrentCell.ColumnIndex
                    For i As Integer = 0 To rows.Length - 1
                        Dim cells As String() = rows(i).Split(vbTab) '一行内容用制表符切分成字符串
                        ' Lines that would fall past the last grid row are ignored rather than
                        ' adding rows.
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
