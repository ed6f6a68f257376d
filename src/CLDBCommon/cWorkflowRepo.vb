Imports System.Reflection

Namespace CLDBCommon
    ''' <summary>
    ''' Reads and writes the workflows of templates (es_wf, its tasks in es_wft with their lists
    ''' in es_wft_*, routes in es_wf_link, the own access list in es_wf_acl). A task row holds the
    ''' task's own values, its deadline and its executor kind under the property names; every list
    ''' table holds the item's properties under their names. Failures set ErrNumber/ErrDescription.
    ''' </summary>
    Public Class cWorkflowRepo
        Public ErrNumber As Integer
        Public ErrDescription As String = ""
        Private mDba As IDBAccessor

        Public Sub Connect(ByVal conn As ESCore3.CESTypeConnState, Optional ByVal svc As String = "", Optional ByVal token As String = "")
            mDba = DBHelper.CreateDba2Local(conn.db, conn.server)
        End Sub

        ''' <summary>Called before a long user action; the accessor opens a connection per call, so
        ''' only a lost accessor is made again.</summary>
        Public Sub KeepAction()
            If mDba Is Nothing AndAlso SessionContext.ConnState IsNot Nothing Then Connect(SessionContext.ConnState)
        End Sub

        Private Function Db() As IDBAccessor
            ErrNumber = 0 : ErrDescription = ""
            KeepAction()
            Return mDba
        End Function

        Private Function Fail(ByVal ex As Exception) As Boolean
            ErrNumber = -1 : ErrDescription = ex.Message
            Return False
        End Function

        Private Shared Function Vals(ParamArray v() As Object) As cESParams
            Dim p As New cESParams
            For i As Integer = 0 To v.Length - 1
                DBHelper.SetCol(p, "p" & i, v(i))
            Next
            Return p
        End Function

        Private Shared Function Named(ByVal name As String, ByVal value As Object) As cESParams
            Dim p As New cESParams
            DBHelper.SetCol(p, name, value)
            Return p
        End Function

        ''' <summary>Writable properties of plain values (text, numbers, flags, dates, enums) of t.</summary>
        Private Shared Function Cols(ByVal t As Type, ParamArray skip() As String) As List(Of PropertyInfo)
            Return t.GetProperties().Where(Function(p) p.CanWrite AndAlso (p.PropertyType.IsPrimitive OrElse p.PropertyType.IsEnum OrElse p.PropertyType Is GetType(String) OrElse p.PropertyType Is GetType(Date)) AndAlso Not skip.Contains(p.Name)).ToList()
        End Function

        Private Shared Sub PutCols(ByVal ps As cESParams, ByVal o As Object, ByVal props As List(Of PropertyInfo))
            For Each p As PropertyInfo In props
                Dim v As Object = p.GetValue(o, Nothing)
                If TypeOf v Is [Enum] Then v = CInt(v) Else If TypeOf v Is Boolean Then v = If(CBool(v), 1, 0)
                If v Is Nothing AndAlso p.PropertyType Is GetType(String) Then v = ""
                DBHelper.SetCol(ps, p.Name, v)
            Next
        End Sub

        Private Shared Sub GetCols(ByVal rs As IESRecordset, ByVal o As Object, ByVal props As List(Of PropertyInfo))
            For Each p As PropertyInfo In props
                Dim v As Object = rs.fields(p.Name)
                If v Is Nothing OrElse TypeOf v Is DBNull Then Continue For
                Dim t As Type = p.PropertyType
                p.SetValue(o, If(t.IsEnum, [Enum].ToObject(t, CInt(v)), Convert.ChangeType(v, t)), Nothing)
            Next
        End Sub

        Private Shared ReadOnly TaskProps As List(Of PropertyInfo) = Cols(GetType(cWfTask), "TId", "PId", "RtId", "IfDel")
        Private Shared ReadOnly DlProps As List(Of PropertyInfo) = Cols(GetType(CESType_wftDeadLine))
        Private Shared ReadOnly AuthProps As List(Of PropertyInfo) = Cols(GetType(cWftAuth))

        ''' <summary>Each list of a task: its table and how to reach the list on the task.</summary>
        Private Shared ReadOnly TaskLists As New List(Of Tuple(Of String, Type, Func(Of cWfTask, IList))) From {
            Tuple.Create("es_wft_fld", GetType(CESType_wftFld), New Func(Of cWfTask, IList)(Function(t) t.Flds)),
            Tuple.Create("es_wft_role", GetType(CESType_wftRole), New Func(Of cWfTask, IList)(Function(t) t.Auth.Roles)),
            Tuple.Create("es_wft_scope", GetType(CESType_wftAuthScope), New Func(Of cWfTask, IList)(Function(t) t.Auth.Scopes)),
            Tuple.Create("es_wft_dt", GetType(CESType_wftDataTran), New Func(Of cWfTask, IList)(Function(t) t.DataTrans)),
            Tuple.Create("es_wft_rule", GetType(CESType_wftRule), New Func(Of cWfTask, IList)(Function(t) t.Rules)),
            Tuple.Create("es_wft_jc", GetType(CESType_wftJointCond), New Func(Of cWfTask, IList)(Function(t) t.JointConds)),
            Tuple.Create("es_wft_notice", GetType(CESType_wftNotice), New Func(Of cWfTask, IList)(Function(t) t.Notices))}

        Private Sub SaveList(ByVal table As String, ByVal keyCol As String, ByVal key As Integer, ByVal items As IList, ByVal itemType As Type)
            mDba.ExecNonQuery("delete from " & table & " where " & keyCol & " = ?", Vals(key))
            Dim props As List(Of PropertyInfo) = Cols(itemType)
            For Each it As Object In items
                Dim ps As New cESParams
                DBHelper.SetCol(ps, keyCol, key)
                PutCols(ps, it, props)
                mDba.InsertTable(table, ps)
            Next
        End Sub

        Private Sub LoadList(ByVal table As String, ByVal keyCol As String, ByVal key As Integer, ByVal items As IList, ByVal itemType As Type)
            Dim props As List(Of PropertyInfo) = Cols(itemType)
            Using rs As IESRecordset = mDba.ExecQuery("select * from " & table & " where " & keyCol & " = ? order by ItemNo", Vals(key))
                While Not rs.eof
                    Dim it As Object = Activator.CreateInstance(itemType)
                    GetCols(rs, it, props)
                    items.Add(it)
                    rs.MoveNext()
                End While
            End Using
        End Sub

        ''' <summary>
        ''' The workflow of template rtId; one with PId 0 when it has none yet. headOnly leaves the
        ''' tasks, routes and access list out. The other flags are accepted and load the same.
        ''' </summary>
        Public Function GetOne(ByVal rtId As String, Optional ByVal headOnly As Boolean = False, Optional ByVal opt2 As Boolean = False, Optional ByVal opt3 As Boolean = False, Optional ByVal opt4 As Boolean = False) As cWorkflow
            Return Load("RtId", rtId, headOnly, New cWorkflow With {.RtId = rtId})
        End Function

        ''' <summary>The workflow with id pId, or Nothing when there is none.</summary>
        Public Function GetOne(ByVal pId As Integer, Optional ByVal headOnly As Boolean = False) As cWorkflow
            Return Load("PId", pId, headOnly, Nothing)
        End Function

        Private Function Load(ByVal keyCol As String, ByVal key As Object, ByVal headOnly As Boolean, ByVal none As cWorkflow) As cWorkflow
            Try
                Dim wf As New cWorkflow
                Dim d As IDBAccessor = Db()
                Using rs As IESRecordset = d.ExecQuery("select * from es_wf where " & keyCol & " = ?", Vals(key))
                    If rs.eof Then Return none
                    GetCols(rs, wf, Cols(GetType(cWorkflow)))
                End Using
                If headOnly Then Return wf
                Using rs As IESRecordset = d.ExecQuery("select * from es_wft where PId = ? order by TId", Vals(wf.PId))
                    While Not rs.eof
                        Dim t As New cWfTask With {.TId = CInt(rs.fields("TId")), .PId = wf.PId, .RtId = wf.RtId}
                        GetCols(rs, t, TaskProps) : GetCols(rs, t.DLType, DlProps) : GetCols(rs, t.Auth, AuthProps)
                        wf.Tasks.Add(t)
                        rs.MoveNext()
                    End While
                End Using
                For Each t As cWfTask In wf.Tasks
                    For Each l In TaskLists
                        LoadList(l.Item1, "TId", t.TId, l.Item3(t), l.Item2)
                    Next
                Next
                LoadList("es_wf_link", "PId", wf.PId, wf.Links, GetType(cWfLink))
                LoadList("es_wf_acl", "PId", wf.PId, wf.SelfAcl, GetType(CESType_WFSelfAci))
                Return wf
            Catch ex As Exception
                Fail(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Writes the workflow with its tasks, routes and access list in one transaction. New tasks
        ''' get their TId; tasks marked deleted, and stored tasks no longer held, are removed.
        ''' </summary>
        Public Function Save(ByVal wf As cWorkflow) As Boolean
            Dim d As IDBAccessor = Db()
            Try
                d.BeginTrans()
                Dim ps As New cESParams
                PutCols(ps, wf, Cols(GetType(cWorkflow), "PId"))
                If wf.PId = 0 Then
                    d.InsertTable("es_wf", ps)
                    wf.PId = CInt(d.LastInsertId)
                Else
                    d.UpdateTable("es_wf", ps, Named("PId", wf.PId))
                End If
                Dim kept As New List(Of Integer)
                For Each t As cWfTask In wf.Tasks.ToList()
                    If t.IfDel Then
                        wf.Tasks.Remove(t)
                        Continue For
                    End If
                    t.PId = wf.PId : t.RtId = wf.RtId
                    ps = New cESParams
                    DBHelper.SetCol(ps, "PId", wf.PId)
                    PutCols(ps, t, TaskProps) : PutCols(ps, t.DLType, DlProps) : PutCols(ps, t.Auth, AuthProps)
                    If t.TId = 0 Then
                        d.InsertTable("es_wft", ps)
                        t.TId = CInt(d.LastInsertId)
                    Else
                        d.UpdateTable("es_wft", ps, Named("TId", t.TId))
                    End If
                    kept.Add(t.TId)
                    For Each l In TaskLists
                        SaveList(l.Item1, "TId", t.TId, l.Item3(t), l.Item2)
                    Next
                Next
                Dim gone As String = "select TId from es_wft where PId = ?" & If(kept.Count > 0, " and TId not in (" & String.Join(",", kept.Select(Function(k) "?")) & ")", "")
                Dim goneVals As Object() = New Object() {wf.PId}.Concat(kept.Cast(Of Object)()).ToArray()
                For Each l In TaskLists
                    d.ExecNonQuery("delete from " & l.Item1 & " where TId in (" & gone & ")", Vals(goneVals))
                Next
                d.ExecNonQuery("delete from es_wft where TId in (select TId from (" & gone & ") x)", Vals(goneVals))
                SaveList("es_wf_link", "PId", wf.PId, wf.Links, GetType(cWfLink))
                SaveList("es_wf_acl", "PId", wf.PId, wf.SelfAcl, GetType(CESType_WFSelfAci))
                d.CommitTrans()
                Return True
            Catch ex As Exception
                Try : d.RollbackTrans() : Catch : End Try
                Return Fail(ex)
            End Try
        End Function

        ''' <summary>Removes the workflow of template rtId with everything it holds.</summary>
        Public Function Remove(ByVal rtId As String) As Boolean
            Dim wf As cWorkflow = GetOne(rtId, True)
            If wf Is Nothing Then Return False
            If wf.PId = 0 Then Return True
            wf.Tasks.Clear() : wf.Links.Clear() : wf.SelfAcl.Clear()
            If Not Save(wf) Then Return False
            Try
                mDba.ExecNonQuery("delete from es_wf where PId = ?", Vals(wf.PId))
                Return True
            Catch ex As Exception
                Return Fail(ex)
            End Try
        End Function

        ''' <summary>With byFlag, whether the task drawn as shapeName works in manner coManner; else
        ''' whether it is of type taskType.</summary>
        Public Function CheckTaskBy(ByVal wf As cWorkflow, ByVal shapeName As String, ByVal byFlag As Boolean, Optional ByVal coManner As CESEnum_wftaskCoManner = 0, Optional ByVal taskType As CESEnum_wfTaskType = 0) As Boolean
            Dim t As cWfTask = wf.FindTask(shapeName)
            If t Is Nothing Then Return False
            Return If(byFlag, t.Flag = coManner, t.TType = taskType)
        End Function

        ''' <summary>True when transfer tasks of workflows start task tId; refs lists them
        ''' ("workflow.task, ...").</summary>
        Public Function CheckDoExist(ByVal tId As Integer, ByRef refs As String) As Boolean
            refs = ""
            Try
                Using rs As IESRecordset = Db().ExecQuery("select w.PName, t.TName from es_wft t join es_wf w on w.PId = t.PId where t.TIdNew = ? order by w.PName, t.TName", Vals(tId))
                    While Not rs.eof
                        refs &= If(refs = "", "", ",") & CStr(rs.fields("PName")) & "." & CStr(rs.fields("TName"))
                        rs.MoveNext()
                    End While
                End Using
            Catch ex As Exception
                Fail(ex)
            End Try
            Return refs <> ""
        End Function

        Private Const FldSql As String = "select f.RtfId, d.FldName, d.RealName, t.RttId, dt.DtName, t.Alias, t.Style, d.BaseType, d.IsVirtual from es_rtf f join es_rtt t on t.RttId = f.RttId join es_dt dt on dt.DtId = t.DtId join es_dtf d on d.DtfId = f.DtfId where f.RtId = ? and (? = 0 or t.RttId = ?) order by t.OrdNo, t.RttId, f.OrdNo, f.RtfId"

        ''' <summary>Fills flds with the fields of template rtId (of its table rttId, or all for 0),
        ''' each allowed to be edited.</summary>
        Public Function InitWftFlds(ByVal rtId As String, ByVal rttId As Integer, ByVal flds As WorkflowFields) As Boolean
            Try
                Using rs As IESRecordset = Db().ExecQuery(FldSql, Vals(rtId, rttId, rttId))
                    While Not rs.eof
                        flds.Add(New CESType_wftFld With {.RtfId = CInt(rs.fields("RtfId")), .RtfName = CStr(rs.fields("FldName")), .RttId = CInt(rs.fields("RttId")),
                                 .DtName = CStr(rs.fields("DtName")), .TabAlias = CStr(rs.fields("Alias", "")), .Style = CInt(rs.fields("Style")),
                                 .BaseType = CInt(rs.fields("BaseType")), .IsVirtual = CBool(rs.fields("IsVirtual"))})
                        rs.MoveNext()
                    End While
                End Using
                Return True
            Catch ex As Exception
                Return Fail(ex)
            End Try
        End Function

        ''' <summary>Makes task.Flds the fields of its template, keeping what the task already set on each.</summary>
        Public Function InitWftFlds(ByVal task As cWfTask) As Boolean
            Dim flds As New WorkflowFields
            If Not InitWftFlds(task.RtId, 0, flds) Then Return False
            For Each f As CESType_wftFld In flds
                Dim o As CESType_wftFld = task.Flds.ItemById(f.RtfId)
                If o Is Nothing Then Continue For
                f.Editable = o.Editable : f.Hidden = o.Hidden : f.DelData = o.DelData : f.ClearAtBack = o.ClearAtBack : f.AutoCommitData = o.AutoCommitData
            Next
            task.Flds = flds
            Return True
        End Function

        ''' <summary>The fields of template rtId as the targets a transfer task fills; Nothing on failure.</summary>
        Public Function GetDtFlds(ByVal rtId As String) As cWftDataTrans
            Try
                Dim dts As New cWftDataTrans
                Using rs As IESRecordset = Db().ExecQuery(FldSql, Vals(rtId, 0, 0))
                    While Not rs.eof
                        dts.Add(New CESType_wftDataTran With {.RtfIdTo = CInt(rs.fields("RtfId")), .RtfNameTo = CStr(rs.fields("FldName")), .FldRealName_To = CStr(rs.fields("RealName")),
                                .RttIdTo = CInt(rs.fields("RttId")), .DtName = CStr(rs.fields("DtName")), .Style_To = CInt(rs.fields("Style"))})
                        rs.MoveNext()
                    End While
                End Using
                Return dts
            Catch ex As Exception
                Fail(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>The rules of template rtId in their order (VBA rules left out with noVba); Nothing on failure.</summary>
        Public Function GetAllRules(ByVal rtId As String, Optional ByVal noVba As Boolean = False) As cWftRules
            Try
                Dim rules As New cWftRules
                Using rs As IESRecordset = Db().ExecQuery("select RuleId, RuleName, RuleType, Op from es_rule where RtId = ? and (? = 0 or AppVBA = 0) order by AppOrder, RuleId", Vals(rtId, If(noVba, 1, 0)))
                    While Not rs.eof
                        rules.Add(New CESType_wftRule With {.RuleId = CInt(rs.fields("RuleId")), .RuleName = CStr(rs.fields("RuleName")), .RuleType = CInt(rs.fields("RuleType")), .RuleOp = CStr(rs.fields("Op", ""))})
                        rs.MoveNext()
                    End While
                End Using
                Return rules
            Catch ex As Exception
                Fail(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>"TId:TName|..." of the tasks of workflow pId, for choosing the task a transfer starts.</summary>
        Public Function GetAllTasks(ByVal pId As Integer) As String
            Return Joined("select TId, TName from es_wft where PId = ? order by TId", "|", pId)
        End Function

        ''' <summary>"PId:PName" of every workflow.</summary>
        Public Function GetAllWfs(Optional ByVal pId As Integer = 0) As String()
            Dim s As String = Joined("select PId, PName from es_wf order by PName", "|")
            Return If(s = "", New String() {}, s.Split("|"c))
        End Function

        Private Function Joined(ByVal sql As String, ByVal sep As String, ParamArray v() As Object) As String
            Dim s As String = ""
            Try
                Using rs As IESRecordset = Db().ExecQuery(sql, Vals(v))
                    While Not rs.eof
                        s &= If(s = "", "", sep) & CStr(rs.fields(0)) & ":" & CStr(rs.fields(1))
                        rs.MoveNext()
                    End While
                End Using
            Catch ex As Exception
                Fail(ex)
            End Try
            Return s
        End Function

        ''' <summary>The template of the workflow task tId belongs to, or "".</summary>
        Public Function GetTaskRtId(ByVal tId As Integer) As String
            Try
                Return CStr(If(Db().ExecScalar("select w.RtId from es_wft t join es_wf w on w.PId = t.PId where t.TId = ?", Vals(tId)), ""))
            Catch ex As Exception
                Fail(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Saves the workflow XML of cWorkflow.ToXml as a new workflow of template rtId (the flag of the host's call is not used).</summary>
        Public Function FromSXml(ByVal xml As String, ByVal rtId As String, Optional ByVal asNew As Boolean = True) As Boolean
            Dim wf As New cWorkflow
            Try
                WfXml.FromXml(wf, xml)
            Catch ex As Exception
                Return Fail(ex)
            End Try
            wf.PId = 0 : wf.RtId = rtId
            For Each t As cWfTask In wf.Tasks
                t.TId = 0 : t.PId = 0 : t.RtId = rtId
            Next
            Return Save(wf)
        End Function
    End Class
End Namespace
