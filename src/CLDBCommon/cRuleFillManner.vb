Namespace CLDBCommon
    ''' <summary>How a query rule fills its destination table: as one record (simple) or row by row.</summary>
    Public Class cRuleFillManner
        Public DestTabStyle As CESEnum_TabStyle
    End Class
End Namespace
