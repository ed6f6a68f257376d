Namespace ESCore3
    ''' <summary>
    ''' The session the host hands over: database server and name, the database account, the
    ''' signed-in user (loginInfo) and the client machine (clientInfo).
    ''' </summary>
    Public Class CESTypeConnState
        Public server As String = ""
        Public db As String = ""
        Public dbUser As String = ""
        Public dbPassword As String = ""
        Public loginInfo As New CESTypeLoginInfo
        Public clientInfo As New CESTypeClientInfo
    End Class
End Namespace
