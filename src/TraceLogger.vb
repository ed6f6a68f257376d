' Writes timestamped trace lines to a log file through System.Diagnostics.Trace and measures
' elapsed milliseconds between points in the code. StartLogFile attaches a
' TextWriterTraceListener; WriteTrace passes through WriteInfo to WriteInfoCore, which formats
' each line, writes it to Trace and hands it to the debug window. Timing keeps two shared
' PreciseClock tick markers: startTicks, reset by StartTiming, and lastTicks, advanced by every
' elapsed query. EnterScope and LeaveScope must be called in nested pairs with the same text,
' because LeaveScope cuts that text from the dotted scope path.
Imports System.IO
Imports ObtaTor
Imports ESCORE3_x64

Friend Class TraceLogger
    ''' <summary>
    ''' StartLogFile overwrites this with whatever file it opens.
    ''' </summary>
    Public Shared LogPath As String = "d:\ces_log.txt"
    Private Shared logWriter As System.IO.StreamWriter
    Private Shared traceListener As System.Diagnostics.TextWriterTraceListener
    ''' <summary>
    ''' A dotted path of open scopes, e.g. "Load.Parse" after EnterScope("Load") and then
    ''' EnterScope("Parse").
    ''' </summary>
    Private Shared scopePath As String = ""

    Private Sub New()
    End Sub

    Public Enum LogLevel
        kInfoTrace
        kInfoDebug
        kInfoError
    End Enum

#Region "TRACE"
    ''' <summary>
    ''' Both markers are set on first use of the class, so elapsed times count from then until
    ''' StartTiming resets them.
    ''' </summary>
    Private Shared startTicks As Long = PreciseClock.GetPreciseNow().Ticks
    Private Shared lastTicks As Long = PreciseClock.GetPreciseNow().Ticks

    Private Shared counter As Integer = 0
    ''' <summary>
    ''' Late-bound: Visible, Show and ShowMessage are resolved at run time; while it is Nothing,
    ''' messages go to Trace only.
    ''' </summary>
    Private Shared debugWindow As Object

    Private Shared Sub ShowDebugWindow()
        If debugWindow Is Nothing Then Return

        If Not debugWindow.Visible Then
            debugWindow.Show()
        End If
    End Sub

    Public Shared Sub SendToDebugWindow(ByVal msg As String)
        ShowDebugWindow()

        If debugWindow Is Nothing Then Return
        debugWindow.ShowMessage(msg)
    End Sub

    ''' <summary>
    ''' The text is appended and the indent raised before timing, so the "in" line appears at the
    ''' new depth; isOnlyKeep measures from the last query instead of from the start.
    ''' </summary>
    Public Shared Sub EnterScope(ByVal text As String, Optional ByVal isOnlyKeep As Boolean = False)
        If (Not String.IsNullOrEmpty(scopePath)) Then
            scopePath += "."
        End If
        scopePath += text
        IndentTrace()

        If (isOnlyKeep) Then
            GetElapsedSinceLast(scopePath & " in")
        Else
            GetElapsedSinceStart(scopePath & " in")
        End If

    End Sub

    Public Shared Sub LeaveScope(ByVal text As String, Optional ByVal isOnlyKeep As Boolean = False)
        If (isOnlyKeep) Then
            GetElapsedSinceLast(scopePath & " out")
        Else
            GetElapsedSinceStart(scopePath & " out")
        End If

        UnindentTrace()
        ' Removes the last "." & text segment, so "A.B.C" leaving "B" gives "A.C". A first segment
        ' has no leading dot, so leaving "A", or any text not found, clears the whole path.
        Dim indexOfLast As Integer = scopePath.LastIndexOf("." & text)
        If indexOfLast < 0 Then
            scopePath = ""
        Else
            scopePath = scopePath.Substring(0, indexOfLast) & scopePath.Substring(indexOfLast + Len("." & text))

        End If
    End Sub


    ''' <summary>
    ''' Resets both markers through the string overload, then clears the scope path so later scopes
    ''' start at the root.
    ''' </summary>
    Public Shared Sub StartTiming()
        StartTiming("")
        scopePath = ""
    End Sub
    Public Shared Sub StartTiming(ByVal strMsg As String)
        startTicks = PreciseClock.GetPreciseNow().Ticks
        lastTicks = PreciseClock.GetPreciseNow().Ticks

        '设置时间起点
        WriteTrace("设置时间起点[" & strMsg & "] ====================")
    End Sub

    Public Shared Function GetElapsedSinceStart() As Decimal
        Return GetElapsedSinceStart("")
    End Function
    ''' <summary>
    ''' Ticks are 100 ns units, so dividing by 10000 gives milliseconds: 25,000 ticks is 2.5 ms.
    ''' This also moves lastTicks, so a following GetElapsedSinceLast measures from here.
    ''' </summary>
    Public Shared Function GetElapsedSinceStart(ByVal strMsg As String) As Decimal
        Dim nowTime As System.DateTime = PreciseClock.GetPreciseNow()
        lastTicks = nowTime.Ticks

        Dim distFromStart As Decimal = (lastTicks - startTicks) / 10000L

        WriteTrace("[" & strMsg & "]，距离时间起点为" & distFromStart.ToString() & "毫秒。")
        Return distFromStart
    End Function

    Public Shared Function GetElapsedSinceLast() As Decimal
        Return GetElapsedSinceLast("")
    End Function
    Public Shared Function GetElapsedSinceLast(ByVal strMsg As String) As Decimal
        Dim nowTime As System.DateTime = PreciseClock.GetPreciseNow()
        Dim nowTicks As Long = nowTime.Ticks

        ' Measured from the previous query by either elapsed method; lastTicks then advances to
        ' now.
        Dim distFromLast As Decimal = (nowTicks - lastTicks) / 10000L
        lastTicks = nowTicks

        WriteTrace("[" & strMsg & "]，距离上次询问时间为" & distFromLast.ToString() & "毫秒。")
        Return distFromLast
    End Function

    Public Shared Function SetCounter() As Integer
        Return SetCounter(0)
    End Function
    Public Shared Function SetCounter(ByVal value As Integer) As Integer
        counter = value
        WriteCounter("自定义计数器值设置为" & counter & "。", False)
        Return counter
    End Function
    Public Shared Function IncrementCounter() As Integer
        Return IncrementCounter(1)
    End Function

    Public Shared Function IncrementCounter(ByVal add As Integer) As Integer
        counter = counter + add
        WriteCounter("自定义计数器值累加到" & counter & "。", False)
        Return counter
    End Function

    Public Shared Sub OpenLogFile(Optional ByVal strFile As String = "d:\ces_log.txt")
        Dim isAppend As Boolean = False
        StartLogFile(strFile, isAppend)
    End Sub

    ''' <summary>
    ''' Detaches and closes any previous listener and writer before opening the new file; with
    ''' isAppend False, an existing file is truncated, and OpenLogFile always passes False.
    ''' </summary>
    Public Shared Sub StartLogFile(ByVal strFile As String, Optional ByVal isAppend As Boolean = False)
        If Not traceListener Is Nothing Then
            System.Diagnostics.Trace.Listeners.Remove(traceListener)
        End If
        CloseLogFile()

        LogPath = strFile
        logWriter = New System.IO.StreamWriter(strFile, isAppend)

        traceListener = New System.Diagnostics.TextWriterTraceListener(logWriter)
        System.Diagnostics.Trace.Listeners.Add(traceListener)
    End Sub

    Public Shared Sub CloseLogFile()
        If Not traceListener Is Nothing Then
            traceListener.Close()
        End If

        If Not logWriter Is Nothing Then
            logWriter.Close()
        End If
    End Sub

    Public Shared Sub FlushLog()
    End Sub
#End Region


    Public Shared Sub WriteTrace(ByVal msg As String, Optional ByVal displayDate As Boolean = True)
        WriteInfo(LogLevel.kInfoTrace, msg, displayDate)
    End Sub
    Public Shared Sub WriteCounter(ByVal msg As String, Optional ByVal displayDate As Boolean = True)
    End Sub
    Public Shared Sub WriteDebug(ByVal msg As String, Optional ByVal displayDate As Boolean = True)
    End Sub
    ''' <summary>
    ''' Indentation is global to Trace, so each IndentTrace needs a matching UnindentTrace to keep
    ''' later lines aligned.
    ''' </summary>
    Public Shared Sub IndentTrace()
        Trace.Indent()
    End Sub
    Public Shared Sub UnindentTrace()
        Trace.Unindent()
    End Sub
    Private Shared Sub WriteInfo(ByVal infoType As LogLevel, ByVal msg As String, Optional ByVal displayDate As Boolean = True)
        WriteInfoCore(infoType, msg, displayDate)
    End Sub

    ''' <summary>
    ''' With displayDate, the line is prefixed by local time and level, e.g. "&lt;time&gt; (error):
    ''' msg". Debug-level lines skip Trace but still reach the debug window.
    ''' </summary>
    Private Shared Sub WriteInfoCore(ByVal infoType As LogLevel, ByVal msg As String, Optional ByVal displayDate As Boolean = True)
        Dim strMsgs As String = ""

        If displayDate Then

            strMsgs += Now.ToString()


            If infoType = LogLevel.kInfoTrace Then
                strMsgs += " (trace): "
            ElseIf infoType = LogLevel.kInfoDebug Then
                strMsgs += " (debug): "
            ElseIf infoType = LogLevel.kInfoError Then
                strMsgs += " (error): "
            Else
                strMsgs += " (other): "
            End If

        End If

        strMsgs += msg


        If infoType <> LogLevel.kInfoDebug Then
            Trace.WriteLine(strMsgs)
            Trace.Flush()
        End If


        SendToDebugWindow(strMsgs)

    End Sub
    Public Shared Function FormatText(ByVal [property] As String) As String
        Return ""
    End Function

    ''' <summary>
    ''' Appends one line under c:\1\; On Error Resume Next drops the line silently if the folder is
    ''' missing or the file is locked. A line is a millisecond timestamp (or a space when timeFirst
    ''' is False), then postfix, a space and o.ToString().
    ''' </summary>
    Public Shared Sub WriteCaxLog(Optional ByVal o As Object = "", Optional ByVal file As String = "ces_cax_log.txt", Optional ByVal timeFirst As Boolean = True, Optional ByVal postfix As String = "")
        On Error Resume Next
        Dim sw As New StreamWriter("c:\1\" & file, True)
        sw.WriteLine(IIf(timeFirst, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss:fff"), " ").ToString() & postfix & " " & o.ToString())
        sw.Close()
    End Sub

    ''' <summary>
    ''' Two collect-and-wait rounds, so objects released by finalizers in the first round are
    ''' reclaimed in the second.
    ''' </summary>
    Private Shared Sub CollectGarbage()
        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()
        System.GC.Collect()
        System.GC.WaitForPendingFinalizers()
    End Sub


    Public Shared Sub MarkLastTime()
        lastTicks = PreciseClock.GetPreciseNow().Ticks
    End Sub
    Public Shared Sub LogElapsedSeconds(Optional ByVal preMsg As String = "")


        Dim nowTicks As Long = PreciseClock.GetPreciseNow().Ticks
        ' Milliseconds divided by 1000 and formatted to three places: 1234.5678 ms logs as "1.235
        ' 秒". The clock is read again after writing, so the file write is left out of the next
        ' interval.
        Dim distFromLast As Decimal = (nowTicks - lastTicks) / 10000L
        WriteCaxLog(preMsg & " 花费  " & Format(distFromLast / 1000D, "0.000") & " 秒", "ces_cax_log.txt", True, "")
        lastTicks = PreciseClock.GetPreciseNow().Ticks


    End Sub
End Class
