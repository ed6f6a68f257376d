Namespace CLDBCommon
    ''' <summary>Part kinds of an auto-id; the values are those of the part-type dropdown of the auto-id editor.</summary>
    Public Enum CESEnum_IdPartType
        None = 0
        FixText = 1
        SysVar = 2
        SystemVar = 2
        YmdStyle = 3
        YMDVar = 3
        NumLen = 4
        AutoId = 4
        VariableHead = 5
        BindRtfFldId = 5
    End Enum
End Namespace
