Namespace CLDBCommon
    ''' <summary>
    ''' A formula (rule) of a form: its kind, the operations it runs on (Op, a comma list of codes),
    ''' its place in the run order and whether it runs as VBA or hides its text.
    ''' </summary>
    Public Class cRuleBase
        ''' <summary>System variables a value can stand for (the number-format dialog offers them).</summary>
        Public Const cst_SysVar_currentDate As String = "{当前日期}"
        Public Const cst_SysVar_BeforeYestoday As String = "{前天}"
        Public Property RuleId As String = ""
        Public Property RuleName As String = ""
        Public Property RuleType As ClESRule.Enum_RuleType
        Public Property RuleDesc As String = ""
        Public Property Op As String = ""
        Public Property AppOrder As Integer
        Public Property AppVBA As Boolean
        Public Property AppHide As Boolean
        Public Property RtId As String = ""
        ''' <summary>The rule's whole definition, a Rule element (see cRuleBaseRepo.ToXml).</summary>
        Public Overridable Property RuleSpec As String = ""

        ''' <summary>Query rules are the fetching kinds: GetData, OpenApi_Get and GetSqlData.</summary>
        Friend Shared Function IsQueryType(ByVal t As Integer) As Boolean
            Return t = ClESRule.Enum_RuleType.RT_GetData OrElse t = ClESRule.Enum_RuleType.RT_OpenApi_Get OrElse t = ClESRule.Enum_RuleType.RT_GetSqlData
        End Function
    End Class
End Namespace
