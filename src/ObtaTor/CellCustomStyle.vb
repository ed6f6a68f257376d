Namespace ObtaTor
    ''' <summary>
    ''' Reads a custom number format ("#,##0.00;[Red]-#,##0.00"): up to four sections split by
    ''' ";" outside quotes and brackets. args gets "sections", and for the first section
    ''' "decimals", "thousands" and "percent"; errMsg is set when the format cannot be used.
    ''' </summary>
    Friend Class CellCustomStyle
        Public Sub AnalysisFormat(ByVal fmt As String, ByVal args As Hashtable, ByRef errMsg As String)
            errMsg = ""
            Dim sections As New List(Of String), cur As New Text.StringBuilder
            Dim inQuote As Boolean, inBracket As Boolean, i As Integer = 0
            Do While i < fmt.Length
                Dim ch As Char = fmt(i)
                If ch = "\"c AndAlso Not inQuote Then
                    If i + 1 >= fmt.Length Then errMsg = fmt : Exit Sub
                    cur.Append(ch).Append(fmt(i + 1)) : i += 2 : Continue Do
                End If
                If ch = """"c AndAlso Not inBracket Then inQuote = Not inQuote
                If Not inQuote Then
                    If ch = "["c Then
                        If inBracket Then errMsg = fmt : Exit Sub
                        inBracket = True
                    ElseIf ch = "]"c Then
                        If Not inBracket Then errMsg = fmt : Exit Sub
                        inBracket = False
                    ElseIf ch = ";"c AndAlso Not inBracket Then
                        sections.Add(cur.ToString()) : cur.Clear() : i += 1 : Continue Do
                    End If
                End If
                cur.Append(ch) : i += 1
            Loop
            sections.Add(cur.ToString())
            If inQuote OrElse inBracket OrElse sections.Count > 4 Then errMsg = fmt : Exit Sub
            For Each s As String In sections
                Dim plain As String = Text.RegularExpressions.Regex.Replace(s, "\[[^\]]*\]|""[^""]*""|\\.", "")
                If plain.Split("."c).Length > 2 Then errMsg = fmt : Exit Sub
            Next
            Dim first As String = Text.RegularExpressions.Regex.Replace(sections(0), "\[[^\]]*\]|""[^""]*""|\\.", "")
            Dim dot As Integer = first.IndexOf("."c)
            args("sections") = sections.Count
            args("decimals") = If(dot < 0, 0, first.Substring(dot + 1).Count(Function(c) c = "0"c OrElse c = "#"c OrElse c = "?"c))
            args("thousands") = first.Contains(",")
            args("percent") = first.Contains("%")
        End Sub
    End Class
End Namespace
