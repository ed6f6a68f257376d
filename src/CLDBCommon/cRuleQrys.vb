Namespace CLDBCommon
    ''' <summary>Query rules in run order.</summary>
    Public Class cRuleQrys
        Inherits List(Of cRuleQry)
    End Class
End Namespace
