Namespace CLDBCommon
    ''' <summary>Which rules a repository reads: those of the forms rtIds (comma list) of one family.</summary>
    Public Class CESType_FilterRule
        Public rtIds As String = ""
        Public SuperRuleType As Enum_SuperRuleType = Enum_SuperRuleType.SRT_undefined
        ''' <summary>Disabled rules too (rules here have no disabled state, so every rule is listed either way).</summary>
        Public ContainDisabled As Boolean
    End Class
End Namespace
