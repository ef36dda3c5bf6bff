' Loads the selected store's table into the grid view through the SQLiteDataAdapter field SQLAdp,
' then lets the user edit, paste, pad and prune rows, save and export. SQLAdp is shared state:
' LoadGridFromDatabase or tsbAddRecord_Click must run first, because each one creates the adapter
' with a command builder. tsbSave_Click then relies on that adapter for Update and for the refill.
' The database path is rebuilt on each call from MainForm.DatabaseSelector.SelectedItem, so
' changing the selection between load and export changes which folder is used.
Imports System.Data.SQLite
Imports System.IO
Imports OfficeOpenXml

''' <summary>
''' Grid form for one store's records. The selected item of MainForm.DatabaseSelector names the store, and
''' that name picks both the folder and the .sqlite file.
''' </summary>
Public NotInheritable Class RecordGridForm
    ''' <summary>
    ''' Handles Ctrl+V. Each clipboard line goes to the next row down from the current cell, and
    ''' only its first tab-separated field is written, into the current column. Example: current
    ''' cell at row 5, column 2, and clipboard "a&lt;TAB&gt;b" + newline + "c" gives row 5 = "a" and
    ''' row 6 = "c". Blank lines are dropped by RemoveEmptyEntries, so they use no row, and lines
    ''' past the last grid row are ignored.
    ''' </summary>
    Public Sub PasteClipboardRows(sender As Object, e As KeyEventArgs)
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

    ''' <summary>
    ''' Writes the grid to a new .xlsx file. The file name ends in a 16-digit timestamp down to
    ''' hundredths of a second, so repeated exports do not collide.
    ''' </summary>
    Public Sub ExportGridToExcel()
        Try
            Dim strLibNm As String = MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim mainPath As String = StringTable.GetString(-2089878790) & strLibNm & StringTable.GetString(-2089878330)
            Dim file = New FileInfo(mainPath & StringTable.GetString(-2089878487) & cbNames.Text & Now.ToString("yyyyMMddHHmmssff") & ".xlsx")
            ' The folder is only checked, not created, and the check happens before anything is
            ' written.
            If Not Directory.Exists(mainPath) Then
                MsgBox("出错了，文件夹丢了:" & mainPath)
                Exit Sub
            End If
            If file.Exists Then file.Delete()
            Using excel As New OfficeOpenXml.ExcelPackage(file)
                excel.Workbook.Worksheets.Add("Sheet1")
                Dim tmp = DataHelper.GridToArray(view, True)
                ' GridToArray returns a zero-based 2D array, so each UBound + 1 gives the
                ' one-based last Excel row or column. Example: an array of 0..10 by 0..7 fills
                ' A1:H11.
                excel.Workbook.Worksheets(1).Cells(1, 1, UBound(tmp, 1) + 1, UBound(tmp, 2) + 1).Value = tmp
                ' Column 8 takes the same format string that tsbSave_Click uses to turn date cells
                ' into text.
                excel.Workbook.Worksheets(1).Cells(1, 8, UBound(tmp, 1) + 1, 8).Style.Numberformat.Format = StringTable.GetString(-2089879178)
                excel.Workbook.Worksheets(1).Cells().AutoFitColumns()
                excel.Save()
                MsgBox("导出成功:" & file.FullName)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Public Sub LoadGridFromDatabase()
        Try
            Dim strLibNm As String = MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim mainPath As String = StringTable.GetString(-2089878790) & strLibNm & StringTable.GetString(-2089878848)
            Dim fullPath As String = mainPath & StringTable.GetString(-2089878930) & strLibNm & ".sqlite"
            Dim dataSource As String = "Data Source=" & fullPath & ";"
            ' Creating the SQLiteCommandBuilder attaches it to the adapter. It then generates the
            ' insert, update and delete commands that SQLAdp.Update needs in tsbSave_Click, even
            ' though the local variable is never used again.
            SQLAdp = New SQLiteDataAdapter(StringTable.GetString(-2089883459), dataSource)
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
    ''' Counts live rows in which every field is Nothing or has empty text; DBNull.ToString is
    ''' empty, so null cells count as blank. The table is replaced by RemoveEmptyRows only when at
    ''' least two such rows exist, so a single blank row stays.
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
            ' A row with a value in the first checked column must also have one in the second. The
            ' first row that fails stops the save before any data is changed.
            For Each dgvr As DataGridViewRow In view.Rows
                If Not dgvr.Cells(StringTable.GetString(-2089880903)).Value Is DBNull.Value AndAlso dgvr.Cells(StringTable.GetString(-2089881711)).Value Is DBNull.Value Then
                    MsgBox("请填入分类")
                    Exit Sub
                End If
            Next
            DataHelper.FillBlankDates(view, StringTable.GetString(-2089880894), listDate.Value)
            DataHelper.FillBlankTexts(view, StringTable.GetString(-2089880875), MainForm.OperatorBox.Text)

            ' If HasDateBefore reports a row against the latest stored date, the save stops. By
            ' then blank dates and operators have already been filled into the grid.
            Dim dtNow = CDate(DataHelper.GetLatestDate())
            Dim bHaveExists As Boolean = DataHelper.HasDateBefore(view, dtNow)
            If bHaveExists Then
                MsgBox("该记录已存在")
                Exit Sub
            End If
            Dim dst = CType(view.DataSource, DataTable)
            ' Deleted rows are skipped because reading their fields throws. Each remaining date
            ' value is stored as text in the shared format.
            For Each dr As DataRow In dst.Rows
                If dr.RowState <> DataRowState.Deleted Then
                    If Not dr.IsNull(StringTable.GetString(-2089880894)) Then
                        dr(StringTable.GetString(-2089880894)) = CDate(dr(StringTable.GetString(-2089880894))).ToString(StringTable.GetString(-2089879178))
                    End If
                End If
            Next
            ' After Update, a fresh Fill reloads the grid, so it shows what was stored, including
            ' keys assigned by the database.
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
            ' Finally also runs on the Exit Sub paths inside Try, so every SuspendLayout is
            ' matched.
            ResumeLayout()
        End Try
    End Sub

    Private Sub tsbAddRecord_Click(sender As Object, e As EventArgs)
        Try
            Dim strLibNm As String = MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim mainPath As String = StringTable.GetString(-2089878790) & strLibNm & StringTable.GetString(-2089878848)
            Dim fullPath As String = mainPath & StringTable.GetString(-2089878930) & strLibNm & ".sqlite"
            Dim dataSource As String = "Data Source=" & fullPath & ";"
            SQLAdp = New SQLiteDataAdapter(StringTable.GetString(-2089883459), dataSource)
            Dim cmdBuilder = New SQLiteCommandBuilder(SQLAdp)
            Dim dst As New DataTable
            SQLAdp.Fill(dst)
            Dim rowCount As Integer = dst.Rows.Count
            ' Appends 1000 blank Added rows after the loaded ones. Example: 25 loaded rows gives a
            ' 1025-row grid. Rows still empty on save are inserted unless FilterEmptyRows has
            ' removed them first.
            For i As Integer = rowCount To rowCount + 1000 - 1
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
