Namespace CLDBCommon
    ''' <summary>The system log (es_log).</summary>
    Public Class ESLogRepo
        Inherits ESStdRepoBase

        ''' <summary>Writes item for the signed-in user; the second argument of the host's call is not used.</summary>
        Public Function Add(ByVal item As ESLogItem, Optional ByVal trans As Object = Nothing) As Boolean
            ClearErr()
            Try
                Exec("INSERT INTO es_log (LogTime, UserId, AppNo, LogType, Title, Content, RtId, RtName, Extra) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?)",
                     Now, SessionContext.ConnState.loginInfo.userId, CInt(item.AppNo), CInt(item.LogType), item.Title, item.Content, item.RtId, item.RtName, item.Extra)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function
    End Class
End Namespace
