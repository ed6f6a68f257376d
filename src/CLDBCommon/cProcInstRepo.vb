Namespace CLDBCommon
    ''' <summary>Process instances of workflows; here the test of who would execute a task.</summary>
    Public Class cProcInstRepo
        Public ErrNumber As Integer
        Public ErrDescription As String = ""
        Private mDba As IDBAccessor

        Public Sub Connect(ByVal conn As ESCore3.CESTypeConnState, Optional ByVal svc As String = "", Optional ByVal token As String = "")
            mDba = DBHelper.CreateDba2Local(conn.db, conn.server)
        End Sub

        ''' <summary>
        ''' Names (comma-joined) of the users who would execute task when starterId started the
        ''' form and senderId sends it on: every enabled user for no scopes, else the users of each
        ''' scope joined (or met, with LogicAnd); with ExceptCom the users in comUserIds, who did
        ''' the task already, are left out. fldValue stands for the value of a field scope's field.
        ''' Defined actors: 0 the starter, 1 the sender, 2 both; relations 0 the actor, 1 the
        ''' actor's department, 2 its heads, 3 the heads of the department above.
        ''' </summary>
        Public Function TestTaskUser(ByVal task As cWfTask, ByVal starterId As Integer, ByVal senderId As Integer, ByVal comUserIds As String, ByVal fldValue As String) As String
            Dim users As New List(Of Object())
            Using rs As IESRecordset = mDba.ExecQuery("select u.UserId, u.LoginName, u.UserName, u.DeptId, u.IsDeptAdmin, d.DeptName, d.DeptNo, d.FullName, d.SuperId from es_user u left join es_dept d on d.DeptId = u.DeptId where u.Disabled = 0 order by u.OrdNum, u.UserId", Nothing)
                While Not rs.eof
                    users.Add(New Object() {CInt(rs.fields(0)), CStr(rs.fields(1, "")), CStr(rs.fields(2, "")), CInt(rs.fields(3, 0)), CBool(rs.fields(4, False)), CStr(rs.fields(5, "")), CStr(rs.fields(6, "")), CStr(rs.fields(7, "")), CInt(rs.fields(8, 0))})
                    rs.MoveNext()
                End While
            End Using
            Dim roles As New List(Of Integer())
            Using rs As IESRecordset = mDba.ExecQuery("select UserId, RoleId from es_user_role", Nothing)
                While Not rs.eof
                    roles.Add(New Integer() {CInt(rs.fields(0)), CInt(rs.fields(1))})
                    rs.MoveNext()
                End While
            End Using
            Dim deptOf As Func(Of Integer, Integer) = Function(uid) users.Where(Function(u) CInt(u(0)) = uid).Select(Function(u) CInt(u(3))).FirstOrDefault()
            Dim superOf As Func(Of Integer, Integer) = Function(uid) users.Where(Function(u) CInt(u(0)) = uid).Select(Function(u) CInt(u(8))).FirstOrDefault()
            Dim inList As Func(Of String, Object, Boolean) = Function(list, v) Split(list, ",").Any(Function(x) String.Equals(Trim(x), CStr(v), StringComparison.OrdinalIgnoreCase))
            Dim found As HashSet(Of Integer) = Nothing
            If task.Auth.AuthType <> CESEnum_wfAuthType.NoAuth Then
                For Each sc As CESType_wftAuthScope In task.Auth.Scopes
                    Dim one As IEnumerable(Of Object()) = New List(Of Object())
                    Select Case sc.ScopeType
                        Case CESEnum_wfScopeType.RoleInGroup
                            one = users.Where(Function(u) task.Auth.Roles.Any(Function(r) roles.Any(Function(ur) ur(0) = CInt(u(0)) AndAlso ur(1) = r.RoleId) AndAlso
                                (r.DeptScope <> CESEnum_wfDeptScope.wfDeptSpecified OrElse inList(r.DeptIds, u(3))) AndAlso
                                (r.DeptScope <> CESEnum_wfDeptScope.wfDeptStarter OrElse CInt(u(3)) = deptOf(starterId))))
                        Case CESEnum_wfScopeType.DefinedActors
                            Dim actors As Integer() = If(sc.ActorType = 0, {starterId}, If(sc.ActorType = 1, {senderId}, {starterId, senderId}))
                            Dim rel As String = If(sc.Relation = "", "0", sc.Relation)
                            one = users.Where(Function(u) actors.Any(Function(a) (inList(rel, 0) AndAlso CInt(u(0)) = a) OrElse (inList(rel, 1) AndAlso CInt(u(3)) = deptOf(a)) OrElse
                                (inList(rel, 2) AndAlso CBool(u(4)) AndAlso CInt(u(3)) = deptOf(a)) OrElse (inList(rel, 3) AndAlso CBool(u(4)) AndAlso CInt(u(3)) = superOf(a))))
                        Case CESEnum_wfScopeType.RtfMeans
                            Dim col As Integer = {0, 1, 2, 3, 5, 6, 7}(Math.Min(Math.Max(sc.RtfMeaning, 0), 6))
                            one = users.Where(Function(u) inList(fldValue, u(col)))
                        Case CESEnum_wfScopeType.Users
                            one = users.Where(Function(u) inList(sc.UserIds, u(0)))
                    End Select
                    Dim ids As New HashSet(Of Integer)(one.Select(Function(u) CInt(u(0))))
                    If found Is Nothing Then
                        found = ids
                    ElseIf task.Auth.LogicAnd Then
                        found.IntersectWith(ids)
                    Else
                        found.UnionWith(ids)
                    End If
                Next
            End If
            Return String.Join(",", users.Where(Function(u) (found Is Nothing OrElse found.Contains(CInt(u(0)))) AndAlso
                Not (task.Auth.ExceptCom <> 0 AndAlso inList(comUserIds, u(0)))).Select(Function(u) CStr(u(2))))
        End Function
    End Class
End Namespace
