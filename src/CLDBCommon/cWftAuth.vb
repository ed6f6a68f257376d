Namespace CLDBCommon
    ''' <summary>Who executes a task: the kind, the scopes (joined by or, or by and) and the roles.</summary>
    Public Class cWftAuth
        Public Property AuthType As CESEnum_wfAuthType = CESEnum_wfAuthType.ByScope
        ''' <summary>A CheckState value: 1 leaves out the users who already did the task.</summary>
        Public Property ExceptCom As Integer
        Public Property LogicAnd As Boolean
        Public Property Scopes As New cWftAuthScopes
        Public Property Roles As New cWftRoles
    End Class
End Namespace
