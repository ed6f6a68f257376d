Namespace CLDBCommon
    ''' <summary>
    ''' Shared look-ups of departments, roles and the other directories the pickers list. Each
    ''' area adds its members in DeptQuery.&lt;Area&gt;.vb. Failures raise.
    ''' </summary>
    Partial Public Class DeptQuery

        Private Shared Function Dba() As IDBAccessor
            Return DBHelper.CreateDba2Local(SessionContext.ConnState.db)
        End Function

        ''' <summary>
        ''' Departments, parents before children: the roots (comma ids; "" all) and those below
        ''' them, down to level levels below a root (-1 no limit).
        ''' </summary>
        Public Shared Function GetDeptList(Optional ByVal rootIds As String = "", Optional ByVal level As Integer = -1) As ESDepts
            Dim ps As New cESParams, sql As String = "select d.*, ifnull(p.DeptNo,'') as SuperNo, " &
                If(rootIds = "", "0", "(select min(length(r.Path)) from es_dept r where find_in_set(r.DeptId, ?) and d.Path like concat(r.Path, '%'))") & " as RootLen" &
                " from es_dept d left join es_dept p on p.DeptId = d.SuperId"
            If rootIds <> "" Then
                sql &= " where exists (select 1 from es_dept r where find_in_set(r.DeptId, ?) and d.Path like concat(r.Path, '%'))"
                DBHelper.SetCol(ps, "roots", rootIds) : DBHelper.SetCol(ps, "roots2", rootIds)
            End If
            Dim res As New ESDepts
            Using rs As IESRecordset = Dba().ExecQuery(sql & " order by d.Path, d.OrdNum", ps)
                While Not rs.eof
                    Dim d As New ESDept With {.Id = CInt(rs.fields("DeptId")), .No = rs.fields("DeptNo", ""), .Name = rs.fields("DeptName", ""),
                        .SuperId = CInt(rs.fields("SuperId", 0)), .SuperNo = rs.fields("SuperNo", ""), .Path = rs.fields("Path", ""), .FullName = rs.fields("FullName", ""),
                        .IsOrg = CInt(rs.fields("IsOrg", 0)) <> 0, .IsOuter = CInt(rs.fields("IsOuter", 0)) <> 0}
                    Dim below As Integer = d.Path.Substring(CInt(rs.fields("RootLen", 0))).Count(Function(c) c = "/"c) - If(rootIds = "", 2, 0)
                    If level < 0 OrElse below <= level Then res.Add(d)
                    rs.MoveNext()
                End While
            End Using
            Return res
        End Function

        ''' <summary>
        ''' Roles by name: all, or those in roleIds (comma ids), only the signed-in user's when
        ''' mineOnly. The host's last flag is not used. Path is the dotted chain of class ids.
        ''' </summary>
        Public Shared Function GetAllRole(Optional ByVal mineOnly As Boolean = False, Optional ByVal roleIds As String = "", Optional ByVal reserved As Boolean = False) As ESRoles
            Dim ps As New cESParams, sql As String = "select RoleId, RoleName, ClassId from es_role r where 1=1"
            If roleIds <> "" Then sql &= " and find_in_set(r.RoleId, ?)" : DBHelper.SetCol(ps, "ids", roleIds)
            If mineOnly Then sql &= " and r.RoleId in (select RoleId from es_user_role where UserId = ?)" : DBHelper.SetCol(ps, "uid", SessionContext.ConnState.loginInfo.userId)
            Dim classes As ESRoleClasses = GetAllRoleClass(), res As New ESRoles
            Using rs As IESRecordset = Dba().ExecQuery(sql & " order by r.RoleName, r.RoleId", ps)
                While Not rs.eof
                    Dim r As New ESRole With {.Id = CInt(rs.fields("RoleId")), .Name = rs.fields("RoleName", ""), .ClassId = CInt(rs.fields("ClassId", 0))}
                    Dim c As ESRoleClass = classes.Find(Function(x) x.Id = r.ClassId)
                    While c IsNot Nothing
                        r.Path = c.Id & If(r.Path = "", "", "." & r.Path)
                        Dim superId As Integer = c.SuperId
                        c = If(superId = 0 OrElse superId = c.Id, Nothing, classes.Find(Function(x) x.Id = superId))
                    End While
                    res.Add(r)
                    rs.MoveNext()
                End While
            End Using
            Return res
        End Function

        ''' <summary>Role classes, parents before children.</summary>
        Public Shared Function GetAllRoleClass() As ESRoleClasses
            Dim all As New ESRoleClasses, res As New ESRoleClasses
            Using rs As IESRecordset = Dba().ExecQuery("select ClassId, ClassName, SuperId from es_role_class order by ClassName, ClassId", New cESParams)
                While Not rs.eof
                    all.Add(New ESRoleClass With {.Id = CInt(rs.fields("ClassId")), .Name = rs.fields("ClassName", ""), .SuperId = CInt(rs.fields("SuperId", 0))})
                    rs.MoveNext()
                End While
            End Using
            ' Roots first, then each class once its parent is in (classes under a missing parent last).
            Dim added As Boolean = True
            While added
                added = False
                For Each c As ESRoleClass In all.ToArray()
                    If c.SuperId = 0 OrElse res.Exists(Function(x) x.Id = c.SuperId) Then res.Add(c) : all.Remove(c) : added = True
                Next
            End While
            res.AddRange(all)
            Return res
        End Function
    End Class
End Namespace
