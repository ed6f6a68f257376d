Namespace CLDBCommon
    ''' <summary>What a code or relation tree sorts its nodes by (the index of the order-by dropdown).</summary>
    Public Enum CESEnum_TreeOrderBy
        esNull = 0
        esCode = 1
        esDisp = 2
    End Enum
End Namespace
