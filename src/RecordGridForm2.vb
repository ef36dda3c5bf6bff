' Lets a user view, pad, paste into, validate and save the rows of the 原料消费 table in a
' per-database SQLite file, and export the grid to an Excel workbook. LoadTable or Button1_Click
' opens the file named from MainForm.DatabaseSelector and binds the table to DataGridView1 through
' the shared da1shop adapter, and Button1_Click also appends blank rows for entry. SaveChanges
' trims blank rows, checks and fills fields, writes through da1shop and rebinds a fresh read. One
' of the two loaders must run before SaveChanges, since it uses whichever adapter they left.
Imports System.Data.SQLite

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class RecordGridForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pastes clipboard text down a single column, starting at the current cell: each line fills
    ''' the next row, and only the text before a line's first tab is used. For example, with the
    ''' clipboard holding "a", tab, "b", a newline, then "c", and the current cell at row 3, column
    ''' 2, row 3 gets "a" and row 4 gets "c". Blank lines are dropped by the split, so they leave no
    ''' gaps, and lines past the last grid row are ignored.
    ''' </summary>
    Public Sub PasteClipboardCells(sender As Object, e As KeyEventArgs)
        Try
            If e.Control AndAlso e.KeyCode = Keys.V Then
                Dim str = Clipboard.GetText
                If Not String.IsNullOrEmpty(str) Then
                    Dim rows As String() = str.Split(New String() {Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
                    ' With no current cell, CurrentCell is Nothing, and the resulting exception is
                    ' shown and logged by the Catch.
                    Dim currentRow As Integer = DataGridView1.CurrentCell.RowIndex
                    Dim currentCol As Integer = DataGridView1.CurrentCell.ColumnIndex
                    For i As Integer = 0 To rows.Length - 1
                        Dim cols As String() = rows(i).Split(vbTab)
                        If (currentRow + i) < DataGridView1.RowCount And currentCol < DataGridView1.ColumnCount Then
                            DataGridView1.Rows(currentRow + i).Cells(currentCol).Value = cols(0)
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
    ''' Writes the whole grid to a new timestamped .xlsx file in the 原料消费流水 folder of the selected
    ''' database, with TextBox1's text in the name. If that folder does not exist, the export stops
    ''' with a message.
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

            ' The name carries the time to the second, so a file only already exists when two
            ' exports land in the same second; deleting it lets the package start from an empty
            ' workbook.
            If fi.Exists Then fi.Delete()
            Using pck As New OfficeOpenXml.ExcelPackage(fi)
                pck.Workbook.Worksheets.Add("sheet1")


                '添加数据

                Dim DatatoArray(,) As Object = DataHelper.GridToArray(DataGridView1, True)

                ' The target range is sized from the array bounds. For a zero-based array with
                ' UBound values 9 and 11, it fills rows 1 to 10 and columns 1 to 12.
                pck.Workbook.Worksheets(1).Cells(1, 1, UBound(DatatoArray) + 1, UBound(DatatoArray, 2) + 1).Value = DatatoArray

                ' Only sheet column 10 gets the date-and-time format, over the same row span as
                ' the data.
                pck.Workbook.Worksheets(1).Cells(1, 10, UBound(DatatoArray) + 1, 10).Style.Numberformat.Format = "yyyy-MM-dd HH:mm"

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
    ''' Shared by LoadTable and Button1_Click, which each replace it, and by SaveChanges, which
    ''' updates and refills through whichever was set last. It is Nothing until one of them runs.
    ''' </summary>
    Dim da1shop As SQLiteDataAdapter
    Public Sub LoadTable()
        Try
            Dim kindname As String = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim Path As String = "D:\原料库进销存\产品管理\" + kindname + "\商品入库\"
            Dim Name As String = Path + "" + kindname + "入库"
            Dim conStr As String = "data source=" + Name + ".db"
            ' The adapter stays in a field so SaveChanges updates through this same SELECT.
            da1shop = New SQLiteDataAdapter("SELECT * FROM 原料消费", conStr)
            ' The builder is never used by name, but creating it against da1shop lets the adapter
            ' derive the INSERT, UPDATE and DELETE commands that Update in SaveChanges relies on.
            Dim builder = New SQLiteCommandBuilder(da1shop)
            Dim dt As New DataTable
            da1shop.Fill(dt)
            DataGridView1.DataSource = dt
            dt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try


    End Sub


    ''' <summary>
    ''' Counts rows that are not deleted and whose every field is Nothing or prints as empty (DBNull
    ''' prints as empty). With two or more such rows, the grid is rebound to the table that
    ''' DataHelper.RemoveEmptyRows returns, while a single blank row is left in place. num stays 0
    ''' when nothing is bound.
    ''' </summary>
    Private Sub FilterEmptyRows(sender As Object, e As MouseEventArgs)
        Try
            Me.SuspendLayout()
            Dim dt As DataTable = CType(DataGridView1.DataSource, DataTable)
            Dim num As Int32
            If dt IsNot Nothing Then
                num = dt.AsEnumerable.Where(Function(dr) dr.RowState <> DataRowState.Deleted).Count(Function(dr) dr.ItemArray.All(Function(val) val Is Nothing OrElse String.IsNullOrEmpty(val.ToString)))
            End If
            If num >= 2 Then
                Dim newdt As DataTable = DataHelper.RemoveEmptyRows(dt)
                DataGridView1.DataSource = newdt
            End If
            Me.ResumeLayout()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try


    End Sub


    ''' <summary>
    ''' Validates and saves in a fixed order: trim blank rows, require 入库商品编号 wherever 物料消费单号 is
    ''' set, fill blank 消费日期 and 仓库编号, reject early dates, require quantity and date wherever a
    ''' product code is set, normalise dates, then Update and reload. Each Exit Sub leaves the
    ''' database untouched, and the Finally still resumes layout.
    ''' </summary>
    Private Sub SaveChanges(sender As Object, e As EventArgs)
        Try
            ' A press from the keyboard raises Click alone, without the MouseDown that trims.
            FilterEmptyRows(sender, Nothing)
            Me.SuspendLayout()
            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.Cells("物料消费单号").Value IsNot DBNull.Value Then
                    If row.Cells("入库商品编号").Value Is DBNull.Value Then
                        MsgBox("入库商品编号为空")
                        Exit Sub
                    End If

                End If
            Next

            '所选订单号对应的商品编号为空

            DataHelper.FillBlankDates(DataGridView1, "消费日期", DateTimePicker1.Value)
            ' Blank dates take DateTimePicker1's value and blank warehouse numbers take the
            ' selector's text before the date check runs, so the filled rows are checked too.
            DataHelper.FillBlankTexts(DataGridView1, "仓库编号", MainForm.DatabaseSelector.Text)
            Dim date1 As Date = CDate(DataHelper.GetLatestDate())
            ' Any grid date earlier than the value from DataHelper.GetLatestDate stops the save
            ' with a message.
            If DataHelper.HasDateBefore(DataGridView1, date1) Then
                MsgBox("消费日期重复，无法录入")
                Exit Sub
            End If

            For Each row As DataGridViewRow In DataGridView1.Rows
                If row.Cells("入库商品编号").Value IsNot DBNull.Value Then
                    If row.Cells("消费数量").Value Is DBNull.Value Or row.Cells("消费日期").Value Is DBNull.Value Then
                        MsgBox("消费日期/数量为空")
                        Exit Sub
                    End If

                End If

            Next
            Dim shop_table As DataTable = DataGridView1.DataSource

            ' Rewrites each date as text to the minute, so seconds are dropped before the write.
            ' Deleted rows are skipped because reading their current fields would throw.
            For Each drow As DataRow In shop_table.Rows

                If drow.RowState <> DataRowState.Deleted Then
                    If Not drow.IsNull("消费日期") Then
                        drow("消费日期") = CDate(drow("消费日期")).ToString("yyyy-MM-dd HH:mm")
                    End If

                End If
            Next

            ' Update sends added, changed and deleted rows through the builder's commands. The
            ' table is then read again into a new DataTable, so the grid shows what was stored
            ' rather than the edited copy.
            da1shop.Update(shop_table)
            Dim shop_table2 As New DataTable
            da1shop.Fill(shop_table2)
            DataGridView1.DataSource = shop_table2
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
    ''' Reloads 原料消费 as LoadTable does, with a fresh adapter in da1shop, then appends 5000 blank
    ''' rows after the loaded ones. With 120 loaded rows, the new ones take indices 120 to 5119, and
    ''' these are the blank rows FilterEmptyRows finds before a save.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Try
            Dim kindname As String = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim Path As String = "D:\原料库进销存\产品管理\" + kindname + "\商品入库\"
            Dim Name As String = Path + "" + kindname + "入库"
            Dim conStr As String = "data source=" + Name + ".db"
            da1shop = New SQLiteDataAdapter("SELECT * FROM 原料消费", conStr)
            Dim builder = New SQLiteCommandBuilder(da1shop)
            Dim dt As New DataTable
            da1shop.Fill(dt)
            Dim iStartRow As Integer = dt.Rows.Count
            For i As Integer = iStartRow To iStartRow + 5000 - 1
                dt.Rows.Add(dt.NewRow)
            Next
            DataGridView1.DataSource = dt
            dt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try



    End Sub
End Class
