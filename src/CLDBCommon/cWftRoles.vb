Namespace CLDBCommon
    ''' <summary>Roles that may execute a task.</summary>
    Public Class cWftRoles
        Inherits List(Of CESType_wftRole)
    End Class
End Namespace
