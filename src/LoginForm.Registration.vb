' Registers a user typed into FirstInputBox, and makes repeated registration of the same name
' harmless. The name list in settings is merged and saved first. The user's folder tree is created
' next, and the template database is copied last. A failure at any step shows the message and logs
' it, and any earlier steps stay done: a saved name is not rolled back if the copy later fails.
Imports System.IO
Imports System.Reflection

Partial Public NotInheritable Class LoginForm
    ''' <summary>
    ''' Registers the trimmed name from FirstInputBox. It adds the name to the comma-separated
    ''' My.Settings.userNames, creates the user's folders and copies Lib.sqlite from the program
    ''' folder as the user's database.
    ''' </summary>
    Private Sub RegisterUser(sender As Object, e As EventArgs)
        Try
            ' Cancel returns before any setting, folder or file is touched, so backing out leaves
            ' no trace.
            Dim lResult = MsgBox("将创建用户数据库", MsgBoxStyle.OkCancel)
            If lResult = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            ''''add username to list
            Dim lstNames As New List(Of String)
            ' String.Empty.Split would give one empty entry, so an empty or null setting must add
            ' nothing to the list.
            If Not String.IsNullOrEmpty(My.Settings.userNames) Then
                Dim sArr = My.Settings.userNames.Split(",")
                lstNames.AddRange(sArr)
            End If
            ' List.Contains compares strings exactly and case-sensitively, so "Tom" and "tom"
            ' become two entries, while an exact repeat is not appended again.
            If Not lstNames.Contains(FirstInputBox.Text.Trim()) Then
                lstNames.Add(FirstInputBox.Text.Trim())
            End If
            Dim strUserNames As String = String.Join(",", lstNames)
            My.Settings.userNames = strUserNames
            My.Settings.Save()

            Dim userFolder As String = StringTable.GetString(-2089878790) & FirstInputBox.Text.Trim & StringTable.GetString(-2089878848)
            ' The two subfolders are created only together with a new user folder; if the user
            ' folder already exists, they are not checked or made here.
            If Not Directory.Exists(userFolder) Then
                Directory.CreateDirectory(userFolder)
                Directory.CreateDirectory(userFolder & StringTable.GetString(-2089878821))
                Directory.CreateDirectory(userFolder & StringTable.GetString(-2089879000))
            End If
            ' The template Lib.sqlite is expected beside the running assembly; File.Copy throws if
            ' it is missing, and the catch block reports it.
            Dim mainPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location)
            Dim srcDbPath As String = mainPath & "\Lib.sqlite"
            Dim destDbPath As String = userFolder & StringTable.GetString(-2089878930) & FirstInputBox.Text.Trim & ".sqlite"
            ' An existing user database is never overwritten, so registering a name again keeps
            ' its data.
            If Not File.Exists(destDbPath) Then
                File.Copy(srcDbPath, destDbPath)
                MsgBox("库创建成功")
            Else
                MsgBox("库已存在")
            End If
            FirstInputBox.Text = String.Empty
        Catch ex As Exception
            MsgBox(ex.Message)
            ErrorLogger.LogException(ex)
        End Try
    End Sub

End Class
