Namespace CLDBCommon
    ''' <summary>Reminder of a task: none, once, or repeated.</summary>
    Public Enum CESEnum_wfrmdManner
        NoReminded = 0
        eNone = 0
        Reminded = 1
        RepeatReminded = 2
    End Enum
End Namespace
