Namespace CLDBCommon
    ''' <summary>
    ''' Stores the views (es_view, their fields in es_viewf) and creates each in the database as a
    ''' view of its own name, from its definition.
    ''' </summary>
    Public Class ESDBViewRepo
        Inherits ESStdRepoBase
        Private Shared ReadOnly Cols As String() = {"ViewName", "ClassId", "DefineType", "BaseTables", "JoinCond", "Filter", "Description", "SelectStmt", "Remark",
                                                   "AuthDesigners", "UseIsNull", "IsDistinct", "NotAddRcIdRel", "UnionDefine"}

        ''' <summary>The view viewId; Nothing (with the error set) when there is none.</summary>
        Public Function GetOne(ByVal viewId As Integer) As ESDBView
            ClearErr()
            Try
                Using rs As IESRecordset = Query("select * from es_view where ViewId = ?", viewId)
                    If rs.eof Then
                        ErrNumber = -1 : ErrDescription = "视图 " & viewId & " 不存在。"
                        Return Nothing
                    End If
                    Dim v As New ESDBView With {.Id = viewId, .Name = CStr(rs.fields("ViewName")), .ClassId = CInt(rs.fields("ClassId", 0)),
                        .DefineType = CInt(rs.fields("DefineType", 0)), .BaseTables = CStr(rs.fields("BaseTables", "")), .JoinCond = CStr(rs.fields("JoinCond", "")),
                        .Filter = CStr(rs.fields("Filter", "")), .Description = CStr(rs.fields("Description", "")), .SelectStmt = CStr(rs.fields("SelectStmt", "")),
                        .Remark = CStr(rs.fields("Remark", "")), .AuthDesigners = CStr(rs.fields("AuthDesigners", "")), .UseIsNull = CInt(rs.fields("UseIsNull", 0)) <> 0,
                        .IsDistinct = CInt(rs.fields("IsDistinct", 0)) <> 0, .NotAddRcIdRel = CInt(rs.fields("NotAddRcIdRel", 0)) <> 0,
                        .UnionDefine = UnionDefine.FromXml(CStr(rs.fields("UnionDefine", "")))}
                    Using fs As IESRecordset = Query("select * from es_viewf where ViewId = ? order by OrdNo", viewId)
                        Do While Not fs.eof
                            v.Fields.Add(New ESDBField With {.Name = CStr(fs.fields("FldName")), .RealName = CStr(fs.fields("FldName")), .Expr = CStr(fs.fields("Expr", "")),
                                                             .BaseType = CInt(fs.fields("BaseType", 0)), .No = CInt(fs.fields("OrdNo", 0))})
                            fs.MoveNext()
                        Loop
                    End Using
                    Return v
                End Using
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>Saves view as a new view named newName (created in the database too).</summary>
        Public Function CopyNew(ByVal view As ESDBView, ByVal newName As String) As Boolean
            Dim oldId As Integer = view.Id, oldName As String = view.Name
            view.Id = 0 : view.Name = newName
            Dim ok As Boolean = Save(view)
            If Not ok Then view.Id = oldId
            view.Name = oldName
            Return ok
        End Function

        ''' <summary>Whether sql is a select statement the database runs; ErrDescription tells why not.</summary>
        Public Function VerifySelectSql(ByVal sql As String) As Boolean
            ClearErr()
            Try
                If Not Trim(sql).StartsWith("select", StringComparison.OrdinalIgnoreCase) Then Throw New ApplicationException("只能输入 select 语句。")
                Using rs As IESRecordset = Dba.ExecQuery("select * from (" & sql & ") as es_verify limit 0", Nothing)
                End Using
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Adds the views to tables as data tables (IsView, their class path ".3.7.", their columns).</summary>
        Friend Sub AppendTo(ByVal tables As ESDBTables)
            ClearErr()
            Dim supers As New Dictionary(Of Integer, Integer)
            Using rs As IESRecordset = Query("select ClassId, SuperId from es_view_class")
                Do While Not rs.eof
                    supers(CInt(rs.fields(0))) = CInt(rs.fields(1))
                    rs.MoveNext()
                Loop
            End Using
            Using rs As IESRecordset = Query("select ViewId, ViewName, ClassId from es_view order by ViewName")
                Do While Not rs.eof
                    Dim t As New ESDBTable With {.Id = CInt(rs.fields(0)), .Name = CStr(rs.fields(1)), .RealName = CStr(rs.fields(1)), .Created = True, .IsView = True}
                    Dim c As Integer = CInt(rs.fields(2))
                    Do While supers.ContainsKey(c) AndAlso t.ViewClassPath.Length < 500
                        t.ViewClassPath = "." & c & If(t.ViewClassPath = "", ".", t.ViewClassPath)
                        c = supers(c)
                    Loop
                    Using fs As IESRecordset = Query("select COLUMN_NAME, DATA_TYPE from information_schema.COLUMNS where TABLE_SCHEMA = database() and TABLE_NAME = ? order by ORDINAL_POSITION", t.Name)
                        Do While Not fs.eof
                            Dim dt As String = CStr(fs.fields(1))
                            t.Fields.Add(New ESDBField With {.Name = CStr(fs.fields(0)), .RealName = CStr(fs.fields(0)), .DataType = dt,
                                                             .BaseType = If(dt Like "*char*" OrElse dt Like "*text*", 1, If(dt Like "date*" OrElse dt = "time" OrElse dt = "timestamp", 3, 2))})
                            fs.MoveNext()
                        Loop
                    End Using
                    tables.Add(t)
                    rs.MoveNext()
                Loop
            End Using
        End Sub

        Friend Shared Function NameExists(ByVal dba As IDBAccessor, ByVal name As String) As Boolean
            Dim ps As New cESParams
            DBHelper.SetCol(ps, "n", name)
            Return CLng(dba.ExecScalar("select count(*) from es_view where ViewName = ?", ps)) > 0
        End Function

        ''' <summary>The select statement of the view, from its definition; expressions are verified first.</summary>
        Friend Function SelectSql(ByVal view As ESDBView) As String
            If view.DefineType = CESEnum_ViewDefineType.DirectSql Then Return view.SelectStmt
            Dim w As New ClESRule.cExpressionWrapper
            w.Conn(SessionContext.ConnState)
            If view.DefineType = CESEnum_ViewDefineType.Union Then
                Dim parts As New List(Of String)
                For Each t As UnionDefineTab In view.UnionDefine.Tables
                    w.setDts(t.Name)
                    Dim cols As New List(Of String)
                    For i As Integer = 0 To view.Fields.Count - 1
                        Dim c As UnionDefineFld = If(i < t.Flds.Count, t.Flds(i), Nothing)
                        cols.Add(If(c Is Nothing OrElse c.Exp = "", "NULL", Sql(w, c.Exp, 0)) & " as `" & view.Fields(i).Name & "`")
                    Next
                    parts.Add("select " & String.Join(", ", cols) & " from `" & w.RealName(t.Name) & "` as `" & t.Name & "`" & If(t.Filter = "", "", " where " & Sql(w, t.Filter, 9)))
                Next
                Return String.Join(If(view.IsDistinct, " union ", " union all "), parts)
            End If
            w.setDts(view.BaseTables)
            Dim flds As New List(Of String), tabs As New List(Of String), where As New List(Of String)
            For Each f As ESDBField In view.Fields
                flds.Add(Sql(w, f.Expr, 0) & " as `" & f.Name & "`")
            Next
            For Each t As String In Split(view.BaseTables, ",")
                tabs.Add("`" & w.RealName(Trim(t)) & "` as `" & Trim(t) & "`")
            Next
            If view.JoinCond <> "" Then where.Add(Sql(w, cRuleQry.JoinText(view.JoinCond), 9))
            If view.Filter <> "" Then where.Add("(" & Sql(w, view.Filter, 9) & ")")
            Return "select " & If(view.IsDistinct, "distinct ", "") & String.Join(", ", flds) & " from " & String.Join(", ", tabs) & If(where.Count = 0, "", " where " & String.Join(" and ", where))
        End Function

        Private Shared Function Sql(ByVal w As ClESRule.cExpressionWrapper, ByVal exp As String, ByVal typeReq As Integer) As String
            Dim msg As String = "", isFld As Boolean, t As Integer
            If Not w.Verify(typeReq, exp, msg, isFld, t) Then Throw New ApplicationException(msg)
            Return w.ToSql(exp, Nothing)
        End Function

        ''' <summary>Creates (or replaces) the view in the database, then stores it; Id holds its id.</summary>
        Friend Function Save(ByVal view As ESDBView) As Boolean
            ClearErr()
            Try
                Dim oldName As String = ""
                If view.Id <> 0 Then oldName = CStr(Scalar("select ViewName from es_view where ViewId = ?", view.Id))
                Dba.ExecNonQuery("create or replace view `" & view.Name.Replace("`", "") & "` as " & SelectSql(view), Nothing)
                If oldName <> "" AndAlso Not String.Equals(oldName, view.Name, StringComparison.OrdinalIgnoreCase) Then Dba.ExecNonQuery("drop view if exists `" & oldName.Replace("`", "") & "`", Nothing)
                Dim vals As Object() = {view.Name, view.ClassId, CInt(view.DefineType), view.BaseTables, view.JoinCond, view.Filter, view.Description, view.SelectStmt, view.Remark,
                                        view.AuthDesigners, If(view.UseIsNull, 1, 0), If(view.IsDistinct, 1, 0), If(view.NotAddRcIdRel, 1, 0), view.UnionDefine.ToXml()}
                Dim ps As New cESParams
                For i As Integer = 0 To Cols.Length - 1
                    DBHelper.SetCol(ps, Cols(i), vals(i))
                Next
                If view.Id = 0 Then
                    DBHelper.SetCol(ps, "CreUid", SessionContext.ConnState.loginInfo.userId)
                    Dba.InsertTable("es_view", ps)
                    view.Id = CInt(Dba.LastInsertId)
                Else
                    Dba.UpdateTable("es_view", ps, P("ViewId", view.Id))
                    Exec("delete from es_viewf where ViewId = ?", view.Id)
                End If
                For i As Integer = 0 To view.Fields.Count - 1
                    Exec("insert into es_viewf (ViewId, FldName, Expr, BaseType, OrdNo) values (?, ?, ?, ?, ?)", view.Id, view.Fields(i).Name, view.Fields(i).Expr, CInt(view.Fields(i).BaseType), i)
                Next
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function
    End Class
End Namespace
