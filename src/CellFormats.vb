' Turns the cell-format enums into display strings for a format settings screen. The Get*Text
' functions return localized names through DpiScaler.LocalizeText, and the Get*Sample functions
' return fixed literal samples. FormatNumber, FormatDate and FormatTime build live previews from
' one constant value: 1234, or the moment 2001/3/14 13:30:55. FormatDate uses GetMonthAbbreviation
' for its English month form. The functions share no state and can be called in any order, and
' Option Compare Text makes string comparisons in the file case-insensitive.
Option Compare Text

Module CellFormats
    ''' <summary>
    ''' Every enum here starts at 1, and no Select Case below has a Case Else. A value outside the
    ''' listed members therefore falls through and yields an empty string.
    ''' </summary>
    Friend Enum CellDataType '数值单元格常规结果串
        Normal = 1              '常规
        Numerial = 2                 '数值
        DateTime = 3              '日期
        Time = 4 '时间
        Custom = 5 '自定义
    End Enum

    Friend Enum NumberFormat
        Format1 = 1
        Format2 = 2
        Format3 = 3
        Format4 = 4
        Format5 = 5
    End Enum
    Friend Enum DateFormat
        Format1 = 1
        Format2 = 2
        Format3 = 3
        Format4 = 4
        Format5 = 5
        Format6 = 6
        Format7 = 7
        Format8 = 8
        Format9 = 9
    End Enum
    Friend Enum TimeFormat
        Format1 = 1
        Format2 = 2
        Format3 = 3
        Format4 = 4
        Format5 = 5
        Format6 = 6
        Format7 = 7
        Format8 = 8
    End Enum

    Friend Enum CellAlignment '文字对齐方式
        MiddleLeft = 1
        MiddleCenter = 2
        MiddleRight = 3
    End Enum

    Friend Enum FontStyle2
        Normal = 1
        Italic = 2
        Bold = 3
        BoldAndItalic = 4
    End Enum

    '不同的数字格式在不同的单元格的格式表示不进行统一,防止不同引用处数值不同致混乱
    Friend Function GetCellTypeText(ByRef ft As CellDataType) As String
        Dim s As String = ""
        Select Case ft
            Case CellDataType.Normal
                ' Normal uses resource key R60817, the same key GetFontStyleText uses for
                ' FontStyle2.Normal, so one translation serves both.
                s = DpiScaler.LocalizeText("R60817", "常规")
            Case CellDataType.Numerial
                s = DpiScaler.LocalizeText("R60818", "数值")
            Case CellDataType.DateTime
                s = DpiScaler.LocalizeText("R60819", "日期")
            Case CellDataType.Time
                s = DpiScaler.LocalizeText("R60820", "时间")
            Case CellDataType.Custom
                s = DpiScaler.LocalizeText("R21463", "自定义")
        End Select
        GetCellTypeText = s
    End Function

    Friend Function GetNumberFormatSample(ByRef ft As NumberFormat) As String
        ' The samples are fixed literals and ignore the separator and decimal settings that
        ' FormatNumber applies. Format2 and Format3 share "(1234.00)", and Format1 and Format5
        ' share "-1234.00"; in each pair the styles differ only in the colour FormatNumber
        ' returns.
        Dim s As String = ""
        Select Case ft
            Case NumberFormat.Format1
                s = "-1234.00"
            Case NumberFormat.Format2
                s = "(1234.00)"
            Case NumberFormat.Format3
                s = "(1234.00)"
            Case NumberFormat.Format4
                s = "1234.00"
            Case NumberFormat.Format5
                s = "-1234.00"
        End Select
        GetNumberFormatSample = s
    End Function

    Friend Function GetDateFormatSample(ByRef ft As DateFormat) As String
        ' Returns fixed sample text only; FormatDate renders the matching preview from a real
        ' date.
        Dim s As String = ""
        Select Case ft
            Case DateFormat.Format1
                s = "2001/3/14"
            Case DateFormat.Format2
                s = "01/3/14"
            Case DateFormat.Format3
                s = "3/14"
            Case DateFormat.Format4
                s = "3/14/01"
            Case DateFormat.Format5
                s = "14-Mar-01"
            Case DateFormat.Format6
                s = "2001年3月14日"
            Case DateFormat.Format7
                s = "2001/3/14 13:30:55"
            Case DateFormat.Format8
                s = "2018/1"
            Case DateFormat.Format9
                s = "2018年1月"
        End Select
        GetDateFormatSample = s
    End Function
    Friend Function GetTimeFormatSample(ByRef ft As TimeFormat) As String
        Dim s As String = ""
        Select Case ft
            Case TimeFormat.Format1
                s = "13:30"
            Case TimeFormat.Format2
                s = "1:30 PM"
            Case TimeFormat.Format3
                s = "13:30:55"
            Case TimeFormat.Format4
                s = "1:30:55 PM"
            Case TimeFormat.Format5
                s = "13时30分"
            Case TimeFormat.Format6
                s = "13时30分55秒"
            Case TimeFormat.Format7
                s = "下午 1:30"
            Case TimeFormat.Format8
                s = "下午 1:30:55"
        End Select
        GetTimeFormatSample = s
    End Function

    Friend Function GetAlignmentText(ByRef ft As CellAlignment) As String
        Dim s As String = ""
        Select Case ft
            Case CellAlignment.MiddleLeft
                s = DpiScaler.LocalizeText("R60821", "靠左")
            Case CellAlignment.MiddleCenter
                s = DpiScaler.LocalizeText("R60822", "居中")
            Case CellAlignment.MiddleRight
                s = DpiScaler.LocalizeText("R60823", "靠右")
        End Select
        GetAlignmentText = s
    End Function

    Friend Function GetFontStyleText(ByRef ft As FontStyle2) As String
        Dim s As String = ""
        Select Case ft
            Case FontStyle2.Normal
                s = DpiScaler.LocalizeText("R60817", "常规")
            Case FontStyle2.Italic
                s = DpiScaler.LocalizeText("R60824", "倾斜")
            Case FontStyle2.Bold
                s = DpiScaler.LocalizeText("R60825", "加粗")
            Case FontStyle2.BoldAndItalic
                s = DpiScaler.LocalizeText("R60826", "加粗 倾斜")
        End Select
        GetFontStyleText = s
    End Function

    Friend Function FormatNumber(ft As NumberFormat, blnSeparator As Boolean, intDecimal As Integer, ByRef ft1 As System.Drawing.Color) As String
        ' Builds a preview of 1234 with intDecimal fractional digits and applies the chosen
        ' negative style, returning the text colour through ft1.
        Dim rtStr As String = ""
        Dim Sdecimal As String
        Dim i As Integer
        Dim sformat As String
        Sdecimal = ""
        ' The fraction is the digits 1, 2, 3 and so on concatenated. For example, intDecimal = 2
        ' gives Sdecimal "12" and rtStr "1234.12". With blnSeparator the pattern is "###,##0.00",
        ' so the result is "1,234.12" under a culture that groups with commas.
        For i = 1 To intDecimal
            Sdecimal = Sdecimal & i
        Next
        rtStr = "1234" & IIf(intDecimal > 0, "." & Sdecimal, "")
        sformat = ""
        ' When intDecimal is 0 or negative, no fractional part is added and the pattern is just
        ' "0" or "###,##0".
        If intDecimal > 0 Then sformat = "." & StrDup(intDecimal, "0")
        If blnSeparator = True Then
            sformat = "###,##0" & sformat
        Else
            sformat = "0" & sformat
        End If
        ' Parsing with the invariant culture reads the "." in rtStr as a decimal point on any
        ' system. ToString without a provider then formats with the current culture's separators.
        rtStr = Double.Parse(rtStr, System.Globalization.CultureInfo.InvariantCulture).ToString(sformat)
        ' Format1 and Format5 prefix a minus sign, Format2 and Format3 wrap the number in
        ' parentheses, and Format4 keeps it plain. Format1 and Format2 are black and the rest red.
        ' An unmatched value leaves the text unsigned and ft1 unchanged.
        Select Case ft
            Case NumberFormat.Format1
                rtStr = "-" & rtStr
                ft1 = Drawing.Color.Black
            Case NumberFormat.Format2
                rtStr = "(" & rtStr & ")"
                ft1 = Drawing.Color.Black
            Case NumberFormat.Format3
                rtStr = "(" & rtStr & ")"
                ft1 = Drawing.Color.Red
            Case NumberFormat.Format4
                ft1 = Drawing.Color.Red
            Case NumberFormat.Format5
                rtStr = "-" & rtStr
                ft1 = Drawing.Color.Red
        End Select
        FormatNumber = rtStr
    End Function

    Friend Function FormatDate(ft As DateFormat) As String
        Dim rtStr As String = "2001/3/14 13:30:55"
        ' Every branch formats this same fixed moment, which CDate parses under the current
        ' culture.
        Dim dte As Date = CDate(rtStr)
        Select Case ft
            Case DateFormat.Format1
                ' yyyy/M/dd drops the month's leading zero and keeps two day digits, giving
                ' 2001/3/14.
                rtStr = Format(dte, "yyyy/M/dd")
            Case DateFormat.Format2
                rtStr = Format(dte, "yy/M/dd")
            Case DateFormat.Format3
                rtStr = Format(dte, "M/dd")
            Case DateFormat.Format4
                rtStr = Format(dte, "M/dd/yy")
            Case DateFormat.Format5
                ' Building the month from GetMonthAbbreviation, rather than from a
                ' culture-dependent month pattern, keeps it English whatever the culture:
                ' 14-Mar-01.
                rtStr = Format(dte, "dd") & "-" & GetMonthAbbreviation(dte.Month) & "-" & Format(dte, "yy")
            Case DateFormat.Format6
                rtStr = Format(dte, "yyyy年M月dd日")
            Case DateFormat.Format7
                rtStr = Format(dte, "yyyy/M/dd H:mm:ss") '2001/3/14 13:30:55
            Case DateFormat.Format8
                rtStr = Format(dte, "yyyy/M")
            Case DateFormat.Format9
                rtStr = Format(dte, "yyyy年M月")
        End Select
        FormatDate = rtStr
    End Function

    Friend Function FormatTime(ft As TimeFormat) As String
        Dim rtStr As String = "2001/3/14 13:30:55"

        Dim EnglishSwitzerland As New System.Globalization.CultureInfo("en-GB", True)
        Dim ChinaCh As New System.Globalization.CultureInfo("zh-CN", True)

        Dim dte As Date = CDate(rtStr)
        Select Case ft
            Case TimeFormat.Format1
                ' H is the 24-hour form and h the 12-hour form, so 13:30 prints as "13:30" here
                ' but as "1:30" in the h branches.
                rtStr = Format(dte, "H:mm")
            Case TimeFormat.Format2
                ' The AM/PM and 上午/下午 markers come from dte.Hour, not from a culture's
                ' designators. Hour 13 is 12 or more, so Format2 yields "1:30 PM" and Format7 "下午
                ' 1:30".
                rtStr = Format(dte, "h:mm") & " " & IIf(dte.Hour >= 12, "PM", "AM")
            Case TimeFormat.Format3
                rtStr = Format(dte, "H:mm:ss")
            Case TimeFormat.Format4
                rtStr = Format(dte, "h:mm:ss") & " " & IIf(dte.Hour >= 12, "PM", "AM")
            Case TimeFormat.Format5
                rtStr = Format(dte, "H时mm分")
            Case TimeFormat.Format6
                rtStr = Format(dte, "H时mm分ss秒")
            Case TimeFormat.Format7
                rtStr = IIf(dte.Hour >= 12, "下午", "上午") & " " & Format(dte, "h:mm")
            Case TimeFormat.Format8
                rtStr = IIf(dte.Hour >= 12, "下午", "上午") & " " & Format(dte, "h:mm:ss")
        End Select

        FormatTime = rtStr
    End Function
    '根据回退的月份返回其英文短名称
    Friend Function GetMonthAbbreviation(mth As Integer) As String
        ' Any month outside 1 to 12, including 0, returns an empty string.
        Dim rtStr As String = ""
        Select Case mth
            Case 1
                rtStr = "Jan"
            Case 2
                rtStr = "Feb"
            Case 3
                rtStr = "Mar"
            Case 4
                rtStr = "Apr"
            Case 5
                rtStr = "May"
            Case 6
                rtStr = "Jun"
            Case 7
                rtStr = "Jul"
            Case 8
                rtStr = "Aug"
            Case 9
                rtStr = "Sep"
            Case 10
                rtStr = "Oct"
            Case 11
                rtStr = "Nov"
            Case 12
                rtStr = "Dec"
        End Select
        GetMonthAbbreviation = rtStr
    End Function
End Module
