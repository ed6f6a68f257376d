Namespace CLDBCommon
    ''' <summary>Deadline and reminder of a task.</summary>
    Public Class CESType_wftDeadLine
        Public Property IfDeadLine As CESEnum_wfdlType
        Public Property TdNum As Integer
        Public Property TdUnit As CESEnum_wftimeUnit
        Public Property DlTime As Date = Date.Today
        Public Property DlDay As Integer
        Public Property DlWk As Integer
        Public Property DlRtfId As Integer
        Public Property IfRemind As CESEnum_wfrmdManner
        Public Property RmdNum As Integer
        Public Property RmdUnit As CESEnum_wftimeUnit
        Public Property ReNum As Integer
        Public Property ReUnit As CESEnum_wftimeUnit
        Public Property IfRmdTime As Boolean
        Public Property RmdStartTime As Date = Date.Today
        Public Property RmdEndTime As Date = Date.Today
        Public Property RemindWithMail As Boolean
        Public Property AutoCommit As Boolean
        Public Property AutoCommitExecRuleQry As Boolean
    End Class
End Namespace
