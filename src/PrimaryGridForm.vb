' Lets the user edit a SQLite table in BindingGrid. LoadFromDatabase and 新增记录 rebuild the shared
' SQLiteAdapter from the database file of the period selected on the main form, then bind a
' freshly filled DataTable; 新增记录 also pads that table with blank rows. 保存记录 trims blank rows
' through FilterEmptyRows, validates, fills defaults, writes through that same adapter and
' reloads, so one of the loaders must run before any save. Paste and Excel export act on whatever
' the grid currently shows.
Imports System.Data.SQLite
Imports System.IO
Imports OfficeOpenXml

Partial Public NotInheritable Class PrimaryGridForm
    Inherits Form

    ''' <summary>
    ''' Only Ctrl+V acts. Each non-empty clipboard line goes one row further down, but only its
    ''' first tab-separated field is written, and always into the current cell's column. Lines past
    ''' the last grid row are dropped. For example, three lines pasted at row 5 fill rows 5 to 7.
    ''' </summary>
    Public Sub PasteFromClipboard(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim s As String = Clipboard.GetText()
                If Not String.IsNullOrEmpty(s) Then
                    Dim rows As String() = s.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    ' This needs a current cell; with none selected it throws, and the error is
                    ' caught, shown and logged below.
                    Dim startRowIndex As Integer = BindingGrid.CurrentCell.RowIndex, startColIndex As Integer = BindingGrid.CurrentCell.ColumnIndex
                    For i As Integer = 0 To rows.Length - 1
                        Dim cells As String() = rows(i).Split(vbTab)
                        If startRowIndex + i < BindingGrid.RowCount And startColIndex < BindingGrid.ColumnCount Then BindingGrid.Rows(startRowIndex + i).Cells(startColIndex).Value = cells(0)
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Public Sub ExportToExcel()
        Try
            Dim period As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim basePath As String = StringTable.GetString(-2089878790) + period + StringTable.GetString(-2089878330)
            Dim fi As New FileInfo(basePath + StringTable.GetString(-2089878487) + ComboBox1.Text + Now.ToString(StringTable.GetString(-2089878479)) + StringTable.GetString(-2089878528))
            ' The folder is not created here; when it is absent the user is told its path and no
            ' file is written.
            If Not Directory.Exists(basePath) Then MsgBox(StringTable.GetString(-2089878516) & basePath) : Exit Sub
            ' Deleting first makes ExcelPackage start a new workbook rather than open the old
            ' file.
            If fi.Exists Then fi.Delete()
            Using package As New ExcelPackage(fi)
                package.Workbook.Worksheets.Add(StringTable.GetString(-2089878421))
                Dim myArray(,) As Object = DataHelper.GridToArray(BindingGrid, True)
                ' The array is zero-based while sheet cells are one-based, hence the +1: bounds of
                ' 0..10 by 0..7 fill A1:H11.
                package.Workbook.Worksheets(1).Cells(1, 1, UBound(myArray, 1) + 1, UBound(myArray, 2) + 1).Value = myArray
                ' Column 8 of every written row gets the same format string that 保存记录 uses when
                ' turning dates into text.
                package.Workbook.Worksheets(1).Cells(1, 8, UBound(myArray, 1) + 1, 8).Style.Numberformat.Format = StringTable.GetString(-2089879178)
                package.Workbook.Worksheets(1).Cells.AutoFitColumns()
                package.Save()
                MsgBox(StringTable.GetString(-2089878410) & fi.FullName)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Public Sub LoadFromDatabase()
        Try
            Dim period As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim basePath As String = StringTable.GetString(-2089878790) + period + StringTable.GetString(-2089878848)
            Dim filename As String = basePath + StringTable.GetString(-2089878930) + period + StringTable.GetString(-2089878975)
            Dim str As String = StringTable.GetString(-2089878453) + filename + StringTable.GetString(-2089878440)
            SQLiteAdapter = New SQLiteDataAdapter(StringTable.GetString(-2089880657), str)
            ' Constructing the builder attaches it to the adapter, so Update can generate insert,
            ' update and delete commands; the variable is not read again.
            Dim bulid As New SQLiteCommandBuilder(SQLiteAdapter)
            Dim dt As New DataTable()
            SQLiteAdapter.Fill(dt)
            Me.BindingGrid.DataSource = dt
            dt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Counts non-deleted rows whose every field is Nothing or empty text. It rebinds the grid to
    ''' DataHelper.RemoveEmptyRows only when there are at least two such rows, so a single blank row
    ''' stays. 保存记录 passes Nothing for e, which is never read.
    ''' </summary>
    Private Sub FilterEmptyRows(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim dt As DataTable
        Dim count As Integer
        Const rowcount = 2
        Try
            '暂停布局元素
            Me.SuspendLayout()
            '取数据集
            dt = Me.BindingGrid.DataSource
            '检查数据集是否存在
            If dt IsNot Nothing Then
                ' Run a LINQ-to-DataSet query.
                Dim results = dt.AsEnumerable().Where(Function(r) r.RowState <> DataRowState.Deleted).Count(Function(r) r.ItemArray.All(Function(p) p Is Nothing OrElse String.IsNullOrEmpty(p.ToString())))
                count = results
            End If
            If count >= rowcount Then Me.BindingGrid.DataSource = DataHelper.RemoveEmptyRows(dt)
            '恢复布局元素
            Me.ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The steps run in order: trim, check required values, fill defaults, reject early dates, turn
    ''' dates into text, write, then reload. Each early exit resumes layout to balance the
    ''' SuspendLayout.
    ''' </summary>
    Private Sub 保存记录(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            FilterEmptyRows(sender, Nothing)
            '暂停布局元素
            Me.SuspendLayout()
            For Each row As DataGridViewRow In BindingGrid.Rows
                ' A row with a value in the first named column must also have one in the second;
                ' the first row that fails this stops the save before anything is written.
                If row.Cells(StringTable.GetString(-2089880903)).Value IsNot DBNull.Value Then
                    If row.Cells(StringTable.GetString(-2089880952)).Value Is DBNull.Value Then MsgBox(StringTable.GetString(-2089880863)) : Me.ResumeLayout() : Exit Sub
                End If
            Next
            DataHelper.FillBlankDates(Me.BindingGrid, StringTable.GetString(-2089880894), DateTimePicker1.Value)
            DataHelper.FillBlankTexts(Me.BindingGrid, StringTable.GetString(-2089880875), ApplicationHost.MainForm.OperatorBox.Text)
            Dim NowDateTime As Date
            NowDateTime = CDate(DataHelper.GetLatestDate())
            ' Refuses the save when any grid date is earlier than the date
            ' DataHelper.GetLatestDate returns.
            If DataHelper.HasDateBefore(Me.BindingGrid, NowDateTime) = True Then MsgBox(StringTable.GetString(-2089881056)) : Me.ResumeLayout() : Exit Sub
            Dim dtTmp As DataTable = Me.BindingGrid.DataSource
            For Each row As DataRow In dtTmp.Rows
                If row.RowState <> DataRowState.Deleted Then
                    ' Deleted rows are skipped because reading their fields throws. The rest have
                    ' the date column rewritten as text before Update, while null dates stay null.
                    If Not row.IsNull(StringTable.GetString(-2089880894)) Then row(StringTable.GetString(-2089880894)) = CType(row(StringTable.GetString(-2089880894)), DateTime).ToString(StringTable.GetString(-2089879178))
                End If
            Next
            SQLiteAdapter.Update(dtTmp)
            Dim dt As New DataTable
            ' Filling a new table reloads what the database now holds and drops the edited table's
            ' row states.
            SQLiteAdapter.Fill(dt)
            Me.BindingGrid.DataSource = dt
            BS1.Visible = False
            MsgBox(StringTable.GetString(-2089880971))
            '恢复布局元素
            Me.ResumeLayout()
        Catch ex As Exception
            Me.ResumeLayout()
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the adapter as LoadFromDatabase does, then appends 1000 empty rows to type into.
    ''' With 37 stored rows the loop adds indexes 37 to 1036, giving 1037 rows in all. Unused blank
    ''' rows are left for FilterEmptyRows to trim on save.
    ''' </summary>
    Private Sub 新增记录(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim dt As DataTable
            Dim ksize As Integer
            Dim drtemplate As DataRow
            Dim period As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim basePath As String = StringTable.GetString(-2089878790) + period + StringTable.GetString(-2089878848)
            Dim filename As String = basePath + StringTable.GetString(-2089878930) + period + StringTable.GetString(-2089878975)
            Dim str As String = StringTable.GetString(-2089878453) + filename + StringTable.GetString(-2089878440)
            SQLiteAdapter = New SQLiteDataAdapter(StringTable.GetString(-2089880657), str)
            Dim bulid As New SQLiteCommandBuilder(SQLiteAdapter)
            dt = New DataTable()
            SQLiteAdapter.Fill(dt)
            '获取行数
            ksize = dt.Rows.Count
            '数据表批量加空行
            For i As Integer = ksize To ksize + 1000 - 1
                drtemplate = dt.NewRow
                dt.Rows.Add(drtemplate)
            Next
            Me.BindingGrid.DataSource = dt
            dt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
