Namespace CLDBCommon
    ''' <summary>The standards that fill values (code books and the like), as StdBase.</summary>
    Public Class ESFillStdRepo
        Inherits ESStdRepoBase

        Public Function GetAll(ByVal filter As CESType_FilterDropdown) As ESFillStds
            ClearErr()
            Try
                Dim ids As String() = Split(filter.Ids, ",")
                Dim res As New ESFillStds
                res.AddRange(TemplateService.LoadStds(filter.stdType, False, 0, "", "").Where(Function(s) filter.Ids = "" OrElse ids.Contains(CStr(s.Id))))
                Return res
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function
    End Class
End Namespace
