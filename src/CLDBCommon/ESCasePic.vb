Namespace CLDBCommon
    ''' <summary>Pictures stored with filled forms (es_case_pic), keyed "P...", each with a thumbnail.</summary>
    Public Class ESCasePic
        Inherits ESStdRepoBase

        ''' <summary>
        ''' Writes the thumbnails (and, with withOriginal, the pictures) of the comma-listed keys into
        ''' folder dir; gives per key the thumbnail file and the picture file ("" when not written).
        ''' </summary>
        Public Function GetThumbAndOriToLocal(ByVal keys As String, ByVal dir As String, ByVal withOriginal As Boolean) As Dictionary(Of String, Tuple(Of String, String))
            ClearErr()
            Dim res As New Dictionary(Of String, Tuple(Of String, String))
            Try
                IO.Directory.CreateDirectory(dir)
                For Each k As String In Split(keys, ",")
                    If k = "" OrElse res.ContainsKey(k) Then Continue For
                    Using rs As IESRecordset = Query("select thumb, pic from es_case_pic where pic_key = ?", k)
                        If rs.eof Then Continue For
                        Dim thumb As String = IO.Path.Combine(dir, k & "_t")
                        Dim pic As String = ""
                        IO.File.WriteAllBytes(thumb, CType(rs.fields("thumb"), Byte()))
                        If withOriginal AndAlso Not IsDBNull(rs.fields("pic", DBNull.Value)) Then
                            pic = IO.Path.Combine(dir, k)
                            IO.File.WriteAllBytes(pic, CType(rs.fields("pic"), Byte()))
                        End If
                        res(k) = Tuple.Create(thumb, pic)
                    End Using
                Next
            Catch ex As Exception
                SetErr(ex)
            End Try
            Return res
        End Function
    End Class
End Namespace
