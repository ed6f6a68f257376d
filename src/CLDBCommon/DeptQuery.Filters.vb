Namespace CLDBCommon
    Partial Public Class DeptQuery
        ''' <summary>The data tables of template rtId (id or name) without their fields; empty when none.</summary>
        Public Shared Function GetRtTables(ByVal rtId As String) As ESRtTables
            Dim repo As New ESRtTableRepo
            repo.Connect(SessionContext.ConnState)
            Dim tabs As ESRtTables = repo.GetAll(rtId, False)
            If tabs Is Nothing Then Throw New ApplicationException(repo.ErrDescription)
            Return tabs
        End Function
    End Class
End Namespace
