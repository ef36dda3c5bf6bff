' Manages the grid of a cell-entry form bound to the 主表入库 table in the SQLite file chosen by
' MainForm.DatabaseSelector: it loads, pads with 1000 blank rows, pastes a clipboard column,
' exports to .xlsx and saves edits. The field mydataadapter is replaced by LoadTable and
' AppendBlankRows each time they run, and SaveChanges later uses whichever adapter is current for
' Update and refetch. A save runs a fixed sequence of trimming, defaulting, validation, date
' normalising and update, and each method shows and logs its own exceptions.
Imports OfficeOpenXml

Partial Public NotInheritable Class CellEntryForm
    Inherits Form

#Region "粘贴"

    ''' <summary>
    ''' Writes the first tab-separated field of each clipboard line into successive rows of the
    ''' current column. For example, "x&lt;tab&gt;y" and "z" pasted at row 0, column 5 set rows 0
    ''' and 1 of column 5 to "x" and "z".
    ''' </summary>
    Public Sub HandlePasteKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.Control = True AndAlso e.KeyCode = Keys.V Then
                Dim mybuff As String = Clipboard.GetText
                If Not String.IsNullOrEmpty(mybuff) Then

                    Dim array() As String = mybuff.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries) ' Split Into Rows 

                    Dim selectR As Integer = Me.DataGridView1.CurrentCell.RowIndex '应该填写到的行
                    Dim selectC As Integer = Me.DataGridView1.CurrentCell.ColumnIndex '应该填写到的列
                    '填写每一行
                    For i As Integer = 0 To array.Length - 1
                        Dim tempStr() As String = array(i).Split(vbTab) '把每行的每列分开，索引0是第一列，依此类推
                        ' A line that would go below the last row is ignored, so the grid is never
                        ' extended by a paste.
                        If selectR + i < Me.DataGridView1.RowCount And selectC < Me.DataGridView1.ColumnCount Then
                            Me.DataGridView1.Rows(selectR + i).Cells(selectC).Value = tempStr(0)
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

            ' A second-resolution timestamp goes into the name, and the Delete below only replaces
            ' a file that already has this exact path.
            Dim excelo_path = db_str & "\主表入库" & ExportNameTextBox.Text & Now.ToString("yyyyMMddHHmmss") & ".xlsx"
            Dim fi As New System.IO.FileInfo(excelo_path)

            ' The folder is not created here, so a missing database folder ends the export with a
            ' message.
            If Not System.IO.Directory.Exists(db_str) Then
                MsgBox("文件不存在" & db_str)
                Exit Sub
            End If
            If fi.Exists Then
                fi.Delete()
            End If
            Using excel As ExcelPackage = New ExcelPackage(fi)
                excel.Workbook.Worksheets.Add("数据")
                Dim cellData As Object(,) = DataHelper.GridToArray(DataGridView1, True)

                ' From cell (1,1) the range covers UBound + 1 rows and columns of the array;
                ' UBound values 4 and 11 fill rows 1 to 5 and columns 1 to 12.
                excel.Workbook.Worksheets(1).Cells(1, 1, UBound(cellData, 1) + 1, UBound(cellData, 2) + 1).Value = cellData
                ' Sheet column 8 is the only one given a date format.
                excel.Workbook.Worksheets(1).Cells(1, 8, UBound(cellData, 1) + 1, 8).Style.Numberformat.Format = "yyyy-MM-dd"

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
    Public Sub LoadTable()
        Try
            Dim sn_str = MainForm.DatabaseSelector.SelectedItem.ToString

            Dim db_str = My.Application.Info.DirectoryPath & "\database\" & sn_str & "\原料入库存管理"

            Dim db_file_path = db_str & "\" & sn_str & ".db3"
            Dim constr As String = "Data Source=" & db_file_path

            ' SaveChanges updates through whichever adapter was built last, and this one targets
            ' 主表入库 with builder-generated commands.
            mydataadapter = New SQLite.SQLiteDataAdapter("select * from 主表入库", constr)
            Dim builder = New SQLite.SQLiteCommandBuilder(mydataadapter)
            Dim mytable As New DataTable
            mydataadapter.Fill(mytable)
            DataGridView1.DataSource = mytable
            mytable.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
#End Region

#Region "末尾行数自动增加"
    ''' <summary>
    ''' A row is blank when it is not deleted and every field is Nothing or prints as empty, DBNull
    ''' included. Reaching two blank rows replaces the data source with the table from
    ''' DataHelper.RemoveEmptyRows. For example, 1000 padding rows with 10 filled give a count of
    ''' 990 and the table is replaced, while one blank row stays.
    ''' </summary>
    Private Sub FilterCompleteRows(sender As Object, e As MouseEventArgs)
        Try
            Me.SuspendLayout()

            Dim dt As DataTable = DataGridView1.DataSource

            Dim lineCount As Integer '空白行数
            If dt IsNot Nothing Then
                lineCount = (From line In dt
                             Where line.RowState <> DataRowState.Deleted
                             Where line.ItemArray.All(Function(x) x Is Nothing OrElse String.IsNullOrEmpty(x.ToString()))).Count
            End If

            If lineCount >= 2 Then

                Dim adt = DataHelper.RemoveEmptyRows(dt)
                DataGridView1.DataSource = adt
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
    ''' Stops with a message and writes nothing if a row has column 2 but no goods name in column 4,
    ''' or if DataHelper.HasDateBefore finds a grid date earlier than the latest stored one. Blank
    ''' cells in column 1 get the picker's date and blank cells in column 10 get the operator name
    ''' before that date check.
    ''' </summary>
    Private Sub SaveChanges(sender As Object, e As EventArgs)
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            FilterCompleteRows(sender, Nothing)
            ' The Finally resumes layout even when a check exits early, so the suspend and resume
            ' stay paired.
            Me.SuspendLayout()

            For Each r As DataGridViewRow In Me.DataGridView1.Rows
                If r.Cells(2).Value IsNot DBNull.Value Then
                    If r.Cells(4).Value Is DBNull.Value Then
                        MsgBox("请选择商品名")
                        Exit Sub
                    End If
                End If
            Next

            DataHelper.FillBlankDates(DataGridView1, DataGridView1.Columns(1).Name, DateTimePicker1.Value)
            DataHelper.FillBlankTexts(DataGridView1, DataGridView1.Columns(10).Name, MainForm.OperatorBox.Text)

            Dim latestDate As Date = CDate(DataHelper.GetLatestDate())
            If DataHelper.HasDateBefore(DataGridView1, latestDate) Then
                MsgBox("主表入库编号重复")
                Exit Sub

            End If

            Dim mydt As DataTable = DataGridView1.DataSource
            For Each r As DataRow In mydt.Rows
                If r.RowState <> DataRowState.Deleted Then
                    ' Column 1 values become year-month-day text in place, so a time of day is
                    ' lost. Deleted rows are skipped because reading their fields would throw.
                    If Not r.IsNull(1) Then
                        r(1) = CDate(r(1)).ToString("yyyy-MM-dd")
                    End If
                End If
            Next

            ' Rows are written through the builder's commands and then refetched into a fresh
            ' table, so the grid afterwards shows stored rows only.
            mydataadapter.Update(mydt)

            Dim newdt = New DataTable
            mydataadapter.Fill(newdt)
            DataGridView1.DataSource = newdt

            提交按钮.Visible = False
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
    ''' Refetches 主表入库, replaces mydataadapter and appends 1000 empty rows, so 40 stored rows become
    ''' 1040. These Added rows are trimmed by FilterCompleteRows when saving, and otherwise Update
    ''' would insert them.
    ''' </summary>
    Private Sub AppendBlankRows(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim sn_str = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim db_str = My.Application.Info.DirectoryPath & "\database\" & sn_str & "\原料入库存管理" '数据库总文件夹
            Dim db_file_path = db_str & "\" & sn_str & ".db3" '数据表文件
            Dim constr As String = "Data Source=" & db_file_path '数据库连接地址
            mydataadapter = New SQLite.SQLiteDataAdapter("select * from 主表入库", constr)
            Dim builder = New SQLite.SQLiteCommandBuilder(mydataadapter)


            Dim dt As New DataTable
            mydataadapter.Fill(dt)

            Dim lineCountBeforeAdd = dt.Rows.Count

            For i As Integer = lineCountBeforeAdd To (lineCountBeforeAdd + 1000 - 1)

                Dim dr As DataRow = dt.NewRow()
                dt.Rows.Add(dr)
            Next
            DataGridView1.DataSource = dt

            dt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Class
