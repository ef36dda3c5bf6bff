' Handles the data browser form's events. On load it styles and maximizes the form, calls
' LoadGridFromDatabase, then hides some dgvTani columns, locks others and turns off sorting. Other
' handlers export, update from the grid, or run one parameterized command in a transaction on the
' selected database.
Imports System.Data.SQLite
Partial Public NotInheritable Class DataBrowserForm
    Inherits Form

    Public Sub SaveValueToDatabase()

        ' Throws if no database is selected, since SelectedItem is then Nothing.
        Dim db As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
        Dim basePath As String = StringTable.GetString(-2089878790) & db & StringTable.GetString(-2089878848)
        ' The selected database name goes into the path twice, once in the folder part and once in
        ' the file part.
        Dim databasePath As String = basePath & StringTable.GetString(-2089878930) & db & StringTable.GetString(-2089878975)
        Dim connectionString As String = StringTable.GetString(-2089878453) & databasePath & StringTable.GetString(-2089878440)
        Using connection As New SQLiteConnection(connectionString)

            connection.Open()
            ' Committing only after ExecuteNonQuery returns means a failed command leaves nothing
            ' applied.
            Using transaction As SQLiteTransaction = connection.BeginTransaction()
                Try

                    Dim command As New SQLiteCommand(StringTable.GetString(-2089891102),
                        connection)

                    command.Parameters.AddWithValue(StringTable.GetString(-2089885097), dtpYearMonth.Value.ToString(StringTable.GetString(-2089879178)))
                    command.ExecuteNonQuery()
                    transaction.Commit()
                Catch ex As Exception

                    If transaction IsNot Nothing Then
                        transaction.Rollback()

                    End If

                    ' Rethrowing after the rollback lets the caller see that the save failed.
                    Throw ex
                Finally
                    connection.Close()
                End Try
            End Using
        End Using
    End Sub

    Private Sub ShowPanelOnMouseDown(sender As Object, e As MouseEventArgs)

        CaptionLabel.Visible = True

    End Sub

    Private Sub OnExportClick(sender As Object, e As EventArgs)
        ExportToExcel()
    End Sub

    Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Paired with ResumeLayout at the end, so the styling and column changes lay out once.
        Me.SuspendLayout()
        FormHelper.ApplyStyle(Me)
        Me.WindowState = FormWindowState.Maximized

        LoadGridFromDatabase()
        ' Each named column must exist after LoadGridFromDatabase; a missing name gives Nothing,
        ' and setting a property on it throws.
        dgvTani.Columns(StringTable.GetString(-2089886759)).Visible = False

        dgvTani.Columns(StringTable.GetString(-2089888685)).Visible = False


        dgvTani.Columns(StringTable.GetString(-2089890912)).Visible = False
        dgvTani.Columns(StringTable.GetString(-2089881153)).ReadOnly = True
        dgvTani.Columns(StringTable.GetString(-2089885173)).ReadOnly = True
        dgvTani.Columns(StringTable.GetString(-2089880903)).ReadOnly = True
        dgvTani.Columns(StringTable.GetString(-2089880997)).ReadOnly = True
        dgvTani.Columns(StringTable.GetString(-2089881170)).ReadOnly = True


        dgvTani.RowHeadersVisible = False
        dgvTani.AllowUserToAddRows = False

        ' Runs after the load, so it covers every column the load created.
        For Each column As DataGridViewColumn In dgvTani.Columns

            column.SortMode = DataGridViewColumnSortMode.NotSortable

        Next

        Me.ResumeLayout()

    End Sub

    Private Sub OnUpdateClick(sender As Object, e As EventArgs)
        UpdateFromGrid()
        ' Shown only if UpdateFromGrid returns without throwing.
        MsgBox(StringTable.GetString(-2089891508))
    End Sub
End Class
