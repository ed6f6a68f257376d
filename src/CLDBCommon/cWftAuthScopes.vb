Namespace CLDBCommon
    ''' <summary>Scopes of a task's executors.</summary>
    Public Class cWftAuthScopes
        Inherits List(Of CESType_wftAuthScope)
    End Class
End Namespace
