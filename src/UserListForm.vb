''' <summary>
''' 设置流水账户
''' </summary>
Public NotInheritable Class UserListForm

    Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        AddHandler EnterButton.Click, AddressOf OnEnterClick
        ' The buttons' Click handlers are attached only after InitializeComponent, because the
        ' button controls are created there.
        AddHandler RemoveButton.Click, AddressOf OnRemoveUserClick
    End Sub

    Private Sub OpenNextForm(ByVal sender As Object, ByVal e As EventArgs) Handles OpenButton.Click
        ' The form is hidden rather than closed, since closing raises FormClosing and ends the
        ' process.
        Me.Hide()


        ApplicationHost.MainForm.Show()
    End Sub

    Private Sub LoadUserNames(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
        ' The list is rebuilt every time the form becomes visible, so it reflects the current
        ' userNames setting.
        If Me.Visible Then
            With Me.UserList
                .Items.Clear()
                Dim joined As String = My.Settings.userNames
                ' No trimming is done, so "a, b" gives "a" and " b", and an empty setting adds one
                ' empty item.
                Dim parts As String() = joined.Split(New Char() {","c})
                For Each name As String In parts
                    .Items.Add(name)
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' 关闭窗体，退出整个程序
    ''' </summary>
    Private Sub ExitOnClose(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Exits the whole process, including any hidden forms.
        Environment.Exit(0)
    End Sub


    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FormHelper.ApplyStyle(Me)
    End Sub
End Class
