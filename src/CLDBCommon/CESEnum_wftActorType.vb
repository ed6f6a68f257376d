Namespace CLDBCommon
    ''' <summary>Who a defined-actor or field scope names: the user by name, the starter, the sender.</summary>
    Public Enum CESEnum_wftActorType
        eName = 0
        eStarter = 1
        eSender = 2
    End Enum
End Namespace
