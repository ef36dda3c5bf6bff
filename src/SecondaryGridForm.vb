' Edits a second SQLite table in BindingGrid with the same steps as PrimaryGridForm, but its
' loaders run a different query and its save requires a different column and shows a different
' message. LoadFromDatabaseSecondary or 新增记录 must set SQLiteAdapter before 保存记录 can write through
' it. On save, FilterEmptyRows trims blank rows first, and the refill afterwards rebinds the grid
' to the stored data. Paste and export read the grid as it stands.
Imports System.Data.SQLite
Imports System.IO
Imports OfficeOpenXml

Partial Public NotInheritable Class SecondaryGridForm
    Inherits Form

    ''' <summary>
    ''' Ignores every key except Ctrl+V. Lines are split on Environment.NewLine with empty entries
    ''' removed, so a trailing newline adds no row. A blank line in the middle is also dropped, and
    ''' the lines below it shift up one row.
    ''' </summary>
    Public Sub PasteFromClipboardSecondary(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim s As String = Clipboard.GetText()
                If Not String.IsNullOrEmpty(s) Then
                    Dim rows As String() = s.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    Dim startRowIndex As Integer = BindingGrid.CurrentCell.RowIndex, startColIndex As Integer = BindingGrid.CurrentCell.ColumnIndex
                    For i As Integer = 0 To rows.Length - 1
                        Dim cells As String() = rows(i).Split(vbTab)
                        ' Only cells(0) is used, so a row holding several tab-separated values
                        ' writes just its first value. The column bound check does not depend on
                        ' i.
                        If startRowIndex + i < BindingGrid.RowCount And startColIndex < BindingGrid.ColumnCount Then BindingGrid.Rows(startRowIndex + i).Cells(startColIndex).Value = cells(0)
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Public Sub ExportToExcelSecondary()
        Try
            Dim period As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim basePath As String = StringTable.GetString(-2089878790) + period + StringTable.GetString(-2089878330)
            ' The period picks the folder, while ComboBox1 and the current time shape the file
            ' name.
            Dim fi As New FileInfo(basePath + StringTable.GetString(-2089878487) + ComboBox1.Text + Now.ToString(StringTable.GetString(-2089878479)) + StringTable.GetString(-2089878528))
            If Not Directory.Exists(basePath) Then MsgBox(StringTable.GetString(-2089878516) & basePath) : Exit Sub
            If fi.Exists Then fi.Delete()
            ' Leaving the Using block disposes the package and releases the file even when saving
            ' throws.
            Using package As New ExcelPackage(fi)
                package.Workbook.Worksheets.Add(StringTable.GetString(-2089878421))
                Dim myArray(,) As Object = DataHelper.GridToArray(BindingGrid, True)
                ' With a zero-based array whose bounds are 0..4 by 0..2, the range written is
                ' A1:C5.
                package.Workbook.Worksheets(1).Cells(1, 1, UBound(myArray, 1) + 1, UBound(myArray, 2) + 1).Value = myArray
                ' Formats column 8 for as many rows as the array has, whether or not the array
                ' reaches that column.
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

    Public Sub LoadFromDatabaseSecondary()
        Try
            Dim period As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
            Dim basePath As String = StringTable.GetString(-2089878790) + period + StringTable.GetString(-2089878848)
            Dim filename As String = basePath + StringTable.GetString(-2089878930) + period + StringTable.GetString(-2089878975)
            Dim str As String = StringTable.GetString(-2089878453) + filename + StringTable.GetString(-2089878440)
            ' This uses the same period database file as PrimaryGridForm's loader but a different
            ' query. The adapter stored here is the one 保存记录 updates through.
            SQLiteAdapter = New SQLiteDataAdapter(StringTable.GetString(-2089897541), str)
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
    ''' A row counts as blank only if every ItemArray entry is Nothing or converts to empty text.
    ''' DBNull converts to empty text, so all-null new rows count. With one such row nothing
    ''' changes; with two or more the grid is rebound.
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
            ' When dt is Nothing, count stays 0 and the grid is left alone.
            If count >= rowcount Then Me.BindingGrid.DataSource = DataHelper.RemoveEmptyRows(dt)
            '恢复布局元素
            Me.ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' After trimming, this checks that each row with a value in the first named column also has
    ''' one in the required column. It then fills defaults from the picker and the operator box, and
    ''' refuses dates before DataHelper.GetLatestDate.
    ''' </summary>
    Private Sub 保存记录(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            FilterEmptyRows(sender, Nothing)
            '暂停布局元素
            Me.SuspendLayout()
            For Each row As DataGridViewRow In BindingGrid.Rows
                If row.Cells(StringTable.GetString(-2089880903)).Value IsNot DBNull.Value Then
                    ' Exiting here leaves the table unsaved; the user must fill the column and
                    ' save again.
                    If row.Cells(StringTable.GetString(-2089897847)).Value Is DBNull.Value Then MsgBox(StringTable.GetString(-2089897760)) : Me.ResumeLayout() : Exit Sub
                End If
            Next
            DataHelper.FillBlankDates(Me.BindingGrid, StringTable.GetString(-2089880894), DateTimePicker1.Value)
            DataHelper.FillBlankTexts(Me.BindingGrid, StringTable.GetString(-2089880875), ApplicationHost.MainForm.OperatorBox.Text)
            Dim NowDateTime As Date
            NowDateTime = CDate(DataHelper.GetLatestDate())
            ' CDate throws if GetLatestDate returns something that is not a date, and the Catch
            ' then shows and logs it.
            If DataHelper.HasDateBefore(Me.BindingGrid, NowDateTime) = True Then MsgBox(StringTable.GetString(-2089881056)) : Me.ResumeLayout() : Exit Sub
            Dim dtTmp As DataTable = Me.BindingGrid.DataSource
            For Each row As DataRow In dtTmp.Rows
                If row.RowState <> DataRowState.Deleted Then
                    ' Rows whose date cell is null keep the null; the others store the date as
                    ' text in the shared format.
                    If Not row.IsNull(StringTable.GetString(-2089880894)) Then row(StringTable.GetString(-2089880894)) = CType(row(StringTable.GetString(-2089880894)), DateTime).ToString(StringTable.GetString(-2089879178))
                End If
            Next
            ' Update sends each Added, Modified and Deleted row through the builder's commands,
            ' and the refill then shows the stored data.
            SQLiteAdapter.Update(dtTmp)
            Dim dt As New DataTable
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
    ''' Works like LoadFromDatabaseSecondary but appends 1000 blank rows, so an empty table becomes
    ''' rows 0 to 999. New rows start in the Added state, so unless they are removed first they
    ''' reach Update as inserts.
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
            SQLiteAdapter = New SQLiteDataAdapter(StringTable.GetString(-2089897541), str)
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
