' Checks the stock-in rows in 数据表格, fills in blank dates and unit prices, and writes the bound
' DataTable back through dataAdapter_查询入库. Each check shows a message and returns before anything
' is saved. The checks cover negative quantity or amount, dates before the latest settlement date,
' partly filled rows, and named goods with no quantity or amount. After the update the table is
' refilled from the database. Stock, summary and statistics are recomputed only when 需要刷新 is set.
#Const FAST_LOG = True
Imports System.Data.SQLite

Partial Public NotInheritable Class ExportForm
    Inherits Form

    Private Sub 保存入库(sender As Object, e As EventArgs)
        Dim 行号 As Integer
        Dim 数据行 As DataRow
        Dim 原始表格 As DataTable
        Dim 表行号 As Integer
        Dim 行 As DataRow
        Dim 新表格 As DataTable
        Dim 表格行 As DataGridViewRow
        Dim 数量 As Double
        Try
            Dim 结算日期 As Date
            For Each 表格行 In 数据表格.Rows
                If 表格行.Cells("入库数量").Value < 0 Or 表格行.Cells("入库金额").Value < 0 Then
                    MsgBox("数量和金额不能为负数")
                    Exit Sub
                End If
            Next
            ' Blank dates are filled before the settlement check, so those rows are tested with
            ' the picker's date.
            DataHelper.FillBlankDates(数据表格, "入库日期", DTP_入库日期.Value)
            结算日期 = CDate(DataHelper.GetLatestDate())
            If DataHelper.HasDateBefore(数据表格, 结算日期) Then
                MsgBox("存在早于结算日期的记录，不能保存")
                Exit Sub
            End If
            ' Two triples are checked, goods, date and quantity, then supplier, date and amount; a
            ' row with goods and date but no quantity fails the first.
            If 存在无效行(数据表格, "货品名称", "入库日期", "入库数量") Then
                MsgBox("存在无效数据")
                Exit Sub
            End If
            If 存在无效行(数据表格, "供应商", "入库日期", "入库金额") Then
                MsgBox("存在无效数据")
                Exit Sub
            End If
            For 行号 = 0 To 数据表格.RowCount - 1
                If 数据表格.Rows(行号).Cells("货品名称").Value IsNot DBNull.Value Then
                    If 数据表格.Rows(行号).Cells("入库数量").Value Is DBNull.Value Or 数据表格.Rows(行号).Cells("入库金额").Value Is DBNull.Value Then
                        MsgBox("请填写数量和金额")
                        Exit Sub
                    End If
                End If
            Next
            原始表格 = CType(数据表格.DataSource, DataTable)
            Dim 金额 As Double
            For 表行号 = 0 To 原始表格.Rows.Count - 1
                数据行 = 原始表格.Rows(表行号)
                ' A unit price is only derived when quantity is nonzero and the price is empty, so
                ' a price already entered is kept. Amount 120 and quantity 8 give 15. Deleted rows
                ' are skipped because their values cannot be read.
                If 数据行.RowState <> DataRowState.Deleted AndAlso Not 数据行.IsNull("入库数量") AndAlso Convert.ToDouble(数据行("入库数量")) <> 0 Then
                    If 数据行.IsNull("单价") Then
                        金额 = Convert.ToDouble(数据行("入库金额"))
                        数量 = Convert.ToDouble(数据行("入库数量"))
                        If 数量 <> 0 Then
                            数据行("单价") = 金额 / 数量
                        Else
                            MsgBox("数量为0，无法计算单价")
                            Exit Sub
                        End If
                    End If
                End If
            Next
            整理数据()
            ' Dates are rewritten as yyyy-MM-dd text before the update, so every saved row uses
            ' the same format.
            For Each 行 In 原始表格.Rows
                If 行.RowState <> DataRowState.Deleted Then
                    If Not 行.IsNull("入库日期") Then
                        行("入库日期") = CDate(行("入库日期")).ToString("yyyy-MM-dd")
                    End If
                End If
            Next
            ' The refill into a new table shows what the database holds after the write.
            dataAdapter_查询入库.Update(原始表格)
            新表格 = New DataTable
            dataAdapter_查询入库.Fill(新表格)
            数据表格.DataSource = 新表格
            ' The flag is cleared only after all three recomputations, so an exception in any of
            ' them leaves it set for the next save.
            If 需要刷新 Then
                更新库存()
                更新汇总()
                刷新统计()
                需要刷新 = False
            End If
            刷新界面()
            MsgBox("保存成功")
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Class
