Namespace CLDBCommon
    ''' <summary>One way of finding the executors of a task (roles, actors, field values or users).</summary>
    Public Class CESType_wftAuthScope
        Public Property ScopeType As CESEnum_wfScopeType
        Public Property RoleDisp As String = ""
        Public Property ActorType As Integer
        ''' <summary>Digits 0-3 of the relations ticked for defined actors, e.g. "0,2".</summary>
        Public Property Relation As String = ""
        Public Property RtfIds As String = ""
        Public Property RtfMeaning As Integer
        Public Property UserIds As String = ""
    End Class
End Namespace
