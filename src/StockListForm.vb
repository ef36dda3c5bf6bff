' Edits the 原料库 table of the selected database in DataGridView8. The YLadp adapter field is
' replaced by LoadStockTable and YLAdd1000Row, and YLSave2DB uses it to write the grid back and
' then re-read it. A save therefore needs one of those two to have run first. Before saving, blank
' rows are trimmed, and entries are checked for a missing name and for a date clash. The date
' column is then normalised.
Imports OfficeOpenXml
Imports System.Data.SQLite
Imports System.IO


Partial Public Class StockListForm

    ''' <summary>
    ''' This adapter is shared by loading, adding rows and saving. Whichever method last assigned it
    ''' sets the query and connection that Update uses.
    ''' </summary>
    Dim YLadp As SQLiteDataAdapter
    ''' <summary>
    ''' Pastes only the first tab-separated field of each clipboard line, going down from the
    ''' current cell. Extra fields are dropped, and lines past the last row are skipped.
    ''' </summary>
    Sub PasteClipboardRows(sender As Object, e As KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim clipboardText As String = Clipboard.GetText()
                If Not String.IsNullOrEmpty(clipboardText) Then
                    Dim rowsArr As String() = clipboardText _
                    .Split(New String() {Environment.NewLine},
                           StringSplitOptions.RemoveEmptyEntries)
                    Dim startRowIndex As Integer = Me.DataGridView8.CurrentCell.RowIndex
                    Dim startColIndex As Integer = Me.DataGridView8.CurrentCell.ColumnIndex

                    For r As Integer = 0 To rowsArr.Length - 1
                        Dim columnsArr As String() = rowsArr(r).Split(New Char() {Chr(9)})
                        If startRowIndex + r < DataGridView8.RowCount And startColIndex < DataGridView8.ColumnCount Then
                            DataGridView8.Rows(startRowIndex + r).Cells(startColIndex).Value = columnsArr(0)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)

        End Try

    End Sub
    Sub ExportGridToExcelFormatted()
        '创建 ExcelPackage 实例
        Try
            Dim DBname As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim dataPath As String = 小料文件夹 & DBname
            ' Reuses the same-day file name, so an existing export for today is deleted and
            ' rewritten.
            Dim exportFile As New FileInfo(dataPath & "\" & Text2.Text & Now.ToString("yyyy_MM_dd") & ".xlsx")
            If Not Directory.Exists(dataPath) Then
                MsgBox("数据库目录不存在" & dataPath)
                Exit Sub
            End If
            If exportFile.Exists Then
                exportFile.Delete()
            End If
            Using Excel As New ExcelPackage(exportFile)

                Excel.Workbook.Worksheets.Add("Data")
                Dim Worksheet = Excel.Workbook.Worksheets(1)


                '将 DataGridView8 中的数据传入工作表
                Dim objData(,) As Object

                objData = DataHelper.GridToArray(DataGridView8, True)
                Worksheet.Cells(1, 1, UBound(objData, 1) + 1, UBound(objData, 2) + 1).Value = objData


                ' Column 8 gets a date format on every written row, including the first row of the
                ' sheet.
                Worksheet.Cells(1, 8, UBound(objData, 1) + 1, 8).Style.Numberformat.Format = "yyyy-MM-dd"    ' 单元格样式设置

                '自动调整所有列的宽度，使其适应内容
                Worksheet.Cells.AutoFitColumns()

                '保存到指定路径
                Excel.Save()

                MsgBox("导出完成 " & exportFile.FullName)
                '释放资源
            End Using

        Catch ex As Exception

            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)

        End Try

    End Sub
    Sub LoadStockTable()
        Try

            Dim DBname As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim dataPath As String = 小料文件夹 & DBname
            Dim databasePath As String = dataPath & "\" & DBname & ".db"
            Dim sourceConnectionString As String = "Data Source=" + databasePath + ";Version=3;New=False;Compress=True;"
            Dim sql As String = "select *  from 原料库  ORDER BY ABS(序号) desc"
            YLadp = New SQLiteDataAdapter(sql, sourceConnectionString)
            Dim cb As New SQLiteCommandBuilder(YLadp)
            Dim sourceDataset As New DataTable
            YLadp.Fill(sourceDataset)
            DataGridView8.DataSource = sourceDataset
            sourceDataset.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Counts the non-deleted rows whose fields are all Nothing or render as empty text (DBNull
    ''' renders as ""). The table is replaced by DataHelper.RemoveEmptyRows only when at least two
    ''' such rows exist, so a single blank row is kept.
    ''' </summary>
    Private Sub CompactEmptyRows(sender As Object, e As MouseEventArgs)
        Try

            SuspendLayout()


            Dim ActiveCount As Integer
            ' If the grid is bound to something other than a DataTable, DirectCast throws and the
            ' Catch block handles it. A Nothing source leaves the count at zero.
            Dim dt As DataTable = DirectCast(DataGridView8.DataSource, DataTable)
            If dt IsNot Nothing Then
                Dim activeRows = dt.AsEnumerable().Where(Function(row) row.RowState <> DataRowState.Deleted)
                ActiveCount = activeRows.Count(Function(row) row.ItemArray.All(Function(value) value Is Nothing OrElse String.IsNullOrEmpty(value.ToString())))
            End If

            If ActiveCount >= 2 Then
                Dim laterDt As DataTable = DataHelper.RemoveEmptyRows(dt)
                DataGridView8.DataSource = laterDt
            End If
            ResumeLayout()

        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Trims blank rows, then validates. Any row with a 序号 but no 原料品名 aborts the save, and so does
    ''' a date found by HasDateBefore against DataHelper.GetLatestDate. Blank dates and entry names
    ''' are then filled in, 序号 is normalised, and the changes are written and read back.
    ''' </summary>
    Private Sub YLSave2DB(sender As Object, e As EventArgs)
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            CompactEmptyRows(sender, Nothing)

            SuspendLayout()


            Dim rowCount As Integer = DataGridView8.Rows.Count
            For i As Integer = 0 To rowCount - 1
                ' The check compares against DBNull.Value, so it applies to rows whose cells come
                ' from the bound table.
                If DataGridView8.Rows(i).Cells("序号").Value IsNot DBNull.Value Then
                    If DataGridView8.Rows(i).Cells("原料品名").Value Is DBNull.Value Then
                        MsgBox("数据无效")
                        ResumeLayout()
                        Exit Sub
                    End If
                End If
            Next


            ' Blanks are filled before the date check so that rows with no date typed in are
            ' checked too.
            DataHelper.FillBlankDates(DataGridView8, "序号", DateTimePicker11.Value)
            DataHelper.FillBlankTexts(DataGridView8, "录入人", ApplicationHost.MainForm.OperatorBox.Text)
            Dim currentTime As Date = DataHelper.GetLatestDate()


            Dim retuntime = DataHelper.HasDateBefore(DataGridView8, currentTime)
            If retuntime = True Then
                MsgBox("存在相同日期项,不得重复同一天录入")
                ResumeLayout()
                Exit Sub
            End If


            Const dateFormatString As String = "yyyy-MM-dd"

            Dim Dtable = DirectCast(DataGridView8.DataSource, DataTable)


            For Each row As DataRow In Dtable.Rows
                If row.RowState <> DataRowState.Deleted Then
                    If Not row.IsNull("序号") Then
                        ' Rewriting each date as a yyyy-MM-dd string keeps the stored values in
                        ' one form. A value that CDate cannot convert throws and ends the save in
                        ' the Catch block.
                        row("序号") = CDate(row("序号")).ToString(dateFormatString)

                    End If

                End If

            Next

            ' 调用更新方法，保存修改到源数据库
            YLadp.Update(Dtable)


            Dim YLDataTable As New DataTable()
            ' The table is re-read through the same adapter so that the grid shows the stored rows
            ' in the query's ABS(序号) descending order.
            YLadp.Fill(YLDataTable)
            DataGridView8.DataSource = YLDataTable

            ProgressBar1.Visible = False
            MsgBox("保存完成,建议重启，并检查数据是否丢失")
            ResumeLayout()

        Catch ex As Exception
            ResumeLayout()
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the table from the database, which discards unsaved grid edits, and appends 1000
    ''' blank rows. For example, 250 stored rows give a grid of 1250. It also replaces YLadp, so a
    ''' later save goes through this new adapter.
    ''' </summary>
    Private Sub YLAdd1000Row(sender As Object, e As EventArgs)


        Try
            Dim DBname As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim dataPath As String = 小料文件夹 & DBname
            Dim databasePath As String = dataPath & "\" & DBname & ".db"
            Dim sourceConnectionString As String = "Data Source=" + databasePath + ";Version=3;New=False;Compress=True;"
            Dim sql As String = "select *  from 原料库  ORDER BY ABS(序号) desc"
            YLadp = New SQLiteDataAdapter(sql, sourceConnectionString)
            Dim cb As New SQLiteCommandBuilder(YLadp)
            Dim sourceDataset As New DataTable
            YLadp.Fill(sourceDataset)

            Dim lastrow = 0
            lastrow = sourceDataset.Rows.Count
            ' The loop runs exactly 1000 times, and index is not used inside it.
            For index As Integer = lastrow To (lastrow + 1000 - 1)
                Dim row As DataRow = sourceDataset.NewRow()
                ' 将行添加到表中
                sourceDataset.Rows.Add(row)
            Next

            DataGridView8.DataSource = sourceDataset

            sourceDataset.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub

End Class
