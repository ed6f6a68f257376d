Option Compare Text

Namespace ClESRule
    ''' <summary>Rewrites expressions when the tables (and fields) they name are renamed.</summary>
    Public Class CESExpresstion
        ''' <summary>
        ''' The expression with its table names changed by dtMap ("old:new,..."; "A.x" becomes
        ''' "B.x" for "A:B") and whole field names by dfMap ("A.x:A.y,..."). Quoted text is left as it is.
        ''' </summary>
        Public Function ChangeExpWithNewDtDfNames(ByVal dtMap As String, ByVal dfMap As String, ByVal exp As String) As String
            If String.IsNullOrEmpty(exp) Then Return exp
            Dim dts As Dictionary(Of String, String) = ParseMap(dtMap), dfs As Dictionary(Of String, String) = ParseMap(dfMap)
            Dim sb As New Text.StringBuilder
            Dim i As Integer = 0
            Do While i < exp.Length
                Dim c As Char = exp(i)
                Dim st As Integer = i
                If c = "'"c OrElse c = """"c Then
                    i = exp.IndexOf(c, i + 1)
                    i = If(i < 0, exp.Length, i + 1)
                    sb.Append(exp, st, i - st)
                ElseIf Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse AscW(c) > 127 Then
                    Do While i < exp.Length AndAlso (Char.IsLetterOrDigit(exp(i)) OrElse exp(i) = "_"c OrElse exp(i) = "."c OrElse AscW(exp(i)) > 127)
                        i += 1
                    Loop
                    Dim name As String = exp.Substring(st, i - st)
                    If dfs.ContainsKey(name) Then
                        name = dfs(name)
                    Else
                        Dim parts() As String = name.Split("."c)
                        For k As Integer = 0 To parts.Length - 2
                            If dts.ContainsKey(parts(k)) Then parts(k) = dts(parts(k))
                        Next
                        name = String.Join(".", parts)
                    End If
                    sb.Append(name)
                Else
                    sb.Append(c)
                    i += 1
                End If
            Loop
            Return sb.ToString()
        End Function

        Private Shared Function ParseMap(ByVal map As String) As Dictionary(Of String, String)
            Dim r As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each it As String In Split(If(map, ""), ",")
                Dim k As Integer = it.IndexOf(":"c)
                If k > 0 Then r(Trim(it.Substring(0, k))) = Trim(it.Substring(k + 1))
            Next
            Return r
        End Function
    End Class
End Namespace
