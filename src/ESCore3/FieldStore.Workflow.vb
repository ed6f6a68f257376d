Namespace ESCore3
    Partial Public Class FieldStore
        ''' <summary>Removes the workflow of template rtId (tasks, routes, drawing); True when none is left.</summary>
        Public Function RemoveWf(ByVal rtId As String) As Boolean
            Dim repo As New CLDBCommon.cWorkflowRepo
            repo.Connect(SessionContext.ConnState)
            If repo.Remove(rtId) Then Return True
            ErrNumber = repo.ErrNumber : ErrDescription = repo.ErrDescription
            Return False
        End Function
    End Class
End Namespace
