Namespace CLDBCommon
    ''' <summary>What a template action does.</summary>
    Public Enum CESEnum_TmpActType
        Jump = 0
        JumpTo = 0
        NewRt = 1
        NewSheet = 1
        RuleExec = 2
        ExecIntersheetRule = 2
        Save = 3
        SaveAction = 3
        Print = 4
        PrintAction = 4
        CloseRt = 5
        CloseSheet = 5
        OpGroup = 6
    End Enum
End Namespace
