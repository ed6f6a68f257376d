Namespace CLDBCommon
    ''' <summary>Declarations written as CESDeclare.X; the module's members are reachable unqualified too.</summary>
    Public Module CESDeclare
        ''' <summary>A workflow's own access entry is given to a role or to a user.</summary>
        Public Enum CESEnum_WfAuthBy
            role = 0
            user = 1
        End Enum
    End Module
End Namespace
