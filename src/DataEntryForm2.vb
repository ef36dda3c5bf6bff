' Writes the contents of 数据表格 to a new .xlsx file in the selected database's 导出 folder, named from
' txt_文件名 plus the current time. DataHelper.GridToArray turns the grid into a 2D array, which is
' written from A1 in one range assignment. Column 8 is then formatted as dates, and the columns
' are auto-fitted before the file is saved.
#Const FAST_LOG = True
Imports OfficeOpenXml
Imports System.IO

Partial Public NotInheritable Class DataEntryForm2
    Inherits Form

    Public Sub ExportToExcelReport()
        Try
            Dim 货品专属库文件夹 = 原料库文件夹 + MainForm.DatabaseSelector.SelectedItem.ToString + "\导出"
            Dim excleStrPath As String = 货品专属库文件夹 + "\"
            Dim POFileInfo As New FileInfo(excleStrPath & txt_文件名.Text & Now.ToString("HH点mm分ss秒") & ".xlsx")
            If Not Directory.Exists(货品专属库文件夹) Then
                MsgBox("找不到文件夹：" & 货品专属库文件夹)
                Exit Try
            End If
            ' A file saved in the same second under the same name is replaced, not appended to.
            If POFileInfo.Exists Then
                POFileInfo.Delete()
            End If
            Using package_切单 = New ExcelPackage(POFileInfo)
                package_切单.Workbook.Worksheets.Add("bom")


                Dim POsheet1ArrStatic1(,) As Object = DataHelper.GridToArray(数据表格, True)

                With package_切单.Workbook.Worksheets(1)
                    ' UBound is zero-based, so an array with bounds 4 and 9 fills rows 1 to 5 and
                    ' columns 1 to 10.
                    .Cells(1, 1, UBound(POsheet1ArrStatic1, 1) + 1, UBound(POsheet1ArrStatic1, 2) + 1).Value = POsheet1ArrStatic1
                End With
                package_切单.Workbook.Worksheets(1).Cells(1, 8, UBound(POsheet1ArrStatic1, 1) + 1, 8).Style.Numberformat.Format = "yyyy-MM-dd"
                package_切单.Workbook.Worksheets(1).Cells.AutoFitColumns()
                package_切单.Save()
                MsgBox("成功生成文件 " & POFileInfo.FullName)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
