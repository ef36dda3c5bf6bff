' Fills computed cells in the grid dgvTani and saves them to a SQLite file chosen by the main
' form's DatabaseSelector. Only rows whose 出库净数 cell is not DBNull are touched. FormatDateColumn
' stamps them, LoadLatestValues puts the newest matching Balance from 购入信息 into cell 4,
' SubtractColumns writes 净料, and SaveRowsToDatabase appends them to 出库信息. SubtractColumns needs
' cell 4 filled first, and saving reads 落料时间 and 净料. ClearRowValues blanks those cells, and
' ResetFilledColumn clears column 7 once every row has it set.
Imports System.Data.SQLite

Partial Class DataBrowserForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Disposes the report adapter, if one was created, and shows the main form again.
    ''' </summary>
    Private Sub HandleFormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        _reportAdapter?.Dispose()
        ApplicationHost.MainForm.Show()
    End Sub

    Sub FormatDateColumn()
        For Each row As DataGridViewRow In dgvTani.Rows
            If Not row.Cells("出库净数").Value Is DBNull.Value Then
                ' Every qualifying row gets the same picker value, stored as text in this format.
                row.Cells("落料时间").Value = dtpYearMonth.Value.ToString("yyyy-MM-dd HH:mm:ss")
            End If
        Next
    End Sub

    Sub LoadLatestValues()
        Dim selected As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString

        ' The path is relative, so it resolves against the process's current directory.
        Dim connectionString As String = $"Data Source=小料\{selected}\{selected}.db;Version=3;New=False;Compress=True;"

        Using connection As New SQLiteConnection(connectionString)
            connection.Open()
            Using cmd As New SQLiteCommand("select * from 购入信息", connection)

                Using reader As SQLiteDataReader = cmd.ExecuteReader
                    Dim records As New List(Of DataHelper.BudgetRecord)

                    ' Loads the whole table into memory. Null "in" or column 3 values leave Date
                    ' as Nothing and Balance at its default.
                    Do While reader.Read
                        Dim record As New DataHelper.BudgetRecord
                        record.Id = CLng(reader(0))
                        record.Name = CStr(reader("落料日期"))
                        If Not reader("in") Is DBNull.Value Then
                            record.Date = DirectCast(reader("in"), Date?)
                        End If
                        If Not reader(3) Is DBNull.Value Then
                            record.Balance = CDbl(reader(3))
                        End If
                        records.Add(record)
                    Loop

                    For Each row As DataGridViewRow In dgvTani.Rows

                        If Not row.Cells("出库净数").Value Is DBNull.Value Then
                            ' Picks the newest record for the row's cell 1 value. For example,
                            ' dates 3/1 and 3/5 pick 3/5, and a tie on date picks the higher Id.
                            ' Records with no Date sort last.
                            Dim latest = records.
                                Where(Function(c) c.Name = row.Cells(1).Value).
                                OrderByDescending(Function(c) c.Date).
                                ThenByDescending(Function(c) c.Id).
                                FirstOrDefault
                            ' With no matching record, the balance written is 0.
                            row.Cells(4).Value = (latest?.Balance).GetValueOrDefault()
                        End If


                    Next

                    records = Nothing

                End Using

            End Using

        End Using

    End Sub

    Sub SubtractColumns()
        For Each row As DataGridViewRow In dgvTani.Rows
            If Not row.Cells("出库净数").Value Is DBNull.Value Then
                ' Late-bound subtraction of the cell values, for example 120 - 20 gives 100 in 净料.
                row.Cells("净料").Value = row.Cells("出库净数").Value - row.Cells(4).Value
            End If
        Next
    End Sub

    Sub SaveRowsToDatabase()
        Dim selected As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString

        Dim connectionString As String = $"Data Source=小料\{selected}\{selected}.db;Version=3;New=False;Compress=True;"

        Using connection As New SQLiteConnection(connectionString)

            connection.Open()

            ' The table is filled so that new rows share its schema. The command builder supplies
            ' the INSERT used by Update.
            Dim adp As New SQLiteDataAdapter("select * from 出库信息", connection)

            Dim cmdbuilder As New SQLiteCommandBuilder(adp)

            Dim DT As New DataTable

            adp.Fill(DT)

            Dim dr As DataRow

            ' Reads the bound DataTable rather than the grid cells. The DataTable holds the same
            ' values when the grid is bound to it.
            With CType(dgvTani.DataSource, DataTable)
                For Each Rw As DataRow In .Rows
                    If Not Rw("出库净数") Is DBNull.Value Then
                        dr = DT.NewRow
                        dr("线号") = Rw("线号")
                        dr("Im") = Rw("Im")
                        dr("sm") = Rw("sm")
                        dr("ios") = Rw("ios")
                        dr("落料日期") = Rw("落料日期")
                        ' CDate fails if 落料时间 was never set, so FormatDateColumn must run first.
                        dr("in") = CDate(Rw("落料时间")).ToString("yyyy-MM-dd HH:mm:ss")
                        dr("Weight") = Rw("净料")
                        DT.Rows.Add(dr)
                    End If
                Next
            End With

            ' Only the rows added above are inserted, and the existing rows are left unchanged.
            adp.Update(DT)

        End Using

    End Sub

    Public Sub ClearRowValues()
        For Each Row As DataGridViewRow In dgvTani.Rows
            Row.Cells("出库净数").Value = DBNull.Value
            Row.Cells("落料时间").Value = DBNull.Value
            Row.Cells(4).Value = DBNull.Value
            Row.Cells("净料").Value = DBNull.Value
        Next
    End Sub

    Public Sub ResetFilledColumn()
        Dim filledCount As Integer = 0
        For Each row As DataGridViewRow In dgvTani.Rows
            ' Column 7 is reset only when every row has a value. An empty grid also satisfies
            ' this, since the count is 0 = 0.
            If Not row.Cells(7).Value Is DBNull.Value Then
                filledCount += 1
            End If
        Next
        If filledCount = dgvTani.Rows.Count Then
            With CType(dgvTani.DataSource, DataTable)
                For Each row As DataRow In .Rows
                    row(7) = DBNull.Value
                Next
            End With

            _reportAdapter.Update(CType(dgvTani.DataSource, DataTable))

        End If
    End Sub

End Class
