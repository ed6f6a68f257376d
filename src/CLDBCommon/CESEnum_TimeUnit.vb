Namespace CLDBCommon
    ''' <summary>Unit of the timed-save interval.</summary>
    Public Enum CESEnum_TimeUnit
        TimeUnit_sec = 0
        TimeUnit_min = 1
    End Enum
End Namespace
