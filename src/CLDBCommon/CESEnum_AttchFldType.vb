Namespace CLDBCommon
    ''' <summary>Kind of an attached field: computed from an expression, or joined from another table.</summary>
    Public Enum CESEnum_AttchFldType
        Compute = 1
        AutoCal = 1
        JoinCondField = 2
    End Enum
End Namespace
