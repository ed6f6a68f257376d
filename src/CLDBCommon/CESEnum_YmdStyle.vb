Namespace CLDBCommon
    ''' <summary>Date formats an auto-id part can hold (values of the editor's dropdown).</summary>
    Public Enum CESEnum_YmdStyle
        YYMM = 1
        YYYYMM = 2
        YYMMDD = 3
        YYYYMMDD = 4
        YY = 5
        YYYY = 6
        MMDD = 7
    End Enum
End Namespace
