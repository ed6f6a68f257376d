Namespace CLDBCommon
    ''' <summary>The rules of an operation group.</summary>
    Public Class cTmpOpGroupRules
        Inherits List(Of cTmpOpGroupRule)
    End Class
End Namespace
