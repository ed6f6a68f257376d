Imports System.Runtime.InteropServices

''' <summary>
''' DateTime values driven by the performance counter and anchored once to DateTime.Now; later
''' changes to the system clock do not affect them.
''' </summary>
Class PreciseClock
    Private Shared counterFrequency As Long = 0
    Private Shared startOffset As Long = 0

    Private Sub New()
    End Sub
#Region "win api"
    <DllImport("kernel32.dll", EntryPoint:="QueryPerformanceCounter")> _
    Public Shared Function QueryPerformanceCounter(ByRef lpPerformanceCount As Long) As [Boolean]
    End Function
    <DllImport("kernel32.dll", EntryPoint:="QueryPerformanceFrequency")> _
    Public Shared Function QueryPerformanceFrequency(ByRef lpFrequency As Long) As [Boolean]
    End Function
#End Region

    '高精度计時(Hardware Frequency Counter)
    Private Shared Function GetCounterTicks() As Long
        Dim frequency As Long = counterFrequency
        ' counterFrequency 0 means not yet queried; -1 means no counter is available.
        If frequency = 0 Then
            If QueryPerformanceFrequency(frequency) Then
                counterFrequency = frequency
            Else
                ' No Win32 Frequency counter available.
                counterFrequency = -1
            End If
        End If

        If counterFrequency = -1 Then
            Return CLng(System.Environment.TickCount) * 10000
        End If

        Dim tick As Long = 0
        QueryPerformanceCounter(tick)

        ' tick / frequency is seconds; ×1000 × 10000 turns it into 100-ns ticks, in Double to
        ' avoid Long overflow. At 10,000,000 Hz a count of 25,000,000 gives 25,000,000 ticks, 2.5
        ' s.
        Return CLng((tick * 1000.0 * TimeSpan.TicksPerMillisecond) / frequency)
    End Function


    Friend Shared Function GetPreciseNow() As DateTime
        Dim currentTime As DateTime
        Dim currentStartTime As Long

        ' If were using the QueryFrequencyCounter, calculate and save 
        ' the current start time.
        If startOffset = 0 Then
            currentStartTime = GetCounterTicks()

            ' To avoid using any floating point code, we need to work mostly 
            ' in ticks (100 nanosecond periods). However, because 
            ' QueryPerformanceCounter is returning a number that starts from
            ' zero whenever you first load the progam or computer, we need to
            ' scale that to figure out the daily offset. So, we calculate 
            ' the current date or time and check what the system says
            ' it is for that time from the timer and set a base offset.

            currentTime = DateTime.Now
            ' Offset plus counter ticks reproduces the current time; an offset of 0 means the
            ' clock is not yet anchored.
            startOffset = currentTime.Ticks - currentStartTime

            Return currentTime
        Else
            ' We base all our values based on the values in our starting 
            ' code. To get the current time, we add the current offset 
            ' to the start frame data.  No need for the timer code 
            ' again. 
            Return New DateTime(startOffset + GetCounterTicks())
        End If

    End Function
End Class
