#Const FAST_LOG = True
Imports OfficeOpenXml
Imports System.IO

Partial Public NotInheritable Class ExportForm
    Inherits Form

    Public Sub ExportToExcel()
        Try
            ' Exports go to the 导出 subfolder of the selected library, which must already exist; it
            ' is never created here.
            Dim 货品专属库文件夹 = 原料库文件夹 + MainForm.COMBO_货品专属库.SelectedItem.ToString + "\导出"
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
            Dim package_切单 = New ExcelPackage(POFileInfo)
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
            package_切单.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
