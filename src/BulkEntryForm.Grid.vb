' Manages a bulk-entry grid bound to the itemlist入库检验 table of the SQLite file picked in
' MainForm.DatabaseSelector: it loads the table, pads it with blank rows, pastes one column from
' the clipboard, exports to .xlsx and saves edits. LoadTable and AppendBlankRows both rebuild the
' shared mydataadapter field with a command builder. SaveChanges relies on that adapter to write
' and refetch, so one of them must run first. SaveChanges trims blank rows through
' FilterCompleteRows before it fills defaults, validates and updates.
Imports OfficeOpenXml

Partial Public NotInheritable Class BulkEntryForm
    Inherits Form

#Region "粘贴"

    ''' <summary>
    ''' Only the first tab-separated field of each clipboard line is written, going down from the
    ''' current cell in its column. For example, lines "a&lt;tab&gt;b" and "c" pasted at row 3,
    ''' column 2 put "a" in row 3 and "c" in row 4, and "b" is dropped.
    ''' </summary>
    Public Sub HandlePasteKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.Control = True AndAlso e.KeyCode = Keys.V Then
                Dim mybuff As String = Clipboard.GetText
                If Not String.IsNullOrEmpty(mybuff) Then

                    ' Empty lines are removed, so text after a blank line moves up a row instead
                    ' of leaving a gap.
                    Dim array() As String = mybuff.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries) ' Split Into Rows 

                    Dim selectR As Integer = Me._dataGrid.CurrentCell.RowIndex '应该填写到的行
                    Dim selectC As Integer = Me._dataGrid.CurrentCell.ColumnIndex '应该填写到的列
                    '填写每一行
                    For i As Integer = 0 To array.Length - 1
                        Dim tempStr() As String = array(i).Split(vbTab) '把每行的每列分开，索引0是第一列，依此类推
                        ' Lines that fall past the last grid row are skipped, not added, so long
                        ' pastes depend on the padding rows from AppendBlankRows.
                        If selectR + i < Me._dataGrid.RowCount And selectC < Me._dataGrid.ColumnCount Then
                            Me._dataGrid.Rows(selectR + i).Cells(selectC).Value = tempStr(0)
                        End If

                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

#End Region


#Region "导出数据至Excel"
    Public Sub ExportToExcel()
        Try
            Dim sn_str = MainForm.DatabaseSelector.SelectedItem.ToString

            Dim db_str = My.Application.Info.DirectoryPath & "\database\" & sn_str & "\原料入库存管理"

            ' The name ends in a second-resolution timestamp, and a file already holding this
            ' exact name is deleted below and replaced.
            Dim excelo_path = db_str & "\主表入库" & ExportNameTextBox.Text & Now.ToString("yyyyMMddHHmmss") & ".xlsx"
            Dim fi As New System.IO.FileInfo(excelo_path)

            If Not System.IO.Directory.Exists(db_str) Then
                MsgBox("文件不存在" & db_str)
                Exit Sub
            End If
            If fi.Exists Then
                fi.Delete()
            End If

            Using excel As ExcelPackage = New ExcelPackage(fi)

                excel.Workbook.Worksheets.Add("数据")
                Dim cellData As Object(,) = DataHelper.GridToArray(_dataGrid, True)

                ' The range spans UBound + 1 rows and columns from cell (1,1), matching a
                ' zero-based array; UBound values 9 and 16 fill rows 1 to 10 and columns 1 to 17.
                excel.Workbook.Worksheets(1).Cells(1, 1, UBound(cellData, 1) + 1, UBound(cellData, 2) + 1).Value = cellData
                ' Only sheet column 12 receives the year-month-day format.
                excel.Workbook.Worksheets(1).Cells(1, 12, UBound(cellData, 1) + 1, 12).Style.Numberformat.Format = "yyyy-MM-dd"

                excel.Workbook.Worksheets(1).Cells.AutoFitColumns()

                excel.Save()
                MsgBox("已保存到" & fi.FullName)
            End Using

        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
#End Region

#Region "删除尾行"
    ''' <summary>
    ''' The command builder is tied to the adapter kept in mydataadapter, which lets a later Update
    ''' derive insert, update and delete commands from this select.
    ''' </summary>
    Public Sub LoadTable()
        Try
            Dim sn_str = MainForm.DatabaseSelector.SelectedItem.ToString

            Dim db_str = My.Application.Info.DirectoryPath & "\database\" & sn_str & "\原料入库存管理"

            Dim db_file_path = db_str & "\" & sn_str & ".db3"
            Dim constr As String = "Data Source=" & db_file_path

            mydataadapter = New SQLite.SQLiteDataAdapter("select * from itemlist入库检验", constr)
            Dim builder = New SQLite.SQLiteCommandBuilder(mydataadapter)
            Dim mytable As New DataTable
            mydataadapter.Fill(mytable)
            _dataGrid.DataSource = mytable
            mytable.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
#End Region

#Region "末尾行数自动增加"
    ''' <summary>
    ''' A non-deleted row counts as blank when every field is Nothing or prints as empty, which
    ''' includes DBNull. Two or more blank rows rebind the grid to the result of
    ''' DataHelper.RemoveEmptyRows. For example, after 5000 rows are appended and three are filled,
    ''' the count is 4997 and the table is replaced, while a single blank row is kept.
    ''' </summary>
    Private Sub FilterCompleteRows(sender As Object, e As MouseEventArgs)
        Try
            Me.SuspendLayout()

            Dim dt As DataTable = _dataGrid.DataSource

            Dim lineCount2 As Integer '空白行数
            If dt IsNot Nothing Then
                lineCount2 = (From line In dt
                     Where line.RowState <> DataRowState.Deleted
                     Where line.ItemArray.All(Function(x) x Is Nothing OrElse String.IsNullOrEmpty(x.ToString()))).Count
            End If

            If lineCount2 >= 2 Then
                Dim adt = DataHelper.RemoveEmptyRows(dt)
                _dataGrid.DataSource = adt

            End If
            Me.ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub


#End Region

#Region "提交数据到数据库"

    ''' <summary>
    ''' Any failed check shows a message and returns before anything reaches the database, and the
    ''' Finally still resumes layout. Columns are addressed by index (4, 6, 3 and 16), so they must
    ''' match the table's column order.
    ''' </summary>
    Private Sub SaveChanges(sender As Object, e As EventArgs)

        Try
            ' Trimming first removes the padding rows before default dates and operator names are
            ' filled into blank cells and before Update inserts rows.
            FilterCompleteRows(sender, Nothing)

            Me.SuspendLayout()


            For Each r As DataGridViewRow In Me._dataGrid.Rows
                ' A cell counts as empty only when it holds DBNull, which is what blank fields of
                ' a bound DataTable show.
                If r.Cells(4).Value IsNot DBNull.Value Then
                    If r.Cells(6).Value Is DBNull.Value Then
                        MsgBox("请选择商品名")
                        Exit Sub
                    End If
                End If
            Next

            DataHelper.FillBlankDates(_dataGrid, _dataGrid.Columns(3).Name, _datePicker.Value)
            DataHelper.FillBlankTexts(_dataGrid, _dataGrid.Columns(16).Name, MainForm.OperatorBox.Text)

            Dim latestDate As Date = CDate(DataHelper.GetLatestDate())
            If DataHelper.HasDateBefore(_dataGrid, latestDate) Then
                MsgBox("主表入库编号重复")
                Exit Sub
            End If

            For Each row As DataGridViewRow In Me._dataGrid.Rows
                If row.Cells(6).Value IsNot DBNull.Value Then
                    If row.Cells("数量").Value Is DBNull.Value Or row.Cells("单价").Value Is DBNull.Value Then
                        MsgBox("请填写完整信息")
                        Exit Sub
                    End If
                End If
            Next

            Dim mydt As DataTable = _dataGrid.DataSource


            ' Column 3 is rewritten in the DataTable as year-month-day text, so any time of day is
            ' dropped before saving. Deleted rows are skipped because reading their fields throws.
            For Each r As DataRow In mydt.Rows
                If r.RowState <> DataRowState.Deleted Then
                    If Not r.IsNull(3) Then
                        r(3) = CDate(r(3)).ToString("yyyy-MM-dd")
                    End If
                End If
            Next

            ' After Update writes the added, changed and deleted rows, the table is refetched into
            ' a new DataTable, so the grid shows only what is stored.
            mydataadapter.Update(mydt)

            Dim newdt = New DataTable
            mydataadapter.Fill(newdt)

            _dataGrid.DataSource = newdt

            _busyLabel.Visible = False
            MsgBox("数据已经提交成功")

        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        Finally
            Me.ResumeLayout()
        End Try

    End Sub


#End Region


    ''' <summary>
    ''' Reloads the table, rebuilds mydataadapter and appends 5000 empty rows for typing or pasting,
    ''' so 120 stored rows become 5120 grid rows. These rows are in the Added state, which is why
    ''' SaveChanges trims them before Update.
    ''' </summary>
    Private Sub AppendBlankRows(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim sn_str = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim db_str = My.Application.Info.DirectoryPath & "\database\" & sn_str & "\原料入库存管理" '数据库总文件夹

            Dim db_file_path = db_str & "\" & sn_str & ".db3" '数据表文件
            Dim constr As String = "Data Source=" & db_file_path '数据库连接地址
            mydataadapter = New SQLite.SQLiteDataAdapter("select * from itemlist入库检验", constr)
            Dim builder = New SQLite.SQLiteCommandBuilder(mydataadapter)

            Dim dt As New DataTable
            mydataadapter.Fill(dt)

            Dim lineCountBeforeAdd = dt.Rows.Count

            For i As Integer = lineCountBeforeAdd To (lineCountBeforeAdd + 5000 - 1)

                Dim dr As DataRow = dt.NewRow()
                dt.Rows.Add(dr)
            Next
            _dataGrid.DataSource = dt

            dt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub


End Class
