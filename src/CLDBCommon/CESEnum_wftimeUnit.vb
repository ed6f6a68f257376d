Namespace CLDBCommon
    ''' <summary>Unit of a deadline or reminder span (the order of the dialog's unit lists).</summary>
    Public Enum CESEnum_wftimeUnit
        Wftu_Week = 3
        Minute = 3
        Wftu_Month = 4
        Second = 4
    End Enum
End Namespace
