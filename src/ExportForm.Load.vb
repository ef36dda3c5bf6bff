' Fills the grid with stock-in rows from the latest date, read from the SQLite database named by
' the main form's selected item; any failure is shown in a message box and logged.
#Const FAST_LOG = True
Imports System.Data.SQLite

Partial Public NotInheritable Class ExportForm
    Inherits Form

    Public Sub LoadSqliteData()
        Try
            Dim 货品专属库文件名 = MainForm.DatabaseSelector.SelectedItem.ToString
            Dim 货品专属库地址 = 原料库文件夹 + 货品专属库文件名 + "\"
            Dim 入库表地址 = 货品专属库地址 + "数据\" + 货品专属库文件名 + ".db"
            Dim 全路径 = "Data Source=" & 入库表地址 & ";Version=3;UseUTF16Encoding=True"
            Dim 当天 As Date = CDate(DataHelper.GetLatestDate())

            dataAdapter_查询入库 = New SQLiteDataAdapter("SELECT * FROM 入库明细 WHERE 入库日期 = @value1", 全路径)
            dataAdapter_查询入库.SelectCommand.Parameters.AddWithValue("@value1", 当天)
            ' The builder derives insert, update and delete commands from the SELECT, so the
            ' adapter kept in the field can write grid edits back.
            Dim builder As New SQLiteCommandBuilder(dataAdapter_查询入库)
            Dim dataTable_入库 As New DataTable
            dataAdapter_查询入库.Fill(dataTable_入库)
            数据表格.DataSource = dataTable_入库
            dataTable_入库.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Class
