Namespace CLDBCommon
    ''' <summary>One entry of the system log.</summary>
    Public Class ESLogItem
        Public Title As String = ""
        Public Content As String = ""
        Public AppNo As CESEnum_AppNo
        Public LogType As CESEnum_LogType
        Public Extra As String = ""
        Public RtId As String = ""
        Public RtName As String = ""

        Public Sub New(ByVal title As String, ByVal content As String, ByVal appNo As CESEnum_AppNo, ByVal logType As CESEnum_LogType, ByVal extra As String)
            Me.Title = title : Me.Content = content : Me.AppNo = appNo : Me.LogType = logType : Me.Extra = extra
        End Sub
    End Class
End Namespace
