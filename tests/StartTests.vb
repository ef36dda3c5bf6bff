Imports System.Reflection

''' <summary>Issue 2: the start on the account list.</summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartsOnTheAccountListWithTheSavedNames()
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim app As Object = My.Application
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Assert.Same(My.Forms.UserListForm, app.GetType().GetProperty("MainForm", flags).GetValue(app))
        My.Forms.UserListForm.Hide()
        My.Forms.UserListForm.Show()
        Assert.Equal({Account, "乙仓"}, My.Forms.UserListForm.UserList.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub RemovingTheSelectedAccountSavesTheShorterList()
        My.Forms.UserListForm.ConfirmButton.PerformClick()
        Assert.Equal({"乙仓"}, My.Forms.UserListForm.UserList.Items.Cast(Of String)())
        Assert.Equal("乙仓", My.Settings.userNames)
        Assert.Equal("-2089898176", MessageBoxes.Last)

        My.Forms.UserListForm.UserList.SelectedItem = Nothing
        My.Forms.UserListForm.ConfirmButton.PerformClick()
        Assert.Equal("-2089898135", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub EnteringNeedsANameASelectionAndTheAccountFile()
        My.Forms.UserListForm.NameTextBox.Text = ""
        My.Forms.UserListForm.ExitButton.PerformClick()
        Assert.Equal("-2089898019", MessageBoxes.Last)

        My.Forms.UserListForm.NameTextBox.Text = "张三"
        My.Forms.UserListForm.ExitButton.PerformClick()
        Assert.Equal("-2089898238", MessageBoxes.Last)
        Assert.True(My.Forms.UserListForm.Visible)

        Dim folder As String = "-2089878790" & Account & "-2089897992"
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, Account & "-2089878975"), "")
        My.Forms.UserListForm.ExitButton.PerformClick()
        Assert.False(My.Forms.UserListForm.Visible)
        Assert.True(My.Forms.MainForm.Visible)
    End Sub

    <Fact>
    Public Sub TheOpenButtonShowsTheMainMenu()
        My.Forms.UserListForm.OpenButton.PerformClick()
        Assert.False(My.Forms.UserListForm.Visible)
        Assert.True(ApplicationHost.MainForm.Visible)
    End Sub
End Class
