#Const FAST_LOG = True

Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' An exception that escapes an event handler is shown and logged like the forms' own
        ''' catches do, and the program goes on, as Windows Forms does by default. Under Mono, with
        ''' no handler, one that escapes the load of a maximized form (室内零售, 客户零售统计报表)
        ''' leaves the program waiting with no window.
        ''' </summary>
        Private Sub ShowUnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            e.ExitApplication = False
            MsgBox(e.Exception.Message)
            ErrorLogger.LogException(e.Exception)
        End Sub
    End Class
End Namespace
