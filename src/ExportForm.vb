#Const FAST_LOG = True
Imports OfficeOpenXml
Imports System.IO

Partial Public NotInheritable Class ExportForm
    Inherits Form

    Public Sub ExportToExcel()
        Try
            ' Exports go to the 导出 subfolder of the selected library, which must already exist; it
            ' is never created here.
            Dim 货品专属库文件夹 = 原料库文件夹 + MainForm.DatabaseSelector.SelectedItem.ToString + "\导出"
            Dim excleStrPath As String = 货品专属库文件夹 + "\"
            Dim POFileInfo As New FileInfo(excleStrPath & TXT_文件名.Text & Now.ToString("H点m分s秒") & ".xlsx")
            If Not Directory.Exists(货品专属库文件夹) Then
                MsgBox("找不到文件夹：" & 货品专属库文件夹)
                Exit Try
            End If
            ' EPPlus opens an existing file rather than starting empty, so an old workbook is
            ' removed first and the new "bom" sheet cannot clash.
            If POFileInfo.Exists Then
                POFileInfo.Delete()
            End If
            Using package_切单 = New ExcelPackage(POFileInfo)
                package_切单.Workbook.Worksheets.Add("bom")

                Dim POsheet1ArrStatic1(,) As Object = DataHelper.GridToArray(数据表格, True)

                With package_切单.Workbook.Worksheets(1)
                    ' The array is zero-based and Excel cells are one-based; upper bounds 10 and 14
                    ' fill rows 1 to 11, columns 1 to 15.
                    .Cells(1, 1, UBound(POsheet1ArrStatic1, 1) + 1, UBound(POsheet1ArrStatic1, 2) + 1).Value = POsheet1ArrStatic1
                End With

                package_切单.Workbook.Worksheets(1).Cells(1, 12, UBound(POsheet1ArrStatic1, 1) + 1, 12).Style.Numberformat.Format = "yyyy-MM-dd"
                package_切单.Workbook.Worksheets(1).Cells.AutoFitColumns()
                package_切单.Save()
                MsgBox("成功生成文件 " & POFileInfo.FullName)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Set when a cell of 数据表格 changes; 保存入库 then recomputes stock, summary and statistics
    ''' once and clears it.
    ''' </summary>
    Private 需要刷新 As Boolean

    ''' <summary>
    ''' A row is invalid when some of the three columns are filled and some are blank. The new-row
    ''' placeholder and fully blank rows are not invalid.
    ''' </summary>
    Private Function 存在无效行(表格 As DataGridView, 列1 As String, 列2 As String, 列3 As String) As Boolean
        For Each 表格行 As DataGridViewRow In 表格.Rows
            If Not 表格行.IsNewRow Then
                Dim 已填 As Integer = {列1, 列2, 列3}.Count(Function(列) Not IsDBNull(表格行.Cells(列).Value) AndAlso Not String.IsNullOrEmpty(CStr(表格行.Cells(列).Value)))
                If 已填 > 0 AndAlso 已填 < 3 Then Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Drops fully blank rows so they are not written as empty records.
    ''' </summary>
    Private Sub 整理数据()
        DataHelper.RemoveEmptyRows(CType(数据表格.DataSource, DataTable))
    End Sub

    ''' <summary>
    ''' Recomputes the amount and balance of every record in the selected database.
    ''' </summary>
    Private Sub 更新库存()
        DataHelper.RecalculateBudget()
    End Sub

    Private Sub 更新汇总()
        DataHelper.ExecuteSchemaCommand()
    End Sub

    ''' <summary>
    ''' Reloads the two lookup lists the entry screens fill rows from.
    ''' </summary>
    Private Sub 刷新统计()
        DataHelper.LoadDetails()
        DataHelper.LoadItems()
    End Sub

    ''' <summary>
    ''' Reloads the day's stock-in rows.
    ''' </summary>
    Private Sub 刷新界面()
        LoadSqliteData()
    End Sub
End Class
