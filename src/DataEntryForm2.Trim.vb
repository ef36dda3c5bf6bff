#Const FAST_LOG = True

Partial Public NotInheritable Class DataEntryForm2
    Inherits Form

    ''' <summary>
    ''' Counts the non-deleted rows whose every field is Nothing or empty text, and replaces the
    ''' grid's table only when there are at least two such rows.
    ''' </summary>
    Private Sub 清除多余空行(sender As Object, e As MouseEventArgs)
        Dim 原始表格 As DataTable
        Dim 空行数 As Integer
        Try
            Me.SuspendLayout()
            原始表格 = CType(数据表格.DataSource, DataTable)
            ' A DataSource that is not a DataTable makes the cast above throw, which the handler
            ' below reports.
            If 原始表格 IsNot Nothing Then
                空行数 = 原始表格.AsEnumerable().Where(Function(行) 行.RowState <> DataRowState.Deleted).Count(Function(行) 行.ItemArray.All(Function(值) 值 Is Nothing OrElse String.IsNullOrEmpty(值.ToString())))
            End If
            ' With only one empty row, the table is left as it is.
            If 空行数 >= 2 Then
                ' The table returned by the helper becomes the grid's data source.
                Dim 新表格 As DataTable = DataHelper.RemoveEmptyRows(原始表格)
                数据表格.DataSource = 新表格
            End If
            Me.ResumeLayout()
        Catch ex As Exception
            ' The user sees the message first, then the exception is logged.
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub
End Class
