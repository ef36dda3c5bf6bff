' Runs DataHelper's schema command, SaveMonth and RecalculateBudget, then prices stocked receipts
' and copies the selected database file to a hidden .bak beside the application. It then reports
' the elapsed time. The first three steps always run before the negative-amount check, so they
' have already taken effect when that check stops the run.
#Const FAST_LOG = True
Imports System.IO

Partial Public NotInheritable Class MonthlyReportForm
    Inherits Form

    ''' <summary>
    ''' If ValidateNegativeAmounts returns True, the run stops before the stocked receipts are
    ''' priced and before the backup is made.
    ''' </summary>
    Private Sub RunSyncAndCopy(sender As Object, e As EventArgs)
        Dim 货品专属库文件名 As String
        Dim 副本地址 As String
        Dim 计时器 As Stopwatch
        Try
            计时器 = New Stopwatch
            计时器.Start()
            DataHelper.ExecuteSchemaCommand()
            SaveMonth()
            DataHelper.RecalculateBudget()
            Dim 货品专属库地址, 数据库地址, 用时 As String
            If ValidateNegativeAmounts() Then
                Exit Sub
            End If
            PriceStockedReceipts()
            货品专属库文件名 = MainForm.DatabaseSelector.SelectedItem.ToString
            货品专属库地址 = 原料库文件夹 + 货品专属库文件名 + "\"
            数据库地址 = 货品专属库地址 + "数据\" + 货品专属库文件名 + ".db"
            副本地址 = Application.StartupPath + "\" + 货品专属库文件名 + ".bak"
            ' File.Copy without overwrite throws if the target exists, so the previous backup is
            ' deleted first.
            If File.Exists(副本地址) Then
                File.Delete(副本地址)
            End If
            File.Copy(数据库地址, 副本地址)
            File.SetAttributes(副本地址, FileAttributes.Hidden)
            HintLabel.Visible = False
            ' Only the minutes, seconds and milliseconds parts are shown, so a run of 1 h 2 min
            ' 3.045 s reads 2分3秒045毫秒.
            Dim 耗时 As TimeSpan = 计时器.Elapsed
            用时 = String.Format("{0}分{1}秒{2}毫秒", 耗时.Minutes, 耗时.Seconds, 耗时.Milliseconds.ToString("000"))
            MsgBox("货品专属库 " & 货品专属库文件名 & " 处理完成，用时 " & 用时 & "。")
        Catch ex As Exception
            MsgBox("处理失败：" & ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
