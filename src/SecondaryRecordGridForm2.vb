' Lets a user view, pad, paste into, validate and save the rows of the 产品消费 table in a
' per-database SQLite file, and export DataGridView2 to an Excel workbook. LoadTable or
' Button1_Click builds the database path from MainForm.DatabaseSelector and binds the table
' through the shared da1shop adapter. SaveChanges trims blank rows, checks and fills fields,
' writes through that adapter and rebinds a fresh read. SaveChanges depends on one of the loaders
' having run first.
Imports System.Data.SQLite

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class SecondaryRecordGridForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pastes clipboard lines down the current column, one line per row, keeping only each line's
    ''' text before its first tab. For example, lines "x" and "y" pasted at row 0, column 4 set rows
    ''' 0 and 1 of column 4. Blank lines vanish in the split, and lines beyond the grid's last row
    ''' are dropped.
    ''' </summary>
    Public Sub PasteClipboardCells(sender As Object, e As KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim str = Clipboard.GetText
                If Not String.IsNullOrEmpty(str) Then
                    Dim rows As String() = str.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    ' A grid with no current cell makes CurrentCell Nothing, and the exception
                    ' lands in the Catch, which shows and logs it.
                    Dim currentRow As Integer = DataGridView2.CurrentCell.RowIndex
                    Dim currentCol As Integer = DataGridView2.CurrentCell.ColumnIndex
                    For i As Integer = 0 To rows.Length - 1
                        Dim cols As String() = rows(i).Split(vbTab)
                        If (currentRow + i) < DataGridView2.RowCount And currentCol < DataGridView2.ColumnCount Then
                            DataGridView2.Rows(currentRow + i).Cells(currentCol).Value = cols(0)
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
    ''' Exports the grid to a timestamped .xlsx in the selected database's 原料消费流水 folder, with
    ''' TextBox1's text in the file name. If the folder is absent, the export ends with a message.
    ''' </summary>
    Public Sub ExportToExcel()
        Try
            Dim kindname As String = MainForm.DatabaseSelector.SelectedItem.ToString

            Dim floderpath As String = "D:\原料库进销存\产品管理\" + kindname + "\原料消费流水\"
            Dim fi As New System.IO.FileInfo(floderpath + "原料消费窗口录入_" + TextBox1.Text + Now.ToString("_yyyyMMddHHmmss") + ".xlsx")
            If Not System.IO.Directory.Exists(floderpath) Then
                MsgBox("不存在该文件夹：" + floderpath)
                Exit Sub
            End If

            ' Because of the seconds in the timestamp, an existing file only appears when two
            ' exports share a second; it is deleted so the package writes a fresh workbook.
            If fi.Exists Then fi.Delete()
            Using pck As New OfficeOpenXml.ExcelPackage(fi)
                pck.Workbook.Worksheets.Add("sheet1")


                '添加数据

                Dim DatatoArray(,) As Object = DataHelper.GridToArray(DataGridView2, True)

                ' The range spans UBound plus one in each dimension. A zero-based array with
                ' bounds 4 and 7 fills rows 1 to 5 and columns 1 to 8.
                pck.Workbook.Worksheets(1).Cells(1, 1, UBound(DatatoArray) + 1, UBound(DatatoArray, 2) + 1).Value = DatatoArray

                ' The date-and-time format is applied to sheet column 8 alone, over the rows just
                ' written.
                pck.Workbook.Worksheets(1).Cells(1, 8, UBound(DatatoArray) + 1, 8).Style.Numberformat.Format = "yyyy-MM-dd HH:mm"

                pck.Workbook.Worksheets(1).Cells.AutoFitColumns() '自动调整列宽

                pck.Save()
                MsgBox("导出完成" + vbCrLf + fi.FullName)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' LoadTable and Button1_Click each assign a new adapter here, and SaveChanges updates and
    ''' refills through the latest one. It stays Nothing until a loader runs.
    ''' </summary>
    Dim da1shop As SQLiteDataAdapter
    Public Sub LoadTable()
        Try
            Dim kindname As String = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim Path As String = "D:\原料库进销存\产品管理\" + kindname + "\商品入库\"
            Dim Name As String = Path + "" + kindname + "入库"
            Dim conStr As String = "data source=" + Name + ".db"
            da1shop = New SQLiteDataAdapter("SELECT * FROM 产品消费", conStr)
            ' Constructing the builder on da1shop is what gives the adapter the insert, update and
            ' delete commands it needs for Update in SaveChanges, even though the variable is not
            ' read again.
            Dim builder = New SQLiteCommandBuilder(da1shop)
            Dim dt As New DataTable
            da1shop.Fill(dt)
            DataGridView2.DataSource = dt
            dt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub


    ''' <summary>
    ''' Counts non-deleted rows whose fields are all Nothing or empty when printed, which includes
    ''' DBNull. Two or more such rows make the grid rebind to the table from
    ''' DataHelper.RemoveEmptyRows, while a lone blank row stays. With nothing bound, num remains 0.
    ''' </summary>
    Private Sub FilterEmptyRows(sender As Object, e As MouseEventArgs)
        Try
            Me.SuspendLayout()
            Dim dt As DataTable = CType(DataGridView2.DataSource, DataTable)
            Dim num As Int32
            If dt IsNot Nothing Then
                num = dt.AsEnumerable.Where(Function(dr) dr.RowState <> DataRowState.Deleted).Count(Function(dr) dr.ItemArray.All(Function(val) val Is Nothing OrElse String.IsNullOrEmpty(val.ToString)))
            End If
            If num >= 2 Then
                Dim newdt As DataTable = DataHelper.RemoveEmptyRows(dt)
                DataGridView2.DataSource = newdt
            End If
            Me.ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try


    End Sub

    ''' <summary>
    ''' Validates and saves in order: trim blank rows, require 产品编号 wherever 物料消费单号 is set, fill
    ''' blank 消费日期 and 仓库编号, reject early dates, normalise dates, then Update and reload. An Exit
    ''' Sub writes nothing to the database, and the Finally still resumes layout.
    ''' </summary>
    Private Sub SaveChanges(sender As Object, e As EventArgs)
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            FilterEmptyRows(sender, Nothing)
            Me.SuspendLayout()
            For Each row As DataGridViewRow In DataGridView2.Rows
                If row.Cells("物料消费单号").Value IsNot DBNull.Value Then
                    If row.Cells("产品编号").Value Is DBNull.Value Then
                        MsgBox("产品编号为空")
                        Exit Sub
                    End If

                End If
            Next
            '所选订单号对应的商品编号为空
            DataHelper.FillBlankDates(DataGridView2, "消费日期", DateTimePicker1.Value)
            ' Filling blanks from DateTimePicker1 and the selector's text happens before the date
            ' comparison, so defaulted rows are compared as well.
            DataHelper.FillBlankTexts(DataGridView2, "仓库编号", MainForm.DatabaseSelector.Text)
            Dim date1 As Date = CDate(DataHelper.GetLatestDate())
            ' The save stops if any grid date falls before the value that DataHelper.GetLatestDate
            ' returns.
            If DataHelper.HasDateBefore(DataGridView2, date1) Then
                MsgBox("消费日期重复，无法录入")
                Exit Sub
            End If

            Dim shop_table As DataTable = DataGridView2.DataSource


            ' Each stored date is turned into minute-precision text, so seconds are lost. Deleted
            ' rows are passed over because their current values cannot be read.
            For Each row As DataRow In shop_table.Rows
                If row.RowState <> DataRowState.Deleted Then
                    If Not row.IsNull("消费日期") Then
                        row("消费日期") = CDate(row("消费日期")).ToString("yyyy-MM-dd HH:mm")
                    End If

                End If
            Next

            ' After the write, a new DataTable is filled from the same SELECT and bound, so the
            ' grid reflects the database rather than the edited table.
            da1shop.Update(shop_table)
            Dim shop_table2 As New DataTable
            da1shop.Fill(shop_table2)
            DataGridView2.DataSource = shop_table2
            Button3.Visible = False
            MsgBox("录入成功")

        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        Finally
            Me.ResumeLayout()
        End Try


    End Sub

    ''' <summary>
    ''' Reloads 产品消费 the same way LoadTable does, replacing da1shop, then appends blank rows after
    ''' the existing ones. With 40 loaded rows, the added ones are indices 40 to 1039.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Try
            Dim kindname As String = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim Path As String = "D:\原料库进销存\产品管理\" + kindname + "\商品入库\"
            Dim Name As String = Path + "" + kindname + "入库"
            Dim conStr As String = "data source=" + Name + ".db"
            da1shop = New SQLiteDataAdapter("SELECT * FROM 产品消费", conStr)
            Dim builder = New SQLiteCommandBuilder(da1shop)
            Dim dt As New DataTable
            da1shop.Fill(dt)
            Dim iStartRow As Integer = dt.Rows.Count
            ' This pads 1000 rows, all in Added state, and they are inserted if still bound when
            ' SaveChanges runs Update.
            For i As Integer = iStartRow To iStartRow + 1000 - 1
                dt.Rows.Add(dt.NewRow)
            Next
            DataGridView2.DataSource = dt
            dt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try

    End Sub
End Class
