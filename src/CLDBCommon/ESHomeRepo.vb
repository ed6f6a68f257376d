Namespace CLDBCommon
    ''' <summary>The system settings row (es_home, HomeId 1).</summary>
    Public Class ESHomeRepo
        Inherits ESRepoBase

        ''' <summary>The settings; defaults when the row is missing. The host's two flags are not used.</summary>
        Public Function GetOne(Optional ByVal reserved1 As Boolean = False, Optional ByVal reserved2 As Boolean = False) As ESHome
            ClearErr()
            Try
                Return Read(Dba)
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        Friend Shared Function Read(ByVal dba As IDBAccessor) As ESHome
            Dim h As New ESHome
            Using rs As IESRecordset = dba.ExecQuery("select * from es_home where HomeId = 1", New cESParams)
                If Not rs.eof Then
                    h.DirectSql = CInt(rs.fields("DirectSql", 0)) <> 0
                    h.UseFingerPrint = CInt(rs.fields("UseFingerPrint", 0)) <> 0
                    h.UseSync = CInt(rs.fields("UseSync", 0)) <> 0
                    h.TencentCloudId = rs.fields("TencentCloudId", "")
                    h.TencentCloudKey = rs.fields("TencentCloudKey", "")
                    h.DesignAllUserIds = rs.fields("DesignAllUserIds", "")
                End If
            End Using
            Return h
        End Function
    End Class
End Namespace
