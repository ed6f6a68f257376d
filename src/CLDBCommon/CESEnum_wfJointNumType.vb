Namespace CLDBCommon
    ''' <summary>The number of a countersign route as a count or a percentage.</summary>
    Public Enum CESEnum_wfJointNumType
        JointNumType_Num = 0
    End Enum
End Namespace
