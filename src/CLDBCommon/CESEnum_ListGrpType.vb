Namespace CLDBCommon
    ''' <summary>How a standard list groups its rows: not at all, by one of its own fields, or by a tree.</summary>
    Public Enum CESEnum_ListGrpType
        NoClass = 0
        SelfClass = 1
        RelaClass = 2
    End Enum
End Namespace
