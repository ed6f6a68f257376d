Namespace CLDBCommon
    ''' <summary>A rule of the template that a task runs.</summary>
    Public Class CESType_wftRule
        Public Property RuleId As Integer
        Public Property RuleName As String = ""
        Public Property RuleType As Integer
        Public Property RuleOp As String = ""
    End Class
End Namespace
