Namespace CLDBCommon
    ''' <summary>What a number format is edited for.</summary>
    Public Enum CESEnum_DataFormat_Usefor
        RtFields = 0
        RuleFields = 1
        DataDict2 = 2
    End Enum
End Namespace
