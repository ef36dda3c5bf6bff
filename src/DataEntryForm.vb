' Loads a data-entry grid from the SQLite database picked on the main form, lets the user fill it
' by pasting tab-separated text, trims surplus blank rows, and either writes it back or exports it
' to an Excel workbook. Both loading methods store their SQLiteDataAdapter in _dataAdapter, and
' ImportRecords later calls Update and Fill on that same adapter, so a load must run before an
' import. ImportRecords trims, confirms, validates and saves before it reloads the grid. Database
' and workbook paths are built from the selected database name joined with string-table pieces.
Imports System.IO
Imports System.Data.SQLite
Imports OfficeOpenXml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class DataEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pastes the clipboard as a block anchored at the current cell: lines split on
    ''' Environment.NewLine with empty lines dropped, fields split on tabs. For example,
    ''' "a&lt;Tab&gt;b" and "c&lt;Tab&gt;d" pasted at row 3, column 1 fill (3,1)=a, (3,2)=b,
    ''' (4,1)=c, (4,2)=d. Any field that would land past the last row or column is silently
    ''' discarded instead of adding rows.
    ''' </summary>
    Public Sub PasteClipboardIntoImportGrid(sender As Object, e As KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim clipBoard As String = System.Windows.Forms.Clipboard.GetText
                If Not String.IsNullOrEmpty(clipBoard) Then
                    Dim rowSplit() As String = clipBoard.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    Dim r, c, x, y As Integer
                    r = DataGrid.CurrentCell.RowIndex
                    c = DataGrid.CurrentCell.ColumnIndex
                    For x = 0 To rowSplit.Length - 1
                        Dim columnSplit() As String = rowSplit(x).Split(vbTab)
                        For y = 0 To columnSplit.Length - 1
                            If r + x < DataGrid.RowCount And c + y < DataGrid.ColumnCount Then
                                DataGrid.Rows(r + x).Cells(c + y).Value = columnSplit(y)
                            End If
                        Next y
                    Next x
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Writes the whole grid to a workbook named after the title label, inside a folder derived
    ''' from the selected database. If that folder is missing, it reports the path and stops without
    ''' creating anything.
    ''' </summary>
    Public Sub ExportImportGridToExcel()
        Try
            Dim w As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim strpath As String = StringTable.GetString(-2089878790) & w & StringTable.GetString(-2089878330)
            Dim strFileName As String = strpath & StringTable.GetString(-2089878487) & Me.TitleLabel.Text & StringTable.GetString(-2089878528)
            Dim fileInfo As FileInfo = New FileInfo(strFileName)
            If Not Directory.Exists(strpath) Then
                MsgBox(StringTable.GetString(-2089878516) & strpath)
                Exit Sub
            End If
            ' An existing file is deleted first so the package starts from an empty workbook
            ' rather than opening and appending to the old one.
            If fileInfo.Exists Then
                fileInfo.Delete()
            End If
            Using excelPackage As ExcelPackage = New ExcelPackage(fileInfo)
                excelPackage.Workbook.Worksheets.Add(StringTable.GetString(-2089878421))
                Dim data2(,) As Object = DataHelper.GridToArray(Me.DataGrid, True)
                ' UBound + 1 turns the array's upper bounds into counts, so a 0..10 by 0..4 array
                ' fills cells (1,1) to (11,5).
                excelPackage.Workbook.Worksheets(1).Cells(1, 1, UBound(data2, 1) + 1, UBound(data2, 2) + 1).Value = data2
                excelPackage.Workbook.Worksheets(1).Cells.AutoFitColumns()
                excelPackage.Save()
                MsgBox(StringTable.GetString(-2089878410) & fileInfo.FullName)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub


    ''' <summary>
    ''' The path pieces differ from the export's, so the database sits in a different folder than
    ''' the workbook.
    ''' </summary>
    Public Sub LoadImportGridFromSqlite()
        Try
            Dim w As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim strpath As String = StringTable.GetString(-2089878790) & w & StringTable.GetString(-2089878848)
            Dim strSqlPath As String = strpath & StringTable.GetString(-2089878930) & w & StringTable.GetString(-2089878975)
            Dim sqliteconstr As String = StringTable.GetString(-2089878453) & strSqlPath & StringTable.GetString(-2089878440)

            ' The adapter is kept in the field because ImportRecords reuses it to save and refill.
            ' Constructing the SQLiteCommandBuilder attaches it to the adapter, which is what
            ' generates the insert, update and delete commands Update needs, even though the local
            ' variable is never read.
            _dataAdapter = New SQLiteDataAdapter(StringTable.GetString(-2089894989), sqliteconstr)
            Dim sqlCommandBuilder1 As New SQLiteCommandBuilder(_dataAdapter)
            Dim tb1 As DataTable = New DataTable
            _dataAdapter.Fill(tb1)

            Me.DataGrid.DataSource = tb1

            tb1.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Counts non-deleted rows whose every field is Nothing or has empty text. DBNull renders as
    ''' empty text, so unfilled cells count as blank. The table is replaced with
    ''' DataHelper.RemoveEmptyRows only when at least two such rows exist: three blank rows trigger
    ''' the trim, while a single blank row is left in place.
    ''' </summary>
    Private Sub RefreshImportRows(sender As Object, e As MouseEventArgs)
        Try
            SuspendLayout()
            Dim rowCount As Integer
            Dim temp As DataTable = DataGrid.DataSource
            If temp IsNot Nothing Then
                rowCount = temp.AsEnumerable.Where(Function(dr) dr.RowState <> DataRowState.Deleted).Count(Function(r) r.ItemArray.All(Function(c) c Is Nothing OrElse String.IsNullOrEmpty(c.ToString)))
            End If
            If rowCount >= 2 Then
                Dim temp2 As DataTable = DataHelper.RemoveEmptyRows(temp)
                Me.DataGrid.DataSource = temp2
            End If
            ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub


    Private Sub ImportRecords(sender As Object, e As EventArgs)
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            RefreshImportRows(sender, Nothing)
            ' Cancelling here leaves the grid and the database untouched.
            Dim answer1 As MsgBoxResult = MsgBox(StringTable.GetString(-2089895571), MsgBoxStyle.OkCancel)
            If answer1 = MsgBoxResult.Cancel Then Exit Sub
            Dim x As DataGridViewRow
            ' Any row whose value in the checked column is below zero stops the import before
            ' anything is written. A value CDbl cannot convert raises an exception and ends up in
            ' the handler.
            For Each x In Me.DataGrid.Rows
                If Not IsDBNull(x.Cells(StringTable.GetString(-2089895503)).Value) AndAlso CDbl(x.Cells(StringTable.GetString(-2089895503)).Value) < 0 Then
                    MsgBox(StringTable.GetString(-2089895596))
                    Exit Sub
                End If
            Next
            Dim systemlist As DataTable = Me.DataGrid.DataSource
            ' Groups non-deleted rows by a text key and keeps the keys that occur more than once.
            ' A missing key reads as Nothing, so two rows without a key are also reported as a
            ' duplicate.
            Dim duplicates = From datarows In systemlist.AsEnumerable
                             Where datarows.RowState <> DataRowState.Deleted
                             Group By pCode = datarows.Field(Of String)(StringTable.GetString(-2089881153))
                             Into R2 = Group
                             Where R2.Count > 1
                             Select pCode

            Dim duplicates_List As List(Of String) = duplicates.ToList
            If duplicates_List.Count > 0 Then
                MsgBox(StringTable.GetString(-2089895785) & String.Join(StringTable.GetString(-2089878798), duplicates_List) & StringTable.GetString(-2089895710))
                Exit Sub
            End If
            ' Pending added, changed and deleted rows go to the database first. Every later step
            ' runs only if this write succeeds, because any exception jumps straight to the
            ' handler.
            _dataAdapter.Update(Me.DataGrid.DataSource)
            RefreshData()
            SaveData()
            TruncateTable()
            DropTable()
            ' Refilling from the same adapter shows the database's current contents rather than
            ' the edited table.
            Dim tb1 As DataTable = New DataTable
            _dataAdapter.Fill(tb1)
            Me.DataGrid.DataSource = tb1
            ' AddIndex runs only when _hasDeletedRow is set, and the flag is cleared straight
            ' afterwards so the step is not repeated on the next import.
            If _hasDeletedRow = True Then
                AddIndex()
                _hasDeletedRow = False
            End If
            Me.StatusLabel.Visible = False
            MsgBox(StringTable.GetString(-2089895744))
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Loads with a different query than LoadImportGridFromSqlite and then appends 5000 blank rows.
    ''' For example, 12 loaded rows give a table of 5012. The appended rows are in the Added state,
    ''' so unless they are trimmed first, the adapter's Update would insert them.
    ''' </summary>
    Private Sub AppendImportBlankRows(sender As Object, e As EventArgs)
        Try
            Dim w As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim strpath As String = StringTable.GetString(-2089878790) & w & StringTable.GetString(-2089878848)
            Dim strSqlPath As String = strpath & StringTable.GetString(-2089878930) & w & StringTable.GetString(-2089878975)
            Dim sqliteconstr As String = StringTable.GetString(-2089878453) & strSqlPath & StringTable.GetString(-2089878440)

            ' Replacing _dataAdapter means a later ImportRecords saves through this query's
            ' generated commands.
            _dataAdapter = New SQLiteDataAdapter(StringTable.GetString(-2089893981), sqliteconstr)
            Dim sqlCommandBuilder1 As New SQLiteCommandBuilder(_dataAdapter)
            Dim tb1 As DataTable = New DataTable
            _dataAdapter.Fill(tb1)
            Dim count As Integer = tb1.Rows.Count
            For i As Integer = count To count + 5000 - 1
                Dim newrow As DataRow = tb1.NewRow
                tb1.Rows.Add(newrow)
            Next

            Me.DataGrid.DataSource = tb1

            tb1.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the amount and balance of every record after the import.
    ''' </summary>
    Private Sub RefreshData()
        DataHelper.RecalculateBudget()
    End Sub

    ' The statements of the four table steps below live only in the hidden string table, which is
    ' not in the source; each stops the import with its own message instead of running made-up SQL.
    Private Sub SaveData()
        Throw New NotSupportedException("SaveData: 其 SQL 不在源代码中")
    End Sub

    Private Sub TruncateTable()
        Throw New NotSupportedException("TruncateTable: 其 SQL 不在源代码中")
    End Sub

    Private Sub DropTable()
        Throw New NotSupportedException("DropTable: 其 SQL 不在源代码中")
    End Sub

    Private Sub AddIndex()
        Throw New NotSupportedException("AddIndex: 其 SQL 不在源代码中")
    End Sub
End Class
