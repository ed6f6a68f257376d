Namespace CLDBCommon
    ''' <summary>Reads and writes the attached (computed or joined) fields of template tables (es_rt_attch).</summary>
    Public Class ESAttchFieldRepo
        Inherits ESStdRepoBase

        ''' <summary>Reloads the attached fields of every table of the list.</summary>
        Public Overloads Function GetAll(ByVal tabs As ESRtTables) As Boolean
            ClearErr()
            Try
                If tabs.Count > 0 Then LoadAll(tabs, tabs(0).RtId, Dba)
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        Public Overloads Function GetAll(ByVal tab As ESRtTable) As Boolean
            Return GetAll(New ESRtTables From {tab})
        End Function

        Friend Sub LoadAll(ByVal tabs As ESRtTables, ByVal rtId As String, ByVal db As IDBAccessor)
            Dba = db
            For Each t As ESRtTable In tabs
                t.AttchFields.Clear()
            Next
            Using rs As IESRecordset = Query("select * from es_rt_attch where RtId = ? order by OrdNo, AfId", CInt(Val(rtId)))
                Do While Not rs.eof
                    Dim t As ESRtTable = tabs.ItemById(CInt(rs.fields("RttId")))
                    If t IsNot Nothing Then
                        Dim a As New ESAttchField With {.Id = CInt(rs.fields("AfId")), .RttId = t.Id, .RtId = t.RtId, .Name = CStr(rs.fields("FldName")),
                            .No = CInt(rs.fields("OrdNo")), .AttchType = CType(CInt(rs.fields("AttchType")), CESEnum_AttchFldType), .AttchExpr = CStr(rs.fields("AttchExpr", "")),
                            .BindRtfId = CInt(rs.fields("BindRtfId")), .Dt = CStr(rs.fields("Dt", "")), .JoinCond = CStr(rs.fields("JoinCond", "")),
                            .DataFormat = CStr(rs.fields("DataFormat", "")), .DFApplyToStdList = CBool(rs.fields("DFApplyToStdList")), .LinkType = CType(CInt(rs.fields("LinkType")), Enum_LinkType)}
                        ESObjXml.XmlToList(CStr(rs.fields("Links", "")), a.FldLinks)
                        a.FldLinks.LinkType = a.LinkType
                        t.AttchFields.Add(a)
                    End If
                    rs.MoveNext()
                Loop
            End Using
        End Sub

        ''' <summary>Adds (Id 0) or updates an attached field.</summary>
        Public Function Save(ByVal a As ESAttchField) As Boolean
            ClearErr()
            Try
                If a.Id = 0 Then
                    Exec("insert into es_rt_attch (RttId, RtId) values (?, ?)", a.RttId, CInt(Val(a.RtId)))
                    a.Id = CInt(Dba.LastInsertId)
                End If
                Exec("update es_rt_attch set FldName=?, OrdNo=?, AttchType=?, AttchExpr=?, BindRtfId=?, Dt=?, JoinCond=?, DataFormat=?, DFApplyToStdList=?, LinkType=?, Links=? where AfId=?",
                     If(a.Name, ""), a.No, CInt(a.AttchType), a.AttchExpr, a.BindRtfId, If(a.Dt, ""), a.JoinCond, a.DataFormat, a.DFApplyToStdList, CInt(a.LinkType), ESObjXml.ListToXml(a.FldLinks), a.Id)
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        Public Function Delete(ByVal id As Integer) As Boolean
            ClearErr()
            Try
                Exec("delete from es_rt_attch where AfId = ?", id)
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Deletes the first list and saves the second (the fields of one join).</summary>
        Public Function UpdateFlds(ByVal dels As List(Of ESAttchField), ByVal saves As List(Of ESAttchField)) As Boolean
            For Each a As ESAttchField In dels
                If a.Id <> 0 AndAlso Not Delete(a.Id) Then Return False
            Next
            For Each a As ESAttchField In saves
                If Not Save(a) Then Return False
            Next
            Return True
        End Function

        ''' <summary>Saves the names and order numbers of the attached fields.</summary>
        Public Function UpdateNameNos(ByVal list As List(Of ESAttchField)) As Boolean
            ClearErr()
            Try
                For Each a As ESAttchField In list
                    Exec("update es_rt_attch set FldName = ?, OrdNo = ? where AfId = ?", If(a.Name, ""), a.No, a.Id)
                Next
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        Public Function SaveDataFormat(ByVal id As Integer, ByVal fmt As String) As Boolean
            ClearErr()
            Try
                Exec("update es_rt_attch set DataFormat = ? where AfId = ?", fmt, id)
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        Public Function SaveLink(ByVal a As ESAttchField) As Boolean
            a.LinkType = a.FldLinks.LinkType
            Return Save(a)
        End Function

        Public Function RemoveLink(ByVal a As ESAttchField) As Boolean
            a.FldLinks.Clear()
            a.FldLinks.LinkType = Enum_LinkType.ltNone
            Return SaveLink(a)
        End Function
    End Class
End Namespace
