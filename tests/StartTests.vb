Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>The start on the account list.</summary>
Public Class StartTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartsOnTheAccountListWithTheSavedNames()
        ' OnCreateMainForm and MainForm are not public on the application object, so reflection
        ' reaches them.
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic
        Dim app As Object = My.Application
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        ' Startup makes the account list the main form.
        Assert.Same(My.Forms.UserListForm, app.GetType().GetProperty("MainForm", flags).GetValue(app))
        My.Forms.UserListForm.Hide()
        ' Showing the list again fills it from the saved userNames, which here are the test
        ' account and 乙仓.
        My.Forms.UserListForm.Show()
        Assert.Equal({Account, "乙仓"}, My.Forms.UserListForm.UserList.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub RemovingTheSelectedAccountSavesTheShorterList()
        ' The click removes the selected account, so afterwards the setting holds only 乙仓.
        My.Forms.UserListForm.RemoveButton.PerformClick()
        Assert.Equal({"乙仓"}, My.Forms.UserListForm.UserList.Items.Cast(Of String)())
        Assert.Equal("乙仓", My.Settings.userNames)
        ' Each outcome is told apart only by the message text it shows.
        Assert.Equal("-2089898176", MessageBoxes.Last)

        ' With nothing selected, the remove is refused with a different message.
        My.Forms.UserListForm.UserList.SelectedItem = Nothing
        My.Forms.UserListForm.RemoveButton.PerformClick()
        Assert.Equal("-2089898135", MessageBoxes.Last)
    End Sub

    <Fact>
    Public Sub EnteringNeedsANameASelectionAndTheAccountFile()
        ' An empty name is refused first.
        My.Forms.UserListForm.NameTextBox.Text = ""
        My.Forms.UserListForm.EnterButton.PerformClick()
        Assert.Equal("-2089898019", MessageBoxes.Last)

        ' A name alone is not enough: without the account's file the list stays on screen.
        My.Forms.UserListForm.NameTextBox.Text = "张三"
        My.Forms.UserListForm.EnterButton.PerformClick()
        Assert.Equal("-2089898238", MessageBoxes.Last)
        Assert.True(My.Forms.UserListForm.Visible)

        Dim folder As String = "-2089878790" & Account & "-2089897992"
        Directory.CreateDirectory(folder)
        ' The file is created empty; its presence is what lets the entry go through.
        File.WriteAllText(Path.Combine(folder, Account & "-2089878975"), "")
        My.Forms.UserListForm.EnterButton.PerformClick()
        Assert.False(My.Forms.UserListForm.Visible)
        ' Entering hides the list and shows the main form.
        Assert.True(My.Forms.MainForm.Visible)
    End Sub

    <Fact>
    Public Sub TheOpenButtonShowsTheMainMenu()
        My.Forms.UserListForm.OpenButton.PerformClick()
        Assert.False(My.Forms.UserListForm.Visible)
        Assert.True(ApplicationHost.MainForm.Visible)
    End Sub

    <Fact>
    Public Sub ClosingTheAccountListEndsTheProgram()
        ' This test's own account list has the same title; the program's window is the new one.
        Dim display As IntPtr = XOpenDisplay(IntPtr.Zero)
        ' Windows with this title that exist before the launch are recorded, so the new program's
        ' window can be told apart from them.
        Dim ours As List(Of IntPtr) = TopLevels(display, "设置我的仓库")
        ' The program runs in its own mono process from the test output folder, so its exit can be
        ' observed.
        Using program As Process = Process.Start(New ProcessStartInfo("mono", "App.exe") With {
                .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False})
            Dim window As IntPtr = IntPtr.Zero
            ' Polls up to 100 times, 200 ms apart (about 20 seconds), for a new window with the
            ' title.
            For tries As Integer = 1 To 100
                window = TopLevels(display, "设置我的仓库").Except(ours).FirstOrDefault()
                If window <> IntPtr.Zero Then Exit For
                Threading.Thread.Sleep(200)
            Next
            Assert.NotEqual(IntPtr.Zero, window)
            ' Give the program time to finish showing the window before it is closed.
            Threading.Thread.Sleep(1000)
            ' The program must still be running, so the exit below can only come from the close
            ' message.
            Assert.False(program.HasExited)
            ' What a window manager sends for the close box: WM_PROTOCOLS / WM_DELETE_WINDOW.
            Dim message(23) As Long
            ' 33 is ClientMessage; slots 1 and 2, the serial and send_event, stay zero.
            message(0) = 33
            message(3) = display.ToInt64()
            message(4) = window.ToInt64()
            message(5) = XInternAtom(display, "WM_PROTOCOLS", False).ToInt64()
            ' Format 32 means the data is read as longs, so slot 7 is data.l[0].
            message(6) = 32
            message(7) = XInternAtom(display, "WM_DELETE_WINDOW", False).ToInt64()
            ' An empty event mask sends the event to the client that created the window, which is
            ' the program itself.
            XSendEvent(display, window, False, 0, message)
            XFlush(display)
            ' Flushing first makes sure the event is sent before the connection closes.
            XCloseDisplay(display)
            Assert.True(program.WaitForExit(20000))
            ' Exit code 0 shows the program ended normally once its account list was closed.
            Assert.Equal(0, program.ExitCode)
        End Using
    End Sub

    ''' <summary>
    ''' Lists the direct children of the root window whose WM_NAME, read as UTF-8, equals title.
    ''' </summary>
    Private Shared Function TopLevels(display As IntPtr, title As String) As List(Of IntPtr)
        Dim found As New List(Of IntPtr)
        Dim root, parent, children As IntPtr
        Dim count As Integer
        XQueryTree(display, XDefaultRootWindow(display), root, parent, children, count)
        For i As Integer = 0 To count - 1
            ' children points to count window IDs, each one pointer-sized.
            Dim window As IntPtr = Marshal.ReadIntPtr(children, i * IntPtr.Size)
            Dim name As IntPtr
            ' XFetchName returns zero when it fails and can leave name null for a window with no
            ' name; both cases are skipped.
            If XFetchName(display, window, name) <> 0 AndAlso name <> IntPtr.Zero Then
                Dim bytes As New List(Of Byte)
                ' Reads bytes until the terminating zero byte.
                Do While Marshal.ReadByte(name, bytes.Count) <> 0
                    bytes.Add(Marshal.ReadByte(name, bytes.Count))
                Loop
                If Text.Encoding.UTF8.GetString(bytes.ToArray()) = title Then found.Add(window)
            End If
        Next
        Return found
    End Function

    ''' <summary>
    ''' Xlib entry points in libX11, loaded by library name at run time.
    ''' </summary>
    <DllImport("libX11.so.6")> Private Shared Function XOpenDisplay(name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XCloseDisplay(display As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XDefaultRootWindow(display As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XQueryTree(display As IntPtr, window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XFetchName(display As IntPtr, window As IntPtr, ByRef name As IntPtr) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XInternAtom(display As IntPtr, <MarshalAs(UnmanagedType.LPStr)> name As String, onlyIfExists As Boolean) As IntPtr
    End Function
    ''' <summary>
    ''' The event is passed as a long array laid out like XEvent.
    ''' </summary>
    <DllImport("libX11.so.6")> Private Shared Function XSendEvent(display As IntPtr, window As IntPtr, propagate As Boolean, mask As IntPtr, message As Long()) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Shared Function XFlush(display As IntPtr) As Integer
    End Function
End Class
