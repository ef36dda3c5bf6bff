' Collects log lines from any thread into a blocking queue and writes them from one background
' thread to a per-day file, and optionally to the console. The shared constructor sets default
' flags, points the log folder at a "Log" folder beside the executable, prunes old files and
' starts the worker before any logging call can enqueue. Each logging method formats a timestamped
' line with a three-letter tag and adds it to the queue. The worker takes lines in order and gets
' its file from GetWriter, which opens a new file when the day changes. The logging methods are
' compiled only when FAST_LOG or FAST_TRACE is defined; otherwise their calls are removed.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Threading

Partial Public NotInheritable Class ErrorLogger

#Region "Private Fields"

    ''' <summary>
    ''' 日志目录
    ''' </summary>
    Private Shared _logDirectory As String

    ''' <summary>
    ''' 时间输出格式
    ''' </summary>
    Private Shared _timeFormat As String

    ''' <summary>
    ''' 是否输出到文件
    ''' </summary>
    Private Shared _fileOutputEnabled As Boolean

    ''' <summary>
    ''' 是否输出到Console
    ''' </summary>
    Private Shared _consoleOutputEnabled As Boolean

    ''' <summary>
    ''' 是否输出到Debug
    ''' </summary>
    Private Shared _debugEnabled As Boolean

    ''' <summary>
    ''' 是否输出警告
    ''' </summary>
    Private Shared _warningEnabled As Boolean

    ''' <summary>
    ''' 是否输出到Trace
    ''' </summary>
    Private Shared _traceEnabled As Boolean

    ''' <summary>
    ''' 日志线程
    ''' </summary>
    Shared ReadOnly _logWorker As Threading.Thread

    ''' <summary>
    ''' 日志队列
    ''' </summary>
    Shared ReadOnly _messageQueue As System.Collections.Concurrent.BlockingCollection(Of String)

    ''' <summary>
    ''' 当前日志写 日期 控制切
    ''' </summary>
    Private Shared _logDay As Integer

    ''' <summary>
    ''' 日志写入 Streamwriter
    ''' </summary>
    Private Shared _currentWriter As StreamWriter

#End Region

#Region "Public Constructors"

    ''' <summary>
    ''' Runs once, before the first use of any shared member; the queue is created before the worker
    ''' starts because ProcessQueue reads it at once.
    ''' </summary>
    Shared Sub New()
        SetTimeFormat("HH:mm:ss")
        SetFileOutputEnabled(True)
        SetConsoleOutputEnabled(False)
        SetDebugEnabled(True)
        SetWarningEnabled(True)
        SetTraceEnabled(True)
        _logDay = -1

        '设置 _logDirectory
        _logDirectory = GetExecutableDirectory() + Path.DirectorySeparatorChar + "Log"

        ' Deletes files older than 15 days, but only when the folder holds at least 15 files.
        DeleteOldFiles(GetLogDirectory(), 15, 15)

        _messageQueue = New System.Collections.Concurrent.BlockingCollection(Of String)
        _logWorker = New System.Threading.Thread(AddressOf ProcessQueue)
        _logWorker.Name = "logThread"
        ' A background thread does not keep the process alive, so lines still queued at exit are
        ' lost unless Shutdown is called first.
        _logWorker.IsBackground = True
        _logWorker.Priority = ThreadPriority.BelowNormal
        _logWorker.Start()
        _messageQueue.Add($"日志开始{DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.ffffff")}")

    End Sub

    ''' <summary>
    ''' 获取日志写入对象 用于写入文件 隔天再次调用时切换到新的日志文件
    ''' </summary>
    Private Shared Function GetWriter() As StreamWriter
        ' Only the day of the month is compared, so the open writer is reused while that number is
        ' unchanged, and a new file is opened with the first message after midnight.
        If (Not _currentWriter Is Nothing AndAlso DateTime.Now.Day = _logDay) Then
            '如果已经创建文件
            Return _currentWriter
        End If
        ' Recorded before the file is opened; if opening fails, _currentWriter stays Nothing, so
        ' the next call tries again.
        _logDay = DateTime.Now.Day

        If String.IsNullOrEmpty(GetLogDirectory()) Then
            SetLogDirectory(Path.Combine(Path.GetTempPath(), "APM"))
        End If

        Try
            If Not IO.Directory.Exists(GetLogDirectory()) Then
                IO.Directory.CreateDirectory(GetLogDirectory())
            End If
        Catch e As Exception
            '如果目录创建失败（没有权限之类的）
            ' Cleared here, as SetLogDirectory ignores an empty value, so the next message falls
            ' back to the temp folder.
            _logDirectory = Nothing
        End Try

        If Not String.IsNullOrEmpty(GetLogDirectory()) Then
            '如果找到了写日志目录
            Dim logpath As String = Path.Combine(GetLogDirectory(), DateTime.Now.ToString("yyyy-MM-dd") & ".log")
            ' The previous day's writer is closed before the new file is opened, so at most one
            ' file handle is held.
            If _currentWriter IsNot Nothing Then
                _currentWriter.Dispose()
                _currentWriter = Nothing
            End If
            Try
                ' Append keeps earlier entries of the same day across restarts,
                ' FileShare.ReadWrite lets other programs read the file while it is open, and
                ' AutoFlush pushes each entry to the file as soon as it is written.
                _currentWriter = New StreamWriter(File.Open(logpath, FileMode.Append, FileAccess.Write, FileShare.ReadWrite))
                _currentWriter.AutoFlush = True
            Catch e As Exception
                Return Nothing
            End Try
            Return _currentWriter
        End If
        Return Nothing
    End Function
