Namespace CLDBCommon
    ''' <summary>Reads and stores the saved data queries (es_datafilter).</summary>
    Public Class cDataFilterRepo
        Inherits ESRepoBase

        ''' <summary>
        ''' The filters of a user for rtId of filter type tp and host tId, by name; dataType and dfId
        ''' narrow the list when not 0, withXml loads the filter XML. Nothing on error.
        ''' </summary>
        Public Function GetAll(ByVal userId As Integer, ByVal rtId As String, ByVal tp As Integer, ByVal dataType As Integer,
                               ByVal tId As Integer, ByVal withXml As Boolean, ByVal dfId As Integer) As ESDataFilters
            ClearErr()
            Try
                Dim r As New ESDataFilters
                Using rs As IESRecordset = Query("select * from es_datafilter where UserId = ? and RtId = ? and FilterType = ? and TId = ?" &
                                                 " and (? = 0 or DataType = ?) and (? = 0 or DfId = ?) order by FilterName, DfId",
                                                 userId, rtId, tp, tId, dataType, dataType, dfId, dfId)
                    Do While Not rs.eof
                        r.Add(New CESType_DataFilter With {.DfId = CInt(rs.fields("DfId")), .FilterName = CStr(rs.fields("FilterName", "")),
                              .FilterDesc = CStr(rs.fields("FilterDesc", "")), .DataFilter = If(withXml, CStr(rs.fields("DataFilter", "")), ""),
                              .DataType = CInt(rs.fields("DataType", 0)), .UserId = userId, .RtId = rtId, .FilterType = tp, .TId = tId})
                        rs.MoveNext()
                    Loop
                End Using
                Return r
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>The filter XML of filter dfId ("" when there is none).</summary>
        Public Function GetFilters(ByVal dfId As Integer) As String
            ClearErr()
            Try
                Dim v As Object = Scalar("select DataFilter from es_datafilter where DfId = ?", dfId)
                Return If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
            Catch ex As Exception
                SetErr(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Whether the signed-in user has another filter (not dfId) named name.</summary>
        Public Function ExistsName(ByVal dfId As Integer, ByVal name As String) As Boolean
            ClearErr()
            Try
                Return CLng(Scalar("select count(*) from es_datafilter where FilterName = ? and DfId <> ? and UserId = ?", name, dfId, SessionContext.User.Id)) > 0
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Inserts the filter (DfId 0, which then gets its new id) or updates it.</summary>
        Public Function SetDataFilter(ByVal df As CESType_DataFilter) As Boolean
            ClearErr()
            Try
                If df.UserId = 0 Then df.UserId = SessionContext.User.Id
                If df.DfId = 0 Then
                    Exec("insert into es_datafilter (UserId, RtId, FilterType, TId, DataType, FilterName, FilterDesc, DataFilter) values (?, ?, ?, ?, ?, ?, ?, ?)",
                         df.UserId, df.RtId, df.FilterType, df.TId, df.DataType, df.FilterName, df.FilterDesc, df.DataFilter)
                    df.DfId = CInt(Dba.LastInsertId)
                Else
                    Exec("update es_datafilter set FilterName = ?, FilterDesc = ?, DataFilter = ?, DataType = ? where DfId = ?",
                         df.FilterName, df.FilterDesc, df.DataFilter, df.DataType, df.DfId)
                End If
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Deletes the filters of the comma-separated ids.</summary>
        Public Function DeleteFilters(ByVal ids As String) As Boolean
            ClearErr()
            Try
                Exec("delete from es_datafilter where find_in_set(DfId, ?)", ids.Replace(" ", ""))
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function
    End Class
End Namespace
