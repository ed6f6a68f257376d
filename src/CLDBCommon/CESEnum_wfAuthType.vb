Namespace CLDBCommon
    ''' <summary>How the executors of a task are given: 0 anyone (no scopes), else by the scopes.</summary>
    Public Enum CESEnum_wfAuthType
        eAll = 0
        NoAuth = 0
        WfAuth_None = 0
        SysList = 0
        Buzhouren = 0
        ByScope = 1
    End Enum
End Namespace
