' Logs an exception's full text as a warning, with calls kept only where FAST_LOG is defined.
#Const FAST_LOG = True
Partial Public NotInheritable Class ErrorLogger
    <Conditional("FAST_LOG")>
    <DebuggerStepThrough>
    Public Shared Sub LogException(ex As Exception)
        Warning(ex.ToString(), New Object() {})
    End Sub
End Class
