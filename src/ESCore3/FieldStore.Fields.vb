Imports CLDBCommon

Namespace ESCore3
    Partial Public Class FieldStore
        Private Function TabRepo() As ESRtTableRepo
            ErrNumber = 0 : ErrDescription = ""
            Dim r As New ESRtTableRepo
            r.Connect(SessionContext.ConnState)
            Return r
        End Function

        Private Function Done(ByVal ok As Boolean, ByVal r As ESStdRepoBase) As Boolean
            If Not ok Then ErrNumber = r.ErrNumber : ErrDescription = r.ErrDescription
            Return ok
        End Function

        ''' <summary>Saves the settings and the name of a template table.</summary>
        Public Function SaveTabInfo(ByVal tab As ESRtTable) As Boolean
            Dim r As ESRtTableRepo = TabRepo()
            Return Done(r.SaveTable(tab), r)
        End Function

        ''' <summary>Saves a table with all its fields (ranges checked first).</summary>
        Public Function SaveTabFlds(ByVal tab As ESRtTable, Optional ByVal tabs As ESRtTables = Nothing) As Boolean
            Dim r As ESRtTableRepo = TabRepo()
            Return Done(r.ValidFldsRng(tab) AndAlso r.SaveTable(tab) AndAlso r.UpdateFlds(tab), r)
        End Function

        ''' <summary>Saves one field of one of the tables.</summary>
        Public Function SaveTabFld(ByVal tabs As ESRtTables, ByVal fld As ESRtField) As Boolean
            Dim r As ESRtTableRepo = TabRepo()
            Dim tab As ESRtTable = tabs.ItemById(fld.RttId)
            If tab Is Nothing Then ErrNumber = -1 : ErrDescription = "no table " & fld.RttId : Return False
            Return Done(r.UpdateFlds(New ESRtTable With {.Id = tab.Id, .RtId = tab.RtId, .DtId = tab.DtId, .Name = tab.Name, .RealName = tab.RealName, .Created = tab.Created, .InLinkServer = tab.InLinkServer, .SheetId = tab.SheetId, .Fields = New ESRtFields From {fld}}), r)
        End Function

        ''' <summary>
        ''' Where a data table ("table") or a field ("table.field") is used: the templates that map
        ''' onto it and the attached fields that name it. Columns refTypeName, rtName, objName, UserName.
        ''' </summary>
        Public Function getRefInfo(ByVal code As String, ByVal isRef As Boolean) As IESRecordset
            ErrNumber = 0 : ErrDescription = ""
            Try
                Dim parts() As String = Split(code, ".")
                Dim f As String = If(parts.Length > 1, parts(1), ""), ps As New cESParams, n As Integer = 0
                For Each v As String In {f, f, parts(0), f, f, "%" & code & "%", "%" & code & "%"}
                    n += 1 : DBHelper.SetCol(ps, "p" & n, v)
                Next
                Return DBHelper.CreateDba2Local(SessionContext.ConnState.db).ExecQuery(
                    "select '模板' as refTypeName, m.RtName as rtName, concat(d.DtName, if(? = '', '', concat('.', ?))) as objName, u.UserName " &
                    "from es_rtt r join es_dt d on d.DtId = r.DtId join es_tmp m on m.RtId = r.RtId left join es_user u on u.UserId = m.CreUid " &
                    "where d.DtName = ? and (? = '' or exists (select 1 from es_rtf f join es_dtf c on c.DtfId = f.DtfId where f.RttId = r.RttId and c.FldName = ?)) " &
                    "union all select '附加字段', m.RtName, a.FldName, u.UserName from es_rt_attch a join es_tmp m on m.RtId = a.RtId left join es_user u on u.UserId = m.CreUid " &
                    "where a.AttchExpr like ? or a.JoinCond like ?", ps)
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return Nothing
            End Try
        End Function

        ''' <summary>Whether the column of the field holds any value in the table's real table.</summary>
        Public Function HasPicData(ByVal tab As ESRtTable, ByVal fldName As String) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            If Not tab.Created Then Return False
            Dim f As ESRtField = tab.Fields.Item(fldName)
            If f Is Nothing Then Return False
            Try
                Dim v As Object = DBHelper.CreateDba2Local(SessionContext.ConnState.db).ExecScalar("select count(*) from " & ESRtTableRepo.Q(tab.RealName) & " where " & ESRtTableRepo.Q(f.RealName) & " is not null", Nothing)
                Return CInt(v) > 0
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>Turns a picture column into a link column (its type follows the field's new data type); progress gets 0 to 100.</summary>
        Public Function ChangePic2Link(ByVal tab As ESRtTable, ByVal fldName As String, ByVal progress As Action(Of Integer)) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Dim f As ESRtField = tab.Fields.Item(fldName)
            If progress IsNot Nothing Then progress(0)
            Try
                If tab.Created AndAlso f IsNot Nothing Then DBHelper.CreateDba2Local(SessionContext.ConnState.db).ExecNonQuery("alter table " & ESRtTableRepo.Q(tab.RealName) & " modify column " & ESRtTableRepo.ColumnDef(f), Nothing)
                If progress IsNot Nothing Then progress(100)
                Return True
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>The store keeps no copy of a template's tables; they are read afresh on each use.</summary>
        Public Function refreshTmpTable(ByVal rtKey As String, Optional ByVal all As Boolean = False) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Return True
        End Function

        ''' <summary>After the real table was made or dropped: the table's Created flag is read back from the database.</summary>
        Public Function RefreshSpecAfterCreateAndUnCreate(ByVal tab As ESRtTable) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Try
                Dim ps As New cESParams
                DBHelper.SetCol(ps, "DtId", tab.DtId)
                tab.Created = CInt(DBHelper.CreateDba2Local(SessionContext.ConnState.db).ExecScalar("select Created from es_dt where DtId = ?", ps)) <> 0
                Return True
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return False
            End Try
        End Function
    End Class
End Namespace
