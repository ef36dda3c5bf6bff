' Edits the 进货 table of the database picked on the main form through a grid bound to a DataTable
' that a SQLite adapter fills. LoadTable has to run first because it creates the adapter kept in
' sa, which SaveRows later writes through and refills from. Ctrl+V pastes clipboard lines down the
' current column, FilterEmptyRows trims blank rows before a save, and ExportToExcel writes the
' grid to a workbook stamped with the time. Each handler catches any exception, shows its message
' and logs it.
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class GridEditorForm
    Inherits Form

    ''' <summary>
    ''' Writes only the first tab-separated field of each clipboard line, going down the current
    ''' column from the current cell, and ignores lines that run past the last grid row. For
    ''' example, three lines pasted at row 4, column 2 fill column 2 of rows 4, 5 and 6.
    ''' </summary>
    Public Sub PasteClipboardRows(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim whatisincb = Clipboard.GetText()

                If Not String.IsNullOrEmpty(whatisincb) Then
                    ' RemoveEmptyEntries keeps blank lines, including the one after a trailing
                    ' newline, from using up grid rows.
                    Dim rowdiff() = whatisincb.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    Dim rowIndex As Integer = MainDataGrid.CurrentCell.RowIndex
                    Dim colIndex As Integer = MainDataGrid.CurrentCell.ColumnIndex
                    For i As Integer = 0 To rowdiff.Length - 1
                        Dim cells = rowdiff(i).Split(vbTab)
                        If (rowIndex + i) < MainDataGrid.RowCount And colIndex < MainDataGrid.ColumnCount Then
                            MainDataGrid.Rows(rowIndex + i).Cells(colIndex).Value = cells(0)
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
    ''' The file name is txtno followed by the time to the minute, so exports made in the same
    ''' minute share one name and the later one replaces the earlier.
    ''' </summary>
    Public Sub ExportToExcel()
        Try
            Dim sqlbuilder As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            Dim rooturl As String = "D:\2019YQ\" + sqlbuilder + "\"

            Dim fileInfo As New FileInfo(rooturl + "" + txtno.Text + Now.ToString("yyyyMMddHHmm") + ".xlsx")
            ' A missing folder ends the export with a message instead of being created.
            If Not Directory.Exists(rooturl) Then MsgBox("路径不存在" & rooturl) : Exit Sub

            If fileInfo.Exists Then
                fileInfo.Delete()
            End If

            Using excelPack As New OfficeOpenXml.ExcelPackage(fileInfo)
                '使用第一张表
                excelPack.Workbook.Worksheets.Add("进货")
                Dim EA = DataHelper.GridToArray(MainDataGrid, True)
                ' Treating the array as zero-based, UBound plus one gives the 1-based last row and
                ' column. Bounds of (10, 7) fill rows 1 to 11 and columns 1 to 8.
                excelPack.Workbook.Worksheets(1).Cells(1, 1, UBound(EA, 1) + 1, UBound(EA, 2) + 1).Value = EA
                ' 设置格式
                excelPack.Workbook.Worksheets(1).Cells(1, 8, UBound(EA, 1) + 1, 8).Style.Numberformat.Format = "yyyy-MM-dd"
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
    ''' Counts non-deleted rows whose every field is Nothing or prints as empty, which includes
    ''' DBNull. The data source is swapped for DataHelper.RemoveEmptyRows only when the count is at
    ''' least two, so a single blank row stays.
    ''' </summary>
    Private Sub FilterEmptyRows(sender As Object, e As MouseEventArgs)
        Try
            SuspendLayout()
            Dim dt1 = DirectCast(MainDataGrid.DataSource, DataTable)
            Dim res As Integer = 0
            If dt1 IsNot Nothing Then
                ' Deleted rows are filtered out first because reading ItemArray on a deleted
                ' DataRow throws.
                res = dt1.AsEnumerable().Where(Function(x) Not x.RowState = DataRowState.Deleted).Count(Function(x) x.ItemArray.All(Function(n) n Is Nothing OrElse String.IsNullOrEmpty(n.ToString())))
            End If
            If res >= 2 Then
                Dim dst2 = DataHelper.RemoveEmptyRows(dt1)
                MainDataGrid.DataSource = dst2
            End If

            ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the checks in order: trim blank rows, require Total wherever Name is set, fill blank
    ''' Date and PayStatus from dtpDate and the main form's cbPayStatus, then reject the save if
    ''' HasDateBefore flags the latest date. An early Exit Sub still runs Finally, so the layout is
    ''' resumed.
    ''' </summary>
    Private Sub SaveRows(sender As Object, e As EventArgs)
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            FilterEmptyRows(sender, Nothing)
            SuspendLayout()

            For Each dr As DataGridViewRow In MainDataGrid.Rows
                If Not dr.Cells("Name").Value Is DBNull.Value Then
                    If dr.Cells("Total").Value Is DBNull.Value Then
                        MsgBox("总计为必填项")
                        Exit Sub
                    End If

                End If
            Next

            DataHelper.FillBlankDates(MainDataGrid, "Date", dtpDate.Value)
            DataHelper.FillBlankTexts(MainDataGrid, "PayStatus", ApplicationHost.MainForm.cbPayStatus.Text)

            ' If GetLatestDate returns something CDate cannot convert, the exception lands in the
            ' Catch and the save stops.
            Dim txtDates As Date = CDate(DataHelper.GetLatestDate())

            Dim dr3 = DataHelper.HasDateBefore(MainDataGrid, txtDates)
            If dr3 = True Then
                MsgBox("客户名称或种类为空！")
                Exit Sub
            End If

            Dim dt4 = DirectCast(MainDataGrid.DataSource, DataTable)
            For Each dr As DataRow In dt4.Rows
                If (Not dr.RowState = DataRowState.Deleted) Then
                    If Not dr.IsNull("Date") Then
                        ' Rewrites each date as yyyy-MM-dd text, which drops any time of day
                        ' before Update sends the value.
                        dr("Date") = CDate(dr("Date")).ToString("yyyy-MM-dd")
                    End If
                End If
            Next
            ' Update relies on the commands that the builder attached to sa in LoadTable.
            ' Refilling into a new DataTable then marks every row Unchanged, so a second save does
            ' not resend these edits.
            sa.Update(dt4)
            Dim dt3 As New DataTable()
            sa.Fill(dt3)
            MainDataGrid.DataSource = dt3
            daybook.Visible = False
            MsgBox("入库成功")
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        Finally
            ResumeLayout()
        End Try
    End Sub

    ''' <summary>
    ''' Loads 进货 from the class's database, the same file RecordsForm uses, and keeps the adapter in
    ''' sa, which SaveRows updates and refills.
    ''' </summary>
    Public Sub LoadTable()
        Try
            Dim queryClass As String = ApplicationHost.MainForm.DatabaseSelector.SelectedItem.ToString
            ' Windows accepts the mix of backslashes and forward slashes. A selection X resolves
            ' to the X.sqlite file in the X/db folder under the root.
            Dim bz As String = "D:\2019YQ\" + queryClass + "/db"
            Dim bzdb As String = bz + "/" + queryClass + ".sqlite"
            sa = New SQLite.SQLiteDataAdapter("Select * from 进货", "data source =" + bzdb + ";")
            ' Nothing reads builder, but constructing it is what lets sa.Update in SaveRows work.
            Dim builder = New SQLite.SQLiteCommandBuilder(sa)
            Dim ds As New DataTable
            sa.Fill(ds)
            MainDataGrid.DataSource = ds
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
