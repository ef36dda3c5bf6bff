Imports System.Data.SQLite
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Closes every message box as soon as it opens and keeps its text, so a test reads what the user
''' would have read. Answers queues the button to press (OK when empty).
''' </summary>
Public Module MessageBoxes
    Public ReadOnly Texts As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private _watcher As Threading.Thread

    Public Sub Watch()
        SyncLock Texts
            Texts.Clear()
            Answers.Clear()
        End SyncLock
        If _watcher Is Nothing Then
            ' The program's own handler for exceptions that escape an event handler.
            Dim app As Object = My.Application
            _watcher = New Threading.Thread(AddressOf CloseOpenBoxes) With {.IsBackground = True}
            _watcher.Start()
        End If
    End Sub

    ''' <summary>
    ''' Polls from its own thread and closes a box through the box's own message queue, so it works
    ''' inside any modal loop.
    ''' </summary>
    Private Sub CloseOpenBoxes()
        Dim textField As FieldInfo = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic).GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Do
            Threading.Thread.Sleep(50)
            Try
                For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If box.GetType() Is textField.DeclaringType AndAlso box.IsHandleCreated AndAlso box.DialogResult = DialogResult.None AndAlso box.Tag Is Nothing Then
                        box.Tag = "closing"
                        box.BeginInvoke(New Action(Sub()
                                                       SyncLock Texts
                                                           Texts.Add(CStr(textField.GetValue(box)))
                                                           box.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                                                       End SyncLock
                                                   End Sub))
                    End If
                Next
            Catch ex As Exception
                ' The list of open forms changed, or a box closed, while it was read; look again.
            End Try
        Loop
    End Sub

    Public ReadOnly Property Last As String
        Get
            Return Texts.LastOrDefault()
        End Get
    End Property
End Module

''' <summary>
''' Each test runs in a fresh working folder (the program's relative paths land there), with one
''' account selected in the account list and an operator typed in.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Const Account As String = "甲仓"
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "apptest-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly Opened As New List(Of Form)

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        MessageBoxes.Watch()
        My.Settings.userNames = Account & ",乙仓"
        My.Forms.UserListForm.Hide()
        My.Forms.UserListForm.Show()
        My.Forms.UserListForm.UserList.SelectedItem = Account
        My.Forms.UserListForm.NameTextBox.Text = "张三"
    End Sub

    ''' <summary>Shows a form as the menu would and remembers it for closing afterwards.</summary>
    Protected Function Open(Of T As Form)(form As T) As T
        Opened.Add(form)
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The stock-in database of 室内零售 and 录入入库, beside the program (its literal path).</summary>
    Protected Shared Function BulkEntryDatabase() As String
        Return My.Application.Info.DirectoryPath & "\database\" & Account & "\原料入库存管理\" & Account & ".db3"
    End Function

    ''' <summary>Creates an SQLite file from one of the shipped schema files.</summary>
    Protected Shared Function CreateDatabase(dbFile As String, schema As String, Optional password As String = Nothing) As String
        Dim dir As String = Path.GetDirectoryName(Path.GetFullPath(dbFile))
        Directory.CreateDirectory(dir)
        File.Delete(dbFile)
        Dim conn As String = "Data Source=" & dbFile & If(password Is Nothing, "", ";Password=" & password)
        Execute(conn, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema", schema)))
        Return conn
    End Function

    Protected Shared Sub Execute(connection As String, sql As String, ParamArray values As Object())
        Using c As New SQLiteConnection(connection)
            c.Open()
            Using cmd As New SQLiteCommand(sql, c)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Protected Shared Function Query(connection As String, sql As String) As DataTable
        Dim table As New DataTable
        Using adapter As New SQLiteDataAdapter(sql, connection)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>One column of a grid's rows, the new-row placeholder left out.</summary>
    Protected Shared Function Values(grid As DataGridView, column As String) As Object()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(column).Value).ToArray()
    End Function

    ''' <summary>Ctrl+V on a grid, as the user presses it.</summary>
    Protected Shared Sub PasteInto(grid As DataGridView, text As String, row As Integer, column As Integer)
        Clipboard.SetText(text)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        Dim onKeyDown As MethodInfo = GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic)
        onKeyDown.Invoke(grid, {New KeyEventArgs(Keys.Control Or Keys.V)})
    End Sub

    ''' <summary>The mouse going down on a button or a tool-strip button.</summary>
    Protected Shared Sub MouseDownOn(item As Object)
        Dim onMouseDown As MethodInfo = item.GetType().GetMethod("OnMouseDown", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(MouseEventArgs)}, Nothing)
        onMouseDown.Invoke(item, {New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)})
    End Sub

    ''' <summary>A mouse press on a button or a tool-strip button: MouseDown, then Click.</summary>
    Protected Shared Sub Press(item As Object)
        MouseDownOn(item)
        item.PerformClick()
    End Sub

    ''' <summary>A press of the save button from the keyboard raises Click alone: two added blank rows go all the same.</summary>
    Protected Shared Sub AssertKeyboardSaveTrims(grid As DataGridView, save As Object)
        Dim table As DataTable = grid.DataSource
        Dim count As Integer = table.Rows.Count
        table.Rows.Add(table.NewRow())
        table.Rows.Add(table.NewRow())
        save.PerformClick()
        Assert.Equal(count, CType(grid.DataSource, DataTable).Rows.Count)
    End Sub

    ''' <summary>Widens the window: its grid follows unless the window's layout was left suspended.</summary>
    Protected Shared Sub AssertGridFollowsAResize(form As Form, grid As DataGridView)
        form.Width += 40
        Assert.Equal(form.ClientSize.Width, grid.Width)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form In Opened
            If Not form.IsDisposed Then form.Dispose()
        Next
        My.Forms.MainForm.Hide()
        Environment.CurrentDirectory = Path.GetTempPath()
    End Sub
End Class
