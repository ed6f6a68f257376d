Namespace CLDBCommon
    ''' <summary>Sort direction; the stored values are those of the order dropdowns (1 ascending, 2 descending).</summary>
    Public Enum CESEnum_OrdType
        Asc = 1
        esAsc = 1
        ESOT_ASC = 1
        Desc = 2
        esDesc = 2
        ESOT_DESC = 2
    End Enum
End Namespace
