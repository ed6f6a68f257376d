Namespace CLDBCommon
    ''' <summary>What the values of a field scope's field name: users by name.</summary>
    Public Enum CESEnum_wftActorType
        eName = 0
    End Enum
End Namespace
