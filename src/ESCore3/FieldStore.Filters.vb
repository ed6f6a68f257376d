Namespace ESCore3
    Partial Public Class FieldStore
        ''' <summary>
        ''' Writes the stored picture or attached file of key relNo (es_case_pic) into the temp folder
        ''' and gives its local path; "" when there is none. style is not needed to find it.
        ''' </summary>
        Public Function picToLocal(ByVal relNo As String, ByVal style As Integer) As String
            Dim repo As New ESCasePic
            repo.Connect(SessionContext.ConnState)
            Dim files = repo.GetThumbAndOriToLocal(relNo, IO.Path.Combine(IO.Path.GetTempPath(), "ObtaTor", "pic"), True)
            ErrNumber = repo.ErrNumber : ErrDescription = repo.ErrDescription
            If Not files.ContainsKey(relNo) Then Return ""
            Return If(files(relNo).Item2 <> "", files(relNo).Item2, files(relNo).Item1)
        End Function
    End Class
End Namespace
