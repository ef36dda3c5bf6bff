Imports System.Reflection

''' <summary>
''' The screens whose SQL, column names and paths all come from the hidden string table.
''' Each opens from its menu item, pastes and trims on its grid, runs load, save, add-rows and export
''' up to the first hidden string, and closes back to the menu.
''' </summary>
Public Class HiddenStringScreenTests
    Inherits ProgramTest

    ''' <summary>A message naming a hidden key, or SQLite's error for a hidden key run as SQL.</summary>
    Private Const HiddenString As String = "-20898\d{5}|near ""-"": syntax error"

    Private Shared Function Member(form As Form, name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
    End Function

    <Theory>
    <InlineData("客户列表ToolStripMenuItem", "BindingGrid", "BS1", "AddRowsButton", "ExportButton")>
    <InlineData("录入进货ToolStripMenuItem", "BindingGrid", "BS1", "AddRowsButton", "ExportButton")>
    <InlineData("库存报警ToolStripMenuItem", "DataGridView1", "ToolStripButton7", "ToolStripButton9", "ToolStripButton1")>
    <InlineData("出货查询ToolStripMenuItem", "view", "tsbSave", "tsbAddRecord", "tsbExport")>
    <InlineData("散件出货ToolStripMenuItem", "view", "tsbSave", "tsbAddRecord", "tsbExport")>
    <InlineData("出货明细ToolStripMenuItem", "DataGrid", "ImportButton", "AddRowsButton", "ExportButton")>
    Public Sub ScreenRunsUpToItsFirstHiddenString(menuItem As String, gridName As String, save As String, add As String, export As String)
        Dim menu As MainForm = ApplicationHost.MainForm
        menu.Show()
        DirectCast(Member(menu, menuItem), ToolStripMenuItem).PerformClick()
        Dim form As Form = Application.OpenForms.Cast(Of Form).Last(Function(f) f.Visible AndAlso f IsNot My.Forms.UserListForm)
        Opened.Add(form)
        Assert.False(menu.Visible)
        Assert.Matches(HiddenString, MessageBoxes.Last)

        ' The rows the load would have given: pasting and trimming work on them.
        Dim grid As DataGridView = Member(form, gridName)
        Dim table As New DataTable
        table.Columns.Add("名称")
        table.Columns.Add("数量")
        table.Rows.Add("辣椒", "1")
        table.Rows.Add("花椒", "2")
        table.Rows.Add()
        table.Rows.Add()
        grid.DataSource = table
        PasteInto(grid, "八角" & Environment.NewLine & "桂皮", 0, 0)
        Assert.Equal("桂皮", grid.Rows(1).Cells(0).Value)

        MessageBoxes.Texts.Clear()
        Press(Member(form, save))
        Assert.Equal(2, CType(grid.DataSource, DataTable).Rows.Count)
        Assert.Matches(HiddenString, MessageBoxes.Last)
        AssertGridFollowsAResize(form, grid)
        For Each button In {add, export}
            MessageBoxes.Texts.Clear()
            Member(form, button).PerformClick()
            Assert.Matches(HiddenString, MessageBoxes.Last)
        Next

        form.Close()
        Assert.True(menu.Visible)
    End Sub

    <Fact>
    Public Sub TheStockReminderExportNameCanBeTyped()
        Dim form As RecordEditorForm = Open(ApplicationHost.MainForm.StockReminderForm)
        Assert.True(form.ToolStripTextBox1.Width >= 100, form.ToolStripTextBox1.Width.ToString())
    End Sub
End Class