#End Region

#Region "Public Methods"

    Public Shared Function GetTimeFormat() As String
        Return _timeFormat
    End Function

    ''' <summary>
    ''' The worker reads the level tag at characters 9 to 11 of each line, which fits the default
    ''' "HH:mm:ss" plus one space; a format of another length shifts that lookup.
    ''' </summary>
    Public Shared Sub SetTimeFormat(ByVal format As String)
        _timeFormat = format
    End Sub

    Public Shared Function IsFileOutputEnabled() As Boolean
        Return _fileOutputEnabled
    End Function

    ''' <summary>
    ''' Checked by the worker per message, so a change also applies to lines queued before it but
    ''' not yet taken.
    ''' </summary>
    Public Shared Sub SetFileOutputEnabled(ByVal value As Boolean)
        _fileOutputEnabled = value
    End Sub

    Public Shared Function IsConsoleOutputEnabled() As Boolean
        Return _consoleOutputEnabled
    End Function

    Public Shared Sub SetConsoleOutputEnabled(ByVal value As Boolean)
        _consoleOutputEnabled = value
    End Sub

    Public Shared Function IsDebugEnabled() As Boolean
        Return _debugEnabled
    End Function

    Public Shared Sub SetDebugEnabled(ByVal value As Boolean)
        _debugEnabled = value
    End Sub

    Public Shared Function IsWarningEnabled() As Boolean
        Return _warningEnabled
    End Function

    Public Shared Sub SetWarningEnabled(ByVal value As Boolean)
        _warningEnabled = value
    End Sub

    Public Shared Function IsTraceEnabled() As Boolean
        Return _traceEnabled
    End Function

    Public Shared Sub SetTraceEnabled(ByVal value As Boolean)
        _traceEnabled = value
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' 获取exe所在目录 此方法不会因复制动态库而放到其他目录
    ''' </summary>
    Private Shared Function GetExecutableDirectory() As String
        Dim codeBase As String = Reflection.Assembly.GetExecutingAssembly().CodeBase
        ' CodeBase is a file URI. Converting it to a local path first and then taking its folder
        ' gives the executable's own location; the folder of the URI text itself is no valid URI
        ' on Linux ("file:/...").
        Return Path.GetDirectoryName(New Uri(codeBase).LocalPath)
    End Function

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' 获取设置 日志目录
    ''' </summary>
    Public Shared Function GetLogDirectory() As String
        Return _logDirectory
    End Function

    ''' <summary>
    ''' Null or empty input leaves the current folder unchanged; otherwise a separator is appended,
    ''' e.g. "D:\logs" becomes "D:\logs\".
    ''' </summary>
    Public Shared Sub SetLogDirectory(ByVal dir As String)
        If (String.IsNullOrEmpty(dir)) Then
            Return
        End If

        _logDirectory = dir
        If (Not _logDirectory.EndsWith(Path.DirectorySeparatorChar.ToString())) Then
            _logDirectory = _logDirectory + Path.DirectorySeparatorChar
        End If
    End Sub

    ''' <summary>
    ''' 结束日志 等待日志队列清空后结束日志线程
    ''' </summary>
    Public Shared Sub Shutdown()
        ' The end marker is queued before CompleteAdding so it is still written; Join then blocks
        ' until the worker leaves its loop.
        _messageQueue.Add($"日志结束{DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.ffffff")}")
        Try
            _messageQueue.CompleteAdding()
            _logWorker.Join()
        Catch
            'ignore
        End Try
    End Sub

    <Conditional("FAST_LOG")>
    <DebuggerStepThrough>
    Public Shared Sub Info(ByVal message As String, ByVal args As Object())
        ' Gated by the debug flag rather than a separate info flag, and nothing is queued once
        ' adding has been completed.
        If Not IsDebugEnabled() OrElse _messageQueue.IsAddingCompleted Then
            Return
        End If
        ' With no args the message is used as is, so braces in it are not parsed; e.g. "x={0}"
        ' with args {5} at 12:03:45 gives "12:03:45 INF x=5" followed by CRLF.
        _messageQueue.Add(String.Format("{0} INF {1}" & vbCrLf, DateTime.Now.ToString(GetTimeFormat()), If(args Is Nothing OrElse args.Length = 0, message, String.Format(message, args))))
    End Sub

    <Conditional("FAST_LOG")>
    <DebuggerStepThrough>
    Public Shared Sub InfoWithLine(ByVal message As String, ByVal args As Object())
        If Not IsDebugEnabled() OrElse _messageQueue.IsAddingCompleted Then
            Return
        End If
        _messageQueue.Add(String.Format("{0} INF {1} Line:[{2}]" & vbCrLf, DateTime.Now.ToString(GetTimeFormat()), If(args Is Nothing OrElse args.Length = 0, message, String.Format(message, args)), GetCallerLineNumber()))
    End Sub

    <DebuggerStepThrough>
    Public Shared Function GetCallerLineNumber() As Integer
        ' Skipping two frames passes over this method and the logging method that called it, so
        ' frame 0 is the code that called InfoWithLine or ErrorWithLine; without debug symbols
        ' GetFileLineNumber returns 0.
        Dim trace As New StackTrace(2, True)
        Return trace.GetFrame(0).GetFileLineNumber()
    End Function

    <Conditional("FAST_LOG")>
    <DebuggerStepThrough>
    Public Shared Sub Debug(ByVal message As String, ByVal args As Object())
        If Not IsDebugEnabled() OrElse _messageQueue.IsAddingCompleted Then
            Return
        End If
        _messageQueue.Add(String.Format("{0} DBG {1}" & vbCrLf, DateTime.Now.ToString(GetTimeFormat()), If(args Is Nothing OrElse args.Length = 0, message, String.Format(message, args))))
    End Sub

    <Conditional("FAST_LOG")>
    <DebuggerStepThrough>
    Public Shared Sub Warning(ByVal message As String, ByVal args As Object())
        If Not IsWarningEnabled() OrElse _messageQueue.IsAddingCompleted Then
            Return
        End If
        _messageQueue.Add(String.Format("{0} WAR {1}" & vbCrLf, DateTime.Now.ToString(GetTimeFormat()), If(args Is Nothing OrElse args.Length = 0, message, String.Format(message, args))))
    End Sub

    <Conditional("FAST_LOG")>
    <DebuggerStepThrough>
    Public Shared Sub ErrorWithLine(ByVal message As String, ByVal args As Object())
        ' Error lines are gated by the debug flag, not the warning flag.
        If Not IsDebugEnabled() OrElse _messageQueue.IsAddingCompleted Then
            Return
        End If
        _messageQueue.Add(String.Format("{0} ERR {1} Line:[{2}]" & vbCrLf, DateTime.Now.ToString(GetTimeFormat()), If(args Is Nothing OrElse args.Length = 0, message, String.Format(message, args)), GetCallerLineNumber()))
    End Sub

    <Conditional("FAST_TRACE")>
    Public Shared Sub WriteTrace(ByVal message As String, <CallerMemberName> ByVal memberName As String, <CallerFilePath> ByVal filePath As String, <CallerLineNumber> ByVal lineNumber As Integer)
        If Not IsTraceEnabled() OrElse _messageQueue.IsAddingCompleted Then
            Return
        End If
        ' Only the file-name part of filePath is written; e.g. "12:03:45 TRC Form1.vb Load:42
        ' started".
        _messageQueue.Add(String.Format("{0} TRC {1} {2}:{3} {4}" & vbCrLf, New Object() {DateTime.Now.ToString(GetTimeFormat()), Path.GetFileName(filePath), memberName, lineNumber, message}))
    End Sub

#End Region

#Region "写文件的日志线程"

    ''' <summary>
    ''' 写文件的日志线程
    ''' </summary>
    Private Shared Sub ProcessQueue()
        Dim str As String
        Try
            While (True)
                ' The loop ends normally only when adding is completed and the queue is empty.
                If _messageQueue.IsCompleted Then
                    Exit While
                End If

                ' Take blocks while the queue is empty; if CompleteAdding is called during that
                ' wait, Take throws InvalidOperationException and the catch below ends the thread.
                str = _messageQueue.Take()
                ' A writer is requested even when file output is off, so console output also
                ' happens only when the log file can be opened.
                If GetWriter() IsNot Nothing Then
                    If IsFileOutputEnabled() Then
                        GetWriter().Write(str)
                    End If
                    If IsConsoleOutputEnabled() Then
                        Dim color As ConsoleColor = Console.ForegroundColor
                        ' Characters 9 to 11 hold the level tag under the default time format,
                        ' e.g. "ERR" in "12:03:45 ERR ..."; a line shorter than 12 characters
                        ' makes Substring throw and ends the thread through the catch.
                        Select Case str.Substring(9, 3)
                            Case "ERR"
                                Console.ForegroundColor = ConsoleColor.Red
                            Case "WAR"
                                Console.ForegroundColor = ConsoleColor.Cyan
                        End Select
                        Console.Write(str)
                        ' Restores the previous color so only this line is tinted; tags other than
                        ' ERR and WAR keep the current color.
                        Console.ForegroundColor = color
                    End If
                End If
            End While
        Catch ex As Exception
            ' The loop is not resumed after any failure, so lines queued after this point are not
            ' written.
            str = $"{DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.ffffff")}[日志线程关闭E]{vbCrLf}{ex.Message}Line:[0]{vbCrLf}"
            If (IsFileOutputEnabled() AndAlso Not GetWriter() Is Nothing) Then
                GetWriter().Write(str)
            End If
            If (IsConsoleOutputEnabled()) Then Console.Write(str)

        End Try
    End Sub

