Namespace CLDBCommon
    ''' <summary>Reads the columns of a data table (es_dtf) or the fields of a view (es_viewf).</summary>
    Public Class ESDBFieldRepo
        Inherits ESStdRepoBase

        ''' <summary>The columns of the table, in order.</summary>
        Public Function GetAllSimple(ByVal dtId As Integer) As ESDBFields
            ClearErr()
            Try
                Return Load(Dba, dtId)
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        Friend Function Load(ByVal db As IDBAccessor, ByVal dtId As Integer) As ESDBFields
            Dba = db
            Dim l As New ESDBFields
            Using rs As IESRecordset = Query("select * from es_dtf where DtId = ? order by OrdNo, DtfId", dtId)
                Do While Not rs.eof
                    l.Add(New ESDBField With {.Id = CInt(rs.fields("DtfId")), .DtId = dtId, .Name = CStr(rs.fields("FldName")), .RealName = CStr(rs.fields("RealName")),
                        .DataType = CStr(rs.fields("DataType", "")), .BaseType = CType(CInt(rs.fields("BaseType")), CESEnum_BaseType), .InnerType = CStr(rs.fields("InnerType", "")),
                        .L = CInt(rs.fields("L")), .IsPk = CBool(rs.fields("IsPk")), .IsIdentity = CBool(rs.fields("IsIdentity")), .IsVirtual = CBool(rs.fields("IsVirtual")), .No = CInt(rs.fields("OrdNo"))})
                    rs.MoveNext()
                Loop
            End Using
            ' A view (listed beside the tables under its own id) has its fields in es_viewf.
            If l.Count = 0 Then
                Using rs As IESRecordset = Query("select ViewfId, FldName, BaseType, OrdNo from es_viewf where ViewId = ? order by OrdNo", dtId)
                    Do While Not rs.eof
                        l.Add(New ESDBField With {.Id = CInt(rs.fields(0)), .DtId = dtId, .Name = CStr(rs.fields(1)), .RealName = CStr(rs.fields(1)),
                            .BaseType = CType(CInt(rs.fields(2)), CESEnum_BaseType), .No = CInt(rs.fields(3))})
                        rs.MoveNext()
                    Loop
                End Using
            End If
            Return l
        End Function
    End Class
End Namespace
