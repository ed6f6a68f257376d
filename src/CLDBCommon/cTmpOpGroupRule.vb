Namespace CLDBCommon
    ''' <summary>One rule of an operation group, run in OrdNo order.</summary>
    Public Class cTmpOpGroupRule
        Public RuleId As Integer
        Public RuleType As Integer
        Public OrdNo As Integer
        Public UpdTime As Date
    End Class
End Namespace
