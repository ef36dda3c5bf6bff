' Backs the grid on this form that lists the 配料 table of the selected database.
' LoadGridFromDatabase fills the grid and keeps the adapter in _reportAdapter. SaveGridChanges
' later writes the bound table back through that same adapter, so a load must come before any
' save. Ctrl+V paste and the Excel export both work on whatever the grid currently holds.
Imports OfficeOpenXml
Imports System.IO
Imports System.Data.SQLite

Partial Public Class DataBrowserForm
    ''' <summary>
    ''' Pastes only the first tab-separated field of each clipboard line, going down one column from
    ''' the current cell. For example, "a&lt;tab&gt;b" then "c" pasted at row 3, column 2 puts "a"
    ''' in row 3 and "c" in row 4, and "b" is dropped. Lines that would fall below the last grid row
    ''' are skipped. Blank lines are removed by the split, so they do not take up a row.
    ''' </summary>
    Sub PasteClipboardIntoGrid(sender As Object, e As KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim clipboardText As String = Clipboard.GetText()
                If Not String.IsNullOrEmpty(clipboardText) Then
                    Dim rowsArr As String() = clipboardText _
                    .Split(New String() {Environment.NewLine},
                           StringSplitOptions.RemoveEmptyEntries)
                    ' With no current cell, this throws and the exception goes to the Catch block.
                    Dim startRowIndex As Integer = Me.dgvTani.CurrentCell.RowIndex
                    Dim startColIndex As Integer = Me.dgvTani.CurrentCell.ColumnIndex

                    For r As Integer = 0 To rowsArr.Length - 1
                        Dim columnsArr As String() = rowsArr(r).Split(New Char() {Chr(9)})
                        If startRowIndex + r < dgvTani.RowCount And startColIndex < dgvTani.ColumnCount Then
                            dgvTani.Rows(startRowIndex + r).Cells(startColIndex).Value = columnsArr(0)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception

            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)

        End Try

    End Sub
    Sub ExportToExcel()
        '创建 ExcelPackage 实例
        Try
            ' Writes to <folder><db>\<Text2><yyyy_MM_dd>.xlsx, so a second export on the same day
            ' replaces the first.
            Dim DBname As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim dataPath As String = 小料文件夹 & DBname
            Dim exportFile As New FileInfo(dataPath & "\" & Text2.Text & Now.ToString("yyyy_MM_dd") & ".xlsx")
            If Not Directory.Exists(dataPath) Then
                MsgBox("数据库目录不存在" & dataPath)
                Exit Sub
            End If
            If exportFile.Exists Then
                ' Deleting first makes the package start a new workbook instead of opening the old
                ' file.
                exportFile.Delete()
            End If
            Using Excel As New ExcelPackage(exportFile)

                Excel.Workbook.Worksheets.Add("Data")
                Dim Worksheet = Excel.Workbook.Worksheets(1)


                '将 dgvTani 中的数据传入工作表
                Dim objData(,) As Object

                objData = DataHelper.GridToArray(dgvTani, True)
                ' The range is sized from the array bounds, so with a zero-based array of 0..10 by
                ' 0..4 the values fill A1:E11.
                Worksheet.Cells(1, 1, UBound(objData, 1) + 1, UBound(objData, 2) + 1).Value = objData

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
    Sub LoadGridFromDatabase()
        Try
            Dim DBname As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim dataPath As String = 小料文件夹 & DBname
            Dim databasePath As String = dataPath & "\" & DBname & ".db"
            Dim sourceConnectionString As String = "Data Source=" + databasePath + ";Version=3;New=False;Compress=True;"
            Dim sql As String = "select * from 配料 ORDER BY ABS(序号) desc "
            ' The command builder created next generates the insert, update and delete commands
            ' for this adapter. SaveGridChanges relies on them when it calls Update.
            _reportAdapter = New SQLiteDataAdapter(sql, sourceConnectionString)
            Dim PLcb As New SQLiteCommandBuilder(_reportAdapter)
            Dim sourceDataset As New DataTable
            _reportAdapter.Fill(sourceDataset)
            dgvTani.DataSource = sourceDataset
            sourceDataset.Dispose()

        Catch ex As Exception

            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then runs the helper steps in this fixed order before pushing the
    ''' bound table through _reportAdapter. Reports the elapsed time when done.
    ''' </summary>
    Private Sub SaveGridChanges(sender As Object, e As EventArgs)
        Dim sw As Stopwatch
        Try

            Dim result As MsgBoxResult = MsgBox("是否确认保存？", MsgBoxStyle.OkCancel)
            If result = MsgBoxResult.Cancel Then
                CaptionLabel.Visible = False
                Exit Sub
            End If
            sw = New Stopwatch()
            sw.Start()
            DataHelper.ExecuteSchemaCommand()
            SaveValueToDatabase()
            DataHelper.RecalculateBudget()
            FormatDateColumn()
            LoadLatestValues()
            SubtractColumns()
            SaveRowsToDatabase()
            ClearRowValues()
            ResetFilledColumn()

            ' This throws if the grid is not bound to a DataTable, or if _reportAdapter has not
            ' been created by LoadGridFromDatabase.
            Dim gridTable As DataTable = dgvTani.DataSource
            _reportAdapter.Update(gridTable)

            CaptionLabel.Visible = False
            Dim elapsed As TimeSpan = sw.Elapsed
            ' The time is shown as minutes-seconds-milliseconds, so 1 minute 5.042 seconds shows
            ' as "1-5-042".
            Dim elapsedTimeString As String = $"{elapsed.Minutes}-{elapsed.Seconds}-{elapsed.Milliseconds.ToString("000")}"
            MsgBox("保存完成,用时 " & elapsedTimeString & " 秒")

        Catch ex As Exception

            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)

        End Try
    End Sub

End Class
