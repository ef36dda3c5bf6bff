' Shows and edits a second table of the selected store through the shared SQLiteDataAdapter field
' SQLAdp. LoadSecondaryGridFromDatabase or tsbAddRecord_Click must run first, because each one
' creates SQLAdp with a command builder that Update needs. tsbSave_Click validates the grid and
' fills blank dates and operators. It then checks for an existing record, turns dates into text,
' writes through SQLAdp and reloads. The export writes the grid to a timestamped .xlsx file in the
' store's folder. Every path is rebuilt on each call from MainForm.DatabaseSelector.SelectedItem.
Imports System.Data.SQLite
Imports System.IO
Imports OfficeOpenXml

Public NotInheritable Class SecondaryRecordGridForm
    ''' <summary>
    ''' On Ctrl+V, each clipboard line fills the next row down, starting at the current cell. Only
    ''' the first tab-separated field is used, and only the current column is written. Blank lines
    ''' are dropped and do not use a row. Lines beyond the last grid row are ignored.
    ''' </summary>
    Public Sub PasteClipboardValues(sender As Object, e As KeyEventArgs)
        Try
            Dim bPaste As Boolean = e.Control AndAlso e.KeyCode = Keys.V
            If bPaste Then
                Dim sContent As String = Clipboard.GetText()
                Dim bHaveContent As Boolean = Not String.IsNullOrEmpty(sContent)
                If bHaveContent Then
                    Dim sRows As String() = sContent.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    Dim rowInd As Integer = view.CurrentCell.RowIndex
                    Dim colInd As Integer = view.CurrentCell.ColumnIndex
                    For rowCrawl = 0 To sRows.Length - 1
                        Dim sCells As String() = sRows(rowCrawl).Split(vbTab)
                        Dim bRowExists As Boolean = rowInd + rowCrawl < view.RowCount And colInd < view.ColumnCount
                        If bRowExists Then
                            view.Rows(rowInd + rowCrawl).Cells(colInd).Value = sCells(0)
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Public Sub ExportGridToExcelFormatted()
        Try
            Dim strLibNm As String = MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim mainPath As String = StringTable.GetString(-2089878790) & strLibNm & StringTable.GetString(-2089878330)
            ' The file name joins the export folder, a StringTable piece, the cbNames text and a
            ' 16-digit timestamp, so exports within the same hundredth of a second would reuse one
            ' name.
            Dim file = New FileInfo(mainPath & StringTable.GetString(-2089878487) & cbNames.Text & Now.ToString("yyyyMMddHHmmssff") & ".xlsx")
            If Not Directory.Exists(mainPath) Then
                MsgBox("出错了，文件夹丢了:" & mainPath)
                Exit Sub
            End If
            If file.Exists Then file.Delete()
            Using excel As New OfficeOpenXml.ExcelPackage(file)
                excel.Workbook.Worksheets.Add("Sheet1")
                Dim tmp = DataHelper.GridToArray(view, True)
                ' UBound + 1 maps the zero-based array to one-based cells. Example: bounds 0..4 by
                ' 0..11 fill A1:L5.
                excel.Workbook.Worksheets(1).Cells(1, 1, UBound(tmp, 1) + 1, UBound(tmp, 2) + 1).Value = tmp
                ' Column 10 gets the same format string that tsbSave_Click uses for date text.
                excel.Workbook.Worksheets(1).Cells(1, 10, UBound(tmp, 1) + 1, 10).Style.Numberformat.Format = StringTable.GetString(-2089879178)
                excel.Workbook.Worksheets(1).Cells().AutoFitColumns()
                excel.Save()
                MsgBox("导出成功:" & file.FullName)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Public Sub LoadSecondaryGridFromDatabase()
        Try
            Dim strLibNm As String = MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim mainPath As String = StringTable.GetString(-2089878790) & strLibNm & StringTable.GetString(-2089878848)
            Dim fullPath As String = mainPath & StringTable.GetString(-2089878930) & strLibNm & ".sqlite"
            Dim dataSource As String = "Data Source=" & fullPath & ";"
            SQLAdp = New SQLiteDataAdapter(StringTable.GetString(-2089897026), dataSource)
            ' The builder registers with the adapter and supplies the insert, update and delete
            ' commands that SQLAdp.Update needs later.
            Dim cmdBuilder = New SQLiteCommandBuilder(SQLAdp)
            Dim dta As New DataTable
            SQLAdp.Fill(dta)
            view.DataSource = dta
            dta.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counts live rows whose fields are all Nothing or empty text, with DBNull counting as empty.
    ''' Only two or more such rows trigger RemoveEmptyRows, so one blank row survives.
    ''' </summary>
    Private Sub FilterEmptyRows(sender As Object, e As MouseEventArgs)
        Try
            SuspendLayout()
            Dim src = CType(view.DataSource, DataTable)
            Dim cnt As Integer
            If src IsNot Nothing Then
                cnt = src.AsEnumerable().Where(Function(r) r.RowState <> DataRowState.Deleted).Count(Function(r) r.ItemArray.All(Function(o) o Is Nothing OrElse String.IsNullOrEmpty(o.ToString())))
            End If
            If cnt >= 2 Then
                Dim dst = DataHelper.RemoveEmptyRows(src)
                view.DataSource = dst
            End If

            ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Private Sub tsbSave_Click(sender As Object, e As EventArgs)
        Try
            SuspendLayout()
            ' Any row with a value in the first checked column needs one in the second. The first
            ' failure aborts before the grid is changed.
            For Each dgvr As DataGridViewRow In view.Rows
                If Not dgvr.Cells(StringTable.GetString(-2089880903)).Value Is DBNull.Value AndAlso dgvr.Cells(StringTable.GetString(-2089897246)).Value Is DBNull.Value Then
                    MsgBox("请填入验证商")
                    Exit Sub
                End If
            Next

            DataHelper.FillBlankDates(view, StringTable.GetString(-2089880894), listDate.Value)
            DataHelper.FillBlankTexts(view, StringTable.GetString(-2089880875), MainForm.OperatorBox.Text)
            ' If HasDateBefore finds a row against the latest stored date, the save stops, after
            ' the blank fills above have already changed the grid.
            Dim dtNow = CDate(DataHelper.GetLatestDate())
            Dim bHaveExists As Boolean = DataHelper.HasDateBefore(view, dtNow)
            If bHaveExists Then
                MsgBox("该记录已存在")
                Exit Sub
            End If
            ' Rows that have the second column set must also have both further columns filled. The
            ' message shown comes from StringTable.
            For Each dgvr As DataGridViewRow In view.Rows
                If Not dgvr.Cells(StringTable.GetString(-2089897246)).Value Is DBNull.Value Then
                    If dgvr.Cells(StringTable.GetString(-2089897440)).Value Is DBNull.Value Or dgvr.Cells(StringTable.GetString(-2089897421)).Value Is DBNull.Value Then
                        MsgBox(StringTable.GetString(-2089897412))
                        Exit Sub
                    End If
                End If
            Next
            Dim dst = CType(view.DataSource, DataTable)
            ' Deleted rows are skipped because reading their fields throws. The remaining dates
            ' are rewritten as text in the shared format before Update.
            For Each dr As DataRow In dst.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    If Not dr.IsNull(StringTable.GetString(-2089880894)) Then
                        dr(StringTable.GetString(-2089880894)) = CDate(dr(StringTable.GetString(-2089880894))).ToString(StringTable.GetString(-2089879178))
                    End If
                End If
            Next

            ' The refill into a new table shows what was stored, and hiding tsbSave blocks a
            ' second save until it is shown again.
            SQLAdp.Update(dst)
            Dim dtt As New DataTable
            SQLAdp.Fill(dtt)
            view.DataSource = dtt
            tsbSave.Visible = False
            MsgBox("保存成功")
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        Finally
            ' Finally runs even on the Exit Sub returns inside Try, so layout is always resumed.
            ResumeLayout()
        End Try
    End Sub

    Private Sub tsbAddRecord_Click(sender As Object, e As EventArgs)
        Try
            Dim strLibNm As String = MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim mainPath As String = StringTable.GetString(-2089878790) & strLibNm & StringTable.GetString(-2089878848)
            Dim fullPath As String = mainPath & StringTable.GetString(-2089878930) & strLibNm & ".sqlite"
            Dim dataSource As String = "Data Source=" & fullPath & ";"
            SQLAdp = New SQLiteDataAdapter(StringTable.GetString(-2089897026), dataSource)
            Dim cmdBuilder = New SQLiteCommandBuilder(SQLAdp)
            Dim dst As New DataTable
            SQLAdp.Fill(dst)
            Dim rowCount As Integer = dst.Rows.Count
            ' Appends 5000 blank Added rows. Example: 40 loaded rows gives 5040. Those still blank
            ' on save are inserted unless FilterEmptyRows removed them.
            For i As Integer = rowCount To rowCount + 5000 - 1
                Dim dr As DataRow = dst.NewRow()
                dst.Rows.Add(dr)
            Next
            view.DataSource = dst
            dst.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Class
