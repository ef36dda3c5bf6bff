' Edits records in a grid loaded from the SQLite database picked on the main form. Single-column
' pastes, blank-row trimming and Excel export follow the same patterns as the data-entry form.
' LoadGridFromSqlite and ToolStripButton9_Click both store their adapter in SqliteDA, and
' ToolStripButton7_Click calls Update and Fill on it, so one of them must run before a save.
' Before saving, blank dates and operator names are filled in, and dates are checked against the
' latest stored date and rewritten as formatted text.
Imports System.IO
Imports System.Data.SQLite
Imports OfficeOpenXml

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class RecordEditorForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first tab-separated field of each line is used, and it goes into the current column
    ''' only. With the cursor at row 2, column 4, the lines "x&lt;Tab&gt;y" and "z" set (2,4)=x and
    ''' (3,4)=z. Lines that run past the last row are dropped.
    ''' </summary>
    Public Sub PasteClipboardIntoGrid(sender As Object, e As KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim clipBoard As String = System.Windows.Forms.Clipboard.GetText
                If Not String.IsNullOrEmpty(clipBoard) Then
                    Dim rowSplit() As String = clipBoard.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    Dim r, c, x As Integer
                    r = DataGridView1.CurrentCell.RowIndex
                    c = DataGridView1.CurrentCell.ColumnIndex
                    For x = 0 To rowSplit.Length - 1
                        Dim columnSplit() As String = rowSplit(x).Split(vbTab)
                        If r + x < DataGridView1.RowCount And c < DataGridView1.ColumnCount Then
                            DataGridView1.Rows(r + x).Cells(c).Value = columnSplit(0)
                        End If
                    Next x
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub


    ''' <summary>
    ''' The file name adds the current time, formatted by a string-table pattern, after the toolbar
    ''' text. Repeated exports therefore usually produce new files instead of overwriting, although
    ''' an identical name is still deleted first.
    ''' </summary>
    Public Sub ExportGridToExcel()
        Try
            Dim w As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim strpath As String = StringTable.GetString(-2089878790) & w & StringTable.GetString(-2089878330)
            Dim strFileName As String = strpath & StringTable.GetString(-2089878487) & Me.ToolStripTextBox1.Text & Now.ToString(StringTable.GetString(-2089878479)) & StringTable.GetString(-2089878528)
            Dim fileInfo As FileInfo = New FileInfo(strFileName)
            If Not Directory.Exists(strpath) Then
                MsgBox(StringTable.GetString(-2089878516) & strpath)
                Exit Sub
            End If
            If fileInfo.Exists Then
                fileInfo.Delete()
            End If
            Using excelPackage As ExcelPackage = New ExcelPackage(fileInfo)
                excelPackage.Workbook.Worksheets.Add(StringTable.GetString(-2089878421))
                Dim data2(,) As Object = DataHelper.GridToArray(Me.DataGridView1, True)
                excelPackage.Workbook.Worksheets(1).Cells(1, 1, UBound(data2, 1) + 1, UBound(data2, 2) + 1).Value = data2
                ' The eighth column gets the same format string that ToolStripButton7_Click uses
                ' to write dates back as text.
                excelPackage.Workbook.Worksheets(1).Cells(1, 8, UBound(data2, 1) + 1, 8).Style.Numberformat.Format = StringTable.GetString(-2089879178)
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
    ''' Uses the same query that ToolStripButton9_Click uses, so both leave SqliteDA with matching
    ''' generated commands for the save.
    ''' </summary>
    Public Sub LoadGridFromSqlite()
        Try
            Dim w As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim strpath As String = StringTable.GetString(-2089878790) & w & StringTable.GetString(-2089878848)
            Dim strSqlPath As String = strpath & StringTable.GetString(-2089878930) & w & StringTable.GetString(-2089878975)
            Dim sqliteconstr As String = StringTable.GetString(-2089878453) & strSqlPath & StringTable.GetString(-2089878440)

            SqliteDA = New SQLiteDataAdapter(StringTable.GetString(-2089882695), sqliteconstr)
            Dim sqlCommandBuilder1 As New SQLiteCommandBuilder(SqliteDA)
            Dim tb1 As DataTable = New DataTable
            SqliteDA.Fill(tb1)

            Me.DataGridView1.DataSource = tb1

            tb1.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Applies the same blank-row rule as the data-entry form: the table is replaced with
    ''' DataHelper.RemoveEmptyRows only when at least two rows are entirely empty.
    ''' </summary>
    Private Sub FilterEmptyRows(sender As Object, e As MouseEventArgs)
        Try
            SuspendLayout()
            Dim rowCount As Integer
            Dim temp As DataTable = DataGridView1.DataSource
            If temp IsNot Nothing Then
                rowCount = temp.AsEnumerable.Where(Function(dr) dr.RowState <> DataRowState.Deleted).Count(Function(r) r.ItemArray.All(Function(c) c Is Nothing OrElse String.IsNullOrEmpty(c.ToString)))
            End If
            If rowCount >= 2 Then
                Dim temp2 As DataTable = DataHelper.RemoveEmptyRows(temp)
                Me.DataGridView1.DataSource = temp2
            End If
            ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Saves the grid after several checks. Any row with a value in the first checked column but
    ''' DBNull in the second stops the save. Blank dates are then filled from the date picker and
    ''' blank operator cells from the main form's operator box.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs)
        Try
            SuspendLayout()
            Dim x As DataGridViewRow
            For Each x In Me.DataGridView1.Rows
                If x.Cells(StringTable.GetString(-2089880903)).Value IsNot DBNull.Value Then
                    If x.Cells(StringTable.GetString(-2089882999)).Value Is DBNull.Value Then
                        MsgBox(StringTable.GetString(-2089882910))
                        Exit Sub
                    End If
                End If
            Next
            DataHelper.FillBlankDates(Me.DataGridView1, StringTable.GetString(-2089880894), Me.DateTimePicker1.Value)
            DataHelper.FillBlankTexts(Me.DataGridView1, StringTable.GetString(-2089880875), ApplicationHost.MainForm.OperatorBox.Text)
            Dim result1 As DateTime = CDate(DataHelper.GetLatestDate())
            ' A grid date earlier than the latest stored date stops the save. By this point, the
            ' blank cells filled above have already been changed in the grid.
            If DataHelper.HasDateBefore(Me.DataGridView1, result1) Then
                MsgBox(StringTable.GetString(-2089881056))
                Exit Sub
            End If
            Dim a As DataTable = Me.DataGridView1.DataSource
            Dim y As DataRow
            ' Deleted rows are skipped because reading their fields throws
            ' DeletedRowInaccessibleException. Every other non-null date is parsed with CDate and
            ' stored back as formatted text.
            For Each y In a.Rows
                If Not y.RowState = DataRowState.Deleted Then
                    If Not y.IsNull(StringTable.GetString(-2089880894)) Then
                        y(StringTable.GetString(-2089880894)) = CDate(y(StringTable.GetString(-2089880894))).ToString(StringTable.GetString(-2089879178))
                    End If
                End If
            Next
            SqliteDA.Update(a)
            Dim temp As DataTable = New DataTable
            SqliteDA.Fill(temp)
            Me.DataGridView1.DataSource = temp
            Me.ToolStripComboBox1.Visible = False
            MsgBox(StringTable.GetString(-2089880971))
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        Finally
            ' Resuming layout in Finally ensures it also runs on each early Exit Sub and after an
            ' exception.
            ResumeLayout()
        End Try
    End Sub


    ''' <summary>
    ''' Reloads through the shared query and appends 1000 blank Added rows. For example, 40 loaded
    ''' rows become 1040. Those rows would be inserted on the next save unless they are trimmed or
    ''' filled.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs)
        Try
            Dim w As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim strpath As String = StringTable.GetString(-2089878790) & w & StringTable.GetString(-2089878848)
            Dim strSqlPath As String = strpath & StringTable.GetString(-2089878930) & w & StringTable.GetString(-2089878975)
            Dim sqliteconstr As String = StringTable.GetString(-2089878453) & strSqlPath & StringTable.GetString(-2089878440)

            SqliteDA = New SQLiteDataAdapter(StringTable.GetString(-2089882695), sqliteconstr)
            Dim sqlCommandBuilder1 As New SQLiteCommandBuilder(SqliteDA)
            Dim tb1 As DataTable = New DataTable
            SqliteDA.Fill(tb1)
            Dim count As Integer = tb1.Rows.Count
            For i As Integer = count To count + 1000 - 1
                Dim newrow As DataRow = tb1.NewRow
                tb1.Rows.Add(newrow)
            Next

            Me.DataGridView1.DataSource = tb1

            tb1.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub


End Class
