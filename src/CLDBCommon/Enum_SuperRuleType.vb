Namespace CLDBCommon
    ''' <summary>The family of a rule a filter asks for: all, query rules (提数), or the others.</summary>
    Public Enum Enum_SuperRuleType
        SRT_undefined = 0
        SRT_Query = 1
        SRT_Update = 2
    End Enum
End Namespace
