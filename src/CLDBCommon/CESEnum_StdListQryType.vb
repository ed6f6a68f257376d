Namespace CLDBCommon
    ''' <summary>Default match of a standard list's search box.</summary>
    Public Enum CESEnum_StdListQryType
        DefaultLike = 0
        DefaultEqual = 1
    End Enum
End Namespace
