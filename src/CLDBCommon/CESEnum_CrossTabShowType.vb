Namespace CLDBCommon
    ''' <summary>How a cross table shows its data: one value a cell (by its headers) or one group (with totals).</summary>
    Public Enum CESEnum_CrossTabShowType
        OneData = 0
        etsHeader = 0
        OneGroup = 1
        etsStatistic = 1
    End Enum
End Namespace
