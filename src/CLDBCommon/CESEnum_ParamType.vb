Namespace CLDBCommon
    ''' <summary>Data type of a Word template's parameter.</summary>
    Public Enum CESEnum_ParamType
        [String] = 0
        Number = 1
        [Date] = 2
    End Enum
End Namespace
