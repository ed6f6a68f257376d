Namespace CLDBCommon
    ''' <summary>Totals of a cross table: none, by rows (average), by columns (sum), or both.</summary>
    Public Enum CESEnum_StatisticType
        etstNone = 0
        RowOnly = 1
        etstAvg = 1
        ColOnly = 2
        etstSum = 2
        RowCol = 3
    End Enum
End Namespace
