Namespace CLDBCommon
    ''' <summary>Notices of a task, looked up by index or by the notice type as text ("1".."6").</summary>
    Public Class cWftNotices
        Inherits List(Of CESType_wftNotice)

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As CESType_wftNotice
            Get
                Return Find(Function(n) CStr(CInt(n.NoticeType)) = key)
            End Get
        End Property

        Public Function ContainsKey(ByVal key As String) As Boolean
            Return Item(key) IsNot Nothing
        End Function

        ''' <summary>The title and text a notice of this type starts with.</summary>
        Public Sub DefaultNotice(ByVal noticeType As CESEnum_wftNoticeType, ByRef title As String, ByRef spec As String)
            Select Case noticeType
                Case CESEnum_wftNoticeType.SubmitNotice
                    title = "<{vTmpName}>:<{vTask}>"
                    spec = "<{vUserTodo}>,请办理<{vTmpName}>(<{vDesc}>)的任务<{vTask}>,期限<{vDlDate}>。"
                Case CESEnum_wftNoticeType.CommitedNotice
                    title = "<{vTmpName}>:<{vTask}>"
                    spec = "<{vComBy}>已完成<{vTmpName}>(<{vDesc}>)的任务<{vTask}>,下一步<{vNextTask}>:<{vNextUser}>。"
                Case CESEnum_wftNoticeType.RejectNotice
                    title = "<{vTmpName}>:<{vTask}>"
                    spec = "<{vComBy}>退回了<{vTmpName}>(<{vDesc}>)的任务<{vTask}>。"
                Case CESEnum_wftNoticeType.Att_Fld_Change
                    title = "" : spec = "<{vTmpName}>(<{vDesc}>)的附件已变更。"
                Case CESEnum_wftNoticeType.Body_Fld_Change
                    title = "" : spec = "<{vTmpName}>(<{vDesc}>)的内容已变更。"
                Case Else
                    title = "" : spec = "<{vUserTodo}>,您有待办:<{vTmpName}>(<{vDesc}>)<{vTask}>。"
            End Select
        End Sub
    End Class
End Namespace
