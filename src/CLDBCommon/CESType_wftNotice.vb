Namespace CLDBCommon
    ''' <summary>A notice a task sends: its type, title and text (with &lt;{vX}&gt; and &lt;Tn.Fm&gt; marks).</summary>
    Public Class CESType_wftNotice
        Public Property NoticeType As CESEnum_wftNoticeType
        Public Property NoticeTitle As String = ""
        Public Property NoticeSpec As String = ""
    End Class
End Namespace
