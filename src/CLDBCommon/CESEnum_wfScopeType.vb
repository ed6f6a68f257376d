Namespace CLDBCommon
    ''' <summary>Kind of an executor scope, in the order of the task dialog's four boxes.</summary>
    Public Enum CESEnum_wfScopeType
        RoleInGroup = 0
        WfScope_Roles = 0
        eRole = 0
        DefinedActors = 1
        WfScope_Stations = 1
        eActor = 1
        RtfMeans = 2
        WfScope_Rtfld = 2
        eField = 2
        Users = 3
        WfScope_Users = 3
    End Enum
End Namespace
