Namespace CLDBCommon
    ''' <summary>Reads the data tables of the system (es_dt) with their columns (es_dtf).</summary>
    Public Class ESDBTableRepo
        Inherits ESStdRepoBase

        Private Const TableSql As String = "select d.DtId, d.DtName, d.RealName, d.Created, (select group_concat(distinct t.RtId) from es_rtt t where t.DtId = d.DtId) as RtIds from es_dt d"

        ''' <summary>
        ''' Tables by filter: those of a template (rtId), those named in dtNames (comma list), or
        ''' all with no filter. The first flag loads the columns.
        ''' </summary>
        Public Function GetAll(Optional ByVal flt As CESType_FilterTable = Nothing, Optional ByVal withFlds As Boolean = True, Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = False) As ESDBTables
            ClearErr()
            Try
                Dim l As New ESDBTables
                Using rs As IESRecordset = Query(TableSql & " order by d.DtName")
                    Do While Not rs.eof
                        Dim t As ESDBTable = ReadTable(rs)
                        If flt Is Nothing OrElse ((flt.rtId = "" OrElse ("," & t.MapByRtIds & ",").Contains("," & flt.rtId & ",")) AndAlso
                                                  (flt.dtNames = "" OrElse ("," & flt.dtNames & ",").IndexOf("," & t.Name & ",", StringComparison.OrdinalIgnoreCase) >= 0)) Then l.Add(t)
                        rs.MoveNext()
                    Loop
                End Using
                If withFlds Then
                    For Each t As ESDBTable In l
                        GetFlds_(t)
                    Next
                End If
                Return l
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>One table by id (or name), or a view by its id.</summary>
        Public Function GetOne(ByVal key As Object, Optional ByVal withFlds As Boolean = True, Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = False) As ESDBTable
            ClearErr()
            Try
                Dim t As ESDBTable = Nothing
                Using rs As IESRecordset = If(IsNumeric(key), Query(TableSql & " where d.DtId = ?", CInt(key)), Query(TableSql & " where d.DtName = ?", CStr(key)))
                    If Not rs.eof Then t = ReadTable(rs)
                End Using
                ' A view (listed beside the tables under its own id) as a table; its fields come from es_viewf.
                If t Is Nothing AndAlso IsNumeric(key) Then
                    Using rs As IESRecordset = Query("select ViewName from es_view where ViewId = ?", CInt(key))
                        If Not rs.eof Then t = New ESDBTable With {.Id = CInt(key), .Name = CStr(rs.fields(0)), .RealName = CStr(rs.fields(0)), .Created = True, .IsView = True}
                    End Using
                End If
                If t IsNot Nothing AndAlso withFlds Then GetFlds_(t)
                Return t
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        Private Shared Function ReadTable(ByVal rs As IESRecordset) As ESDBTable
            Return New ESDBTable With {.Id = CInt(rs.fields("DtId")), .Name = CStr(rs.fields("DtName")), .RealName = CStr(rs.fields("RealName")),
                                       .Created = CBool(rs.fields("Created")), .MapByRtIds = CStr(rs.fields("RtIds", ""))}
        End Function

        ''' <summary>Loads the columns of the table.</summary>
        Public Function GetFlds_(ByVal t As ESDBTable) As Boolean
            ClearErr()
            Try
                t.Fields = New ESDBFieldRepo().Load(Dba, t.Id)
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>The tables that can hold fingerprint templates: created tables with a binary column.</summary>
        Public Function GetHaveFpTmpTables() As ESDBTables
            Dim l As ESDBTables = GetAll(Nothing, True)
            If l Is Nothing Then Return Nothing
            l.RemoveAll(Function(t) Not t.Created OrElse Not t.Fields.Exists(Function(f) f.BaseType = CESEnum_BaseType.cplBINARY))
            Return l
        End Function
    End Class
End Namespace
