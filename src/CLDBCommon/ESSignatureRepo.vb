Namespace CLDBCommon
    ''' <summary>Reads the stored signatures (es_signature).</summary>
    Public Class ESSignatureRepo
        Inherits ESStdRepoBase

        ''' <summary>The signatures of user userId, in the order they were stored.</summary>
        Public Function GetUserSign(ByVal userId As Integer) As ESSignatures
            ClearErr()
            Dim lst As New ESSignatures
            Try
                Using rs As IESRecordset = Query("select id, name, file_path from es_signature where user_id = ? order by id", userId)
                    Do Until rs.eof
                        lst.Add(New ESSignature With {.SignId = CInt(rs.fields("id")), .SignatureName = CStr(rs.fields("name", "")), .SignatureFilePath = CStr(rs.fields("file_path", ""))})
                        rs.MoveNext()
                    Loop
                End Using
            Catch ex As Exception
                SetErr(ex)
            End Try
            Return lst
        End Function
    End Class
End Namespace