#End Region

#Region "日志文件自动删除"

    Public Shared Sub CleanupLogDirectory()
        ' Zero for both limits removes the file-count threshold and deletes by age alone.
        DeleteOldFiles(_logDirectory, 0, 0)
    End Sub


    Public Shared Sub DeleteOldFiles(ByVal rootPath As String, ByVal days As Integer, ByVal countMore As Integer)
        Try
            ' A negative days value deletes nothing; 0 deletes every file.
            If IO.Directory.Exists(rootPath) = False OrElse days < 0 Then
                Return
            End If
            ' E.g. with countMore 15 and 14 files present, nothing is deleted.
            If IO.Directory.GetFiles(rootPath).Count() < countMore Then
                Return
            End If

            Dim nowDate = DateTime.Now

            ' File.Exists filters out subfolders, so only files directly in rootPath are
            ' considered.
            For Each file In (From p In IO.Directory.GetFileSystemEntries(rootPath) Where IO.File.Exists(p))
                Dim creationTime = IO.File.GetCreationTime(file)
                Dim ticks2Days = nowDate.Ticks - creationTime.Ticks
                ' Age is measured from creation time in fractional days and must be strictly
                ' greater; with days 15, a file 15.2 days old is deleted and one 14.9 days old is
                ' kept.
                If New TimeSpan(ticks2Days).TotalDays > days Then
                    ' A failed delete jumps to the catch below, which skips the remaining files
                    ' without notice.
                    IO.File.Delete(file)
                End If
            Next


        Catch
            'Ignore
        End Try
    End Sub

#End Region

End Class
