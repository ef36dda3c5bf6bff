' Edits the 入库 table of the database picked on the main form in a grid. LoadTable or
' AppendBlankRows creates the adapter in _dataAdapter, and CheckDuplicatesAndReload saves through
' it. A save is refused while any 品名 appears more than once; otherwise it updates, calls
' CreateTable and refills the grid. AppendBlankRows adds 5000 empty rows for data entry, which
' FilterEmptyRows trims before the duplicate check.
Imports System.IO

Partial Public NotInheritable Class RecordsForm
    Inherits Form

    ''' <summary>
    ''' Spreads each line's tab-separated fields to the right as well as down, and skips each cell
    ''' that falls outside the grid on its own. Two lines of three fields pasted at (r, c) fill rows
    ''' r to r+1 and columns c to c+2.
    ''' </summary>
    Public Sub PasteClipboardRows(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim whatisincb = Clipboard.GetText()

                If Not String.IsNullOrEmpty(whatisincb) Then
                    Dim rowdiff() = whatisincb.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    Dim rowIndex As Integer = Me.DataGrid.CurrentCell.RowIndex
                    Dim colIndex As Integer = Me.DataGrid.CurrentCell.ColumnIndex
                    For i = 0 To rowdiff.Length - 1
                        Dim cells = rowdiff(i).Split(vbTab)
                        For j = 0 To cells.Length - 1
                            If (rowIndex + i) < DataGrid.RowCount And colIndex + j < DataGrid.ColumnCount Then
                                DataGrid.Rows(rowIndex + i).Cells(colIndex + j).Value = cells(j)
                            End If
                        Next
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
            Dim db As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim rooturl As String = "D:\2019YQ\" + db + "\"

            ' The name has no timestamp, so each export with the same txtno replaces the previous
            ' workbook.
            Dim fileInfo As New FileInfo(rooturl + "" + txtno.Text + ".xlsx")
            If Not Directory.Exists(rooturl) Then MsgBox("路径不存在" & rooturl) : Exit Sub

            If fileInfo.Exists Then
                fileInfo.Delete()
            End If

            Using excelPack As New OfficeOpenXml.ExcelPackage(fileInfo)
                '使用第一张表
                excelPack.Workbook.Worksheets.Add("进货")
                Dim EA = DataHelper.GridToArray(DataGrid, True)
                excelPack.Workbook.Worksheets(1).Cells(1, 1, UBound(EA, 1) + 1, UBound(EA, 2) + 1).Value = EA
                excelPack.Workbook.Worksheets(1).Cells.AutoFitColumns()
                excelPack.Save()
                MsgBox("表格导出成功，导出的excel是：" & fileInfo.FullName)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The database is D:\2019YQ\&lt;db&gt;\db\&lt;db&gt;.sqlite and depends on the database
    ''' selected on the main form.
    ''' </summary>
    Public Sub LoadTable()
        Try
            Dim db As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim bz As String = "D:\2019YQ\" + db + "/db"
            Dim bzdb As String = bz + "/" + db + ".sqlite"
            Dim sqlstring As String = "data source =" + bzdb + ";"
            _dataAdapter = New SQLite.SQLiteDataAdapter("Select *  from 入库", sqlstring)
            ' Creating the command builder attaches it to the adapter, so Update can generate
            ' insert, update and delete commands even though builder is never read.
            Dim builder = New SQLite.SQLiteCommandBuilder(_dataAdapter)
            Dim ds As New DataTable
            _dataAdapter.Fill(ds)
            DataGrid.DataSource = ds
            ds.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    Private Sub CheckDuplicatesAndReload(sender As Object, e As EventArgs)

        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            FilterEmptyRows(sender, Nothing)
            Dim dt1 = DirectCast(DataGrid.DataSource, DataTable)
            ' Groups non-deleted rows by 品名 read as String and keeps the keys that appear more
            ' than once. Rows with a null 品名 all share the Nothing key, which is why blank rows
            ' are trimmed first. Names A, B, A give the list {A}.
            Dim res = dt1.AsEnumerable().Where(Function(x) Not x.RowState = DataRowState.Deleted).GroupBy(Function(n) DirectCast(n, DataRow).Field(Of String)("品名")).Where(Function(k) k.Count() > 1).Select(Function(y) y.Key).ToList()

            If res.Count > 0 Then
                MsgBox("品名" + String.Join(",", res) + "重复！！")
                Exit Sub
            Else
                ' Any insert, update or delete goes through the commands from the builder attached
                ' in LoadTable or AppendBlankRows.
                _dataAdapter.Update(DataGrid.DataSource)
                CreateTable()
                ' Refilling into a new table marks every row Unchanged, so the next save only
                ' sends later edits.
                Dim dt3 As New DataTable()
                _dataAdapter.Fill(dt3)
                DataGrid.DataSource = dt3
                HintLabel.Visible = False
                MsgBox("入库成功")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the table from the database, dropping any unsaved grid edits, then appends 5000
    ''' empty rows. With 120 saved rows, the loop adds rows 120 to 5119, for 5120 rows in all.
    ''' </summary>
    Private Sub AppendBlankRows(sender As Object, e As EventArgs)

        Try

            Dim db As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim bz As String = "D:\2019YQ\" + db + "/db"
            Dim bzdb As String = bz + "/" + db + ".sqlite"
            Dim sqlstring As String = "data source =" + bzdb + ";"
            _dataAdapter = New SQLite.SQLiteDataAdapter("Select *  from 入库", sqlstring)
            Dim builder = New SQLite.SQLiteCommandBuilder(_dataAdapter)

            Dim ds As New DataTable
            _dataAdapter.Fill(ds)
            Dim rowCount = ds.Rows.Count()
            ' index only counts the iterations; each NewRow starts with the table's column
            ' defaults.
            For index = rowCount To rowCount + 5000 - 1
                Dim dr4 = ds.NewRow()
                ds.Rows.Add(dr4)
            Next
            DataGrid.DataSource = ds
            ds.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Class
