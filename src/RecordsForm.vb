' Shows a SQLite-backed table in a grid and wires the button and grid key handlers. On load it
' sizes and maximizes the form, loads the table, then styles the grid and turns off column
' sorting. Because MouseDown fires before Click, pressing Save first runs FilterEmptyRows, which
' may replace the grid's DataSource before the save handler runs. Closing disposes the adapter and
' shows the main form again.
Imports System.Data.SQLite

Public Class RecordsForm
    ''' <summary>
    ''' Only disposed in this class, through a null-conditional call, so closing works even if it
    ''' was never assigned.
    ''' </summary>
    Private _dataAdapter As SQLiteDataAdapter

    Public Sub New()
        InitializeComponent()
        AddHandler AppendButton.Click, AddressOf AppendBlankRows
        ' SaveButton also handles MouseDown, MouseEnter and MouseLeave below. MouseDown fires
        ' before this Click.
        AddHandler SaveButton.Click, AddressOf CheckDuplicatesAndReload
        AddHandler DataGrid.KeyDown, AddressOf PasteClipboardRows
    End Sub

    Public Sub ConfigureGrid()
        DataGrid.RowHeadersVisible = True
        DataGrid.ColumnHeadersDefaultCellStyle.Font = New Font("宋体", 10, FontStyle.Bold)
        DataGrid.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGrid.BorderStyle = BorderStyle.FixedSingle
        DataGrid.CellBorderStyle = DataGridViewCellBorderStyle.Single
        DataGrid.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.[Single]
        DataGrid.EnableHeadersVisualStyles = False
        DataGrid.AllowUserToResizeRows = False
    End Sub
    ''' <summary>
    ''' Closing this form shows the main menu again.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        _dataAdapter?.Dispose()
        ApplicationHost.MainForm.Show()
    End Sub
    Private Sub ShowHint(sender As Object, e As EventArgs) Handles SaveButton.MouseEnter
        Me.HintLabel.Visible = True
    End Sub
    Private Sub HideHint(sender As Object, e As EventArgs) Handles SaveButton.MouseLeave
        Me.HintLabel.Visible = False
    End Sub
    Private Sub FilterEmptyRows(sender As Object, e As MouseEventArgs) Handles SaveButton.MouseDown
        Me.SuspendLayout()
        Dim dtble As DataTable = DirectCast(DataGrid.DataSource, DataTable)
        Dim num_of_selected As Integer
        If dtble IsNot Nothing Then
            ' Counts live rows whose every field is Nothing or empty text; deleted rows are
            ' skipped first because reading ItemArray of a deleted row throws.
            num_of_selected = Aggregate row As DataRow In dtble.AsEnumerable() Where row.RowState <> DataRowState.Deleted Into Count(row.ItemArray.All(Function(field) field Is Nothing OrElse String.IsNullOrEmpty(field.ToString)))
        End If
        ' Filtering needs at least two blank rows, so for three rows with two blank the count is 2
        ' and RemoveEmptyRows runs, while a single blank row is kept.
        If num_of_selected >= 2 Then
            Dim resultsTable As DataTable = DataHelper.RemoveEmptyRows(dtble)
            ' Replacing the DataSource rebinds the grid, so the Click handler that follows sees
            ' the filtered table.
            DataGrid.DataSource = resultsTable
        End If
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' The ExportButton click runs ExportToExcel.
    ''' </summary>
    Private Sub ExportOnClick(sender As Object, e As EventArgs) Handles ExportButton.Click
        ExportToExcel()
    End Sub
    Private Sub HandleLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SuspendLayout()
        FormHelper.SetFormSize(Me)
        Me.WindowState = FormWindowState.Maximized
        LoadTable()
        ConfigureGrid()
        ' Runs after LoadTable so the bound columns already exist when sorting is disabled.
        For Each column As DataGridViewColumn In DataGrid.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Me.ResumeLayout()
    End Sub
    Public Sub CreateTable()
        ' ApplicationHost.MainForm.DatabaseSelector must have an item selected, or ToString throws.
        Dim selectedName As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString()
        Dim folderPath As String = "" & selectedName & ""
        Dim dbPath As String = folderPath & "" & selectedName & ""
        Dim connectionString As String = "" & dbPath & ""
        Using conn As New SQLiteConnection(connectionString)
            conn.Open()
            Using trans As SQLiteTransaction = conn.BeginTransaction()
                Try
                    Using cmd As New SQLiteCommand("", conn)
                        cmd.ExecuteNonQuery()
                    End Using
                    trans.Commit()
                Catch ex As Exception
                    If trans IsNot Nothing Then
                        trans.Rollback()
                    End If
                    Throw ex
                Finally
                    ' Closing here happens before the Using blocks dispose the transaction and
                    ' connection.
                    conn.Close()
                End Try
            End Using
        End Using
    End Sub
End Class
