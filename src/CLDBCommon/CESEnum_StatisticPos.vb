Namespace CLDBCommon
    ''' <summary>Where a cross table puts its totals: beside the data (right) or below it.</summary>
    Public Enum CESEnum_StatisticPos
        Right = 0
        etspLeft = 0
        Down = 1
        etspTop = 1
    End Enum
End Namespace
