Namespace CLDBCommon
    ''' <summary>How several executors of one task work: any one of them, all together (countersign), or in turn.</summary>
    Public Enum CESEnum_wftaskCoManner
        WftCom_All = 0
        AppMerge = 0
        WftCom_One = 1
        LastAppMerge = 1
        eTogether = 1
        WftCom_Circle = 2
        AppMergeAndLastAppMerge = 2
        eInturn = 2
    End Enum
End Namespace
