' Helpers for turning Excel date serial numbers into text and back, for checking values and
' characters, and for opening files. FormatExcelTime and ToExcelSerial are inverses that share one
' day-count rule, including Excel's phantom 1900-02-29 at serial 60. OpenFileInShell first hands
' .xls/.xlsx files to fOpenExcelIfXls, which starts Excel or WPS directly. Other files go to
' ShellExecute, and when no program is associated the Open With dialog is shown. Option Compare
' Text makes string comparisons here case-insensitive, so ".XLS" matches ".xls".
Option Compare Text
Imports System.IO
Imports ObtaTor

''' <summary>格式化及转换类，用于处理数据转换，及EXCEL 相关操作等
''' </summary>
Friend Module ExcelFileHelper
    ''' <summary>
    ''' Show command passed to ShellExecute: the target opens in its default window state.
    ''' </summary>
    Private Const SW_SHOWDEFAULT As Integer = 10
    ''' <summary>
    ''' ShellExecute returns 31 when no application is associated with the file; OpenFileInShell
    ''' then falls back to the Open With dialog.
    ''' </summary>
    Private Const SE_ERR_NOASSOC As Integer = 31

    ' 
    ' 调用Win API 打开文件、文件夹等
    ' 
    Private Declare Unicode Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteW" _
    (ByVal p0 As IntPtr,
    ByVal p1 As String, ByVal p2 As String,
    ByVal p3 As String,
    ByVal p4 As String,
    ByVal p5 As Integer) As Integer


    ''' <summary>以字符形式(无.)获取EXCEL文件的扩展名
    ''' </summary>
    ''' <param name="av"></param>
    ''' <returns></returns>
    Public Function GetFileExtension(av As CESEnum_fileFormat) As String
        ' Any value other than the three listed falls to Case Else and yields "xls".
        Select Case av
            Case CESEnum_fileFormat.Xlsx
                Return "xlsx"
            Case CESEnum_fileFormat.Xlsm
                Return "xlsm"
            Case CESEnum_fileFormat.Xlsb
                Return "xlsb"
            Case Else
                Return "xls"
        End Select

    End Function


    ''' <summary>将文件名中的特殊字符替换为下划线，以免在MSGBOX或内容框中不正常显示
    ''' </summary>
    ''' <param name="sFileName"></param>
    ''' <returns></returns>
    Public Function SanitizeFileName(sFileName As String) As String

        ' Replaces each of the nine characters below with "_", so "a/b:c" becomes "a_b_c"; nothing
        ' is removed and the length stays the same.
        Dim str As String = sFileName
        str = Replace(str, "/", "_")
        str = Replace(str, "\", "_")
        str = Replace(str, ":", "_")
        str = Replace(str, "*", "_")
        str = Replace(str, "?", "_")
        str = Replace(str, "<", "_")
        str = Replace(str, ">", "_")
        str = Replace(str, "|", "_")
        str = Replace(str, """", "_")
        Return str

    End Function


    ''' <summary>将EXCEL 的数值日期 Y 转换为 yyyy-MM-dd H:m:s 形式的字符
    ''' </summary>
    ''' <param name="Y"></param>
    ''' <param name="T">为1时按年、月、日组合日期</param>
    ''' <param name="Tfmt">PureDate 时时间部分为0:0:0，PureTime 时日期部分为1899-12-30</param>
    ''' <returns></returns>
    Public Function FormatExcelTime(Y As Object, Optional ByVal T As Integer = 0, Optional Tfmt As CESEnum_TimeFmt = CESEnum_TimeFmt.DateOrTime) As String
        Dim sR As String
        Dim YMD As String
        Dim dblD As Double
        Dim dblT As Double

        If Not IsNumeric(Y) Then
            FormatExcelTime = ""
            Exit Function
        End If
        ' Negative serials and non-numeric input both give an empty string rather than a date.
        If Y < 0 Then
            FormatExcelTime = ""
            Exit Function
        End If


        Dim ThisSec As Int32 = 1000
        Dim ThisMin As Int32 = 60 * ThisSec
        Dim ThisHour As Int32 = 60 * ThisMin
        ' Holds 24 × 3,600,000 = 86,400,000, the milliseconds in one day; the fraction of Y is
        ' scaled by it below.
        Dim ThisWeek As Int32 = 24 * ThisHour

        Dim FDay As DateTime

        Dim H As Int32
        Dim M As Int32
        Dim S As Int32

        dblD = Int(Y)
        dblT = CDbl(Y) - dblD

        ' Serial 0 becomes -1 so that DateAdd moves back two days from 1900-01-01 and gives
        ' 1899-12-30.
        If dblD = 0 Then dblD = -1
        ' 实际数均在此基础上+1，如1900-01-03,实际的差是1

        '对于1900系统，1900-02-28是59.00000，下一天是60，但1900-2-29是60，这是因为EXCEL的一个BUG所致，其假定1900-02-29实际存在（是一个60的数）
        If dblD > 59 Then dblD = dblD - 1
        FDay = DateAdd("d", dblD - 1, #1/1/1900#)

        Dim s4defaultReturn As String

        If T = 1 Then
            YMD = Format(Year(FDay) & "-" & Month(FDay) & "-" & DateAndTime.Day(FDay), "yyyy-MM-dd")
        Else
            YMD = Format(FDay, "yyyy-MM-dd")
        End If


        ' With 61.5 the fraction 0.5 scales to 43,200,000 ms, so H = 12, M = 0, S = 0 and the
        ' result is "1900-03-01 12:0:0". The \ operator rounds its operands to whole numbers
        ' first, so a fraction very close to 1 can produce H = 24.
        H = (dblT * ThisWeek \ ThisHour)
        M = (dblT * ThisWeek - H * ThisHour) \ ThisMin
        S = (dblT * ThisWeek - H * ThisHour - M * ThisMin) \ ThisSec
        ' A rounded-up 24 hours rolls over to 0 on the following day.
        If H = 24 Then
            H = 0
            YMD = Format(CDate(YMD).AddDays(1), "yyyy-MM-dd")
        End If

        s4defaultReturn = H & ":" & M & ":" & S

        If Tfmt = CESEnum_TimeFmt.PureDate Then
            s4defaultReturn = "0:0:0"
        End If
        If Tfmt = CESEnum_TimeFmt.PureTime Then
            YMD = "1899-12-30"
        End If


        sR = YMD & " " & s4defaultReturn
        Return sR

    End Function

    ''' <summary>判断是否整数
    ''' </summary>
    ''' <param name="Y"></param>
    ''' <returns></returns>
    Public Function IsWholeNumber(Y) As Boolean

        Try
            If Not IsNumeric(Y) Then
                IsWholeNumber = False
                Exit Function
            End If

            ' CLng rounds, so "2.5" compares 2.5 with 2 and gives False; values too large for Long
            ' throw and are caught as False.
            IsWholeNumber = (CDbl(Y) = CLng(Y))
        Catch
            IsWholeNumber = False
        End Try

    End Function

    ''' <summary>判断是否日期
    ''' </summary>
    ''' <param name="Y"></param>
    ''' <returns></returns>
    Public Function IsDateValue(Y) As Boolean
        Try
            IsDateValue = IsDate(Y)
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>检查字符是否是数字 0～9 或退格键
    ''' </summary>
    Public Function IsNotDigitChar(c As Char) As Boolean
        ' Returns True for '0'–'9' (the characters between '/' and ':') and for backspace ChrW(8);
        ' every other character gives False.
        If c >= ":"c OrElse c <= "/"c Then
            If c <> ChrW(8) Then
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>将表示日期+时间的字符转为EXCEL 数值日期
    ''' </summary>
    ''' <param name="Str"></param>
    ''' <returns></returns>
    Public Function ToExcelSerial(Str As String) As Double
        Dim dtV1 As DateTime

        Dim r_Num As Double
        Dim dblT As Double

        Dim ThisSec As Int32 = 1000
        Dim ThisMin As Int32 = 60 * ThisSec
        Dim ThisHour As Int32 = 60 * ThisMin
        Dim ThisWeek As Int32 = 24 * ThisHour

        Dim H As Int32
        Dim M As Int32
        Dim S As Int32

        If Not IsDateValue(Str) Then
            ' Text that is not a date returns 0.
            Return r_Num
        End If
        dtV1 = CDate(Str)

        ' Counts days from 1900-01-01 as day 1. For 1900-03-01 the difference is 59, so r_Num =
        ' 60; the step below raises it to 61 to skip Excel's phantom 1900-02-29.
        r_Num = DateDiff("d", #1/1/1900#, dtV1, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1

        If r_Num < 0 Then r_Num = 0

        If r_Num > 59 Then
            r_Num = r_Num + 1
        End If


        H = Hour(dtV1)
        M = Minute(dtV1)
        S = Second(dtV1)

        ' The time of day as a fraction of 86,400,000 ms, rounded to ten decimals; 12:00:00 gives
        ' 0.5. Milliseconds of dtV1 are ignored.
        dblT = CDbl(Format(CLng(H * ThisHour + M * ThisMin + S * ThisSec) / ThisWeek, "0.0000000000"))

        ToExcelSerial = r_Num + dblT

    End Function

    ''' <summary>使用系统关联程序打开指定Uri,可以是FILE,URL等。一旦存在关联程序，则程序一定弹出
    ''' </summary>
    ''' <param name="sUri"></param>
    ''' <returns></returns>
    Public Function OpenFileInShell(sUri As String) As Boolean
        ' .xls/.xlsx files are handled by fOpenExcelIfXls, and ShellExecute is not reached for
        ' them.
        If fOpenExcelIfXls(sUri) Then Return True

        Dim r_long As Integer


        Dim lpCmdLine As String

        lpCmdLine = sUri
        r_long = ShellExecute(0, vbNullString, lpCmdLine, vbNullString, vbNullString, SW_SHOWDEFAULT)

        If r_long = 2 Then
            If lpCmdLine <> sUri Then
                If File.Exists(sUri) Then
                    System.Diagnostics.Process.Start(sUri)
                    Return True
                End If
            End If
        End If

        ' ShellExecute returns a value above 32 on success; lower values are error codes.
        If r_long > 32 Then Return True

        '网上搜索原因：
        '当我们在VB中调用Shell函数执行一条命令的时候可能会返回一个长度为31的错误消息：
        '“SHELL32 OpenAs_RunDLL no applications are associated with the specified file for this operation”
        If r_long = SE_ERR_NOASSOC Then
            Dim lpParameters As String

            ' rundll32 with OpenAs_RunDLL shows the system Open With dialog for sUri.
            lpParameters = "SHELL32 OpenAs_RunDLL " & sUri
            r_long = ShellExecute(0, "open", "rundll32.exe", lpParameters, vbNullString, SW_SHOWDEFAULT)
            If r_long > 32 Then Return True
        End If

        Return False

    End Function
    ''' <summary>若文件为Excel,强化打开，打开真正的可执行程序（不论是office还是wps）
    ''' </summary>
    ''' <param name="sfile"></param>
    ''' <returns></returns>
    Private Function fOpenExcelIfXls(sfile As String) As Boolean

        Try
            Dim sExt As String = System.IO.Path.GetExtension(sfile)

            ' Only .xls and .xlsx are matched, case-insensitively because of Option Compare Text;
            ' .xlsm and .xlsb return False and go to ShellExecute.
            If sExt = ".xls" Or sExt = ".xlsx" Then

                If SessionContext.PropSettings.IsWps Then
                    ' The path is wrapped in quotes so that paths containing spaces reach the
                    ' program as one argument.
                    Process.Start("ET", """" & sfile & """")

                    ' 避免调用WPS时只启动了一次而打开无效，等待其启动
                    Threading.Thread.Sleep(5000)
                Else
                    Process.Start("EXCEL", """" & sfile & """")
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            ' After the message box the function still returns True, so OpenFileInShell does not
            ' try ShellExecute for this file.
            MsgBox("open the excel file[" & sfile & "]occur exception:" & ex.Message)

        End Try
        Return True
    End Function
End Module
