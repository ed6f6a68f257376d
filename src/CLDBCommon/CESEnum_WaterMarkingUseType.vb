Namespace CLDBCommon
    ''' <summary>Watermark of a template: none, the system's, or its own.</summary>
    Public Enum CESEnum_WaterMarkingUseType
        NoneMark = 0
        CtlMark = 1
        UserMark = 2
    End Enum
End Namespace
