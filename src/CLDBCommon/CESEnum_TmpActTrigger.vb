Namespace CLDBCommon
    ''' <summary>What starts a template action.</summary>
    Public Enum CESEnum_TmpActTrigger
        Click = 0
    End Enum
End Namespace
