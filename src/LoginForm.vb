' Login window that returns control to the main form: cancelling hides it and shows the main form,
' closing also re-shows it, and OK is wired to RegisterUser in the constructor.
Partial Public NotInheritable Class LoginForm

    Public Sub New()
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        AddHandler OkButton.Click, AddressOf RegisterUser
    End Sub

    Private Sub CancelClicked(sender As Object, e As EventArgs) Handles CancelActionButton.Click
        ' Hiding does not raise FormClosing, so the main form must be shown explicitly here.
        Me.Hide()
        ApplicationHost.MainForm.Show()
    End Sub

    Private Sub ShowShellOnClose(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ApplicationHost.MainForm.Show()
    End Sub

    ''' <summary>
    ''' 所选账户：即 UserListForm 列表中选中的一项
    ''' </summary>
    Public ReadOnly Property cbx_UserNames As ListBox
        Get
            ' Reads the list box of the default UserListForm instance, so the selection is live,
            ' not stored here.
            Return My.Forms.UserListForm.UserList
        End Get
    End Property

    Private Sub FormLoaded(sender As Object, e As EventArgs) Handles Me.Load
        FormHelper.InitializeForm(Me)
    End Sub
End Class
