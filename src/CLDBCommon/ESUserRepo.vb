Namespace CLDBCommon
    ''' <summary>Users (es_user with their department and roles) and the users' recent-items lists.</summary>
    Public Class ESUserRepo
        Inherits ESRepoBase

        Private Const UserSql As String = "select u.UserId, u.LoginName, u.UserName, u.DeptId, ifnull(d.DeptName,'') as DeptName, ifnull(d.Path,'') as Path, u.OrdNum," &
            " u.IsAdministrator, u.IsAuthAdmin, u.IsDeptAdmin, {0} as RoleNames from es_user u left join es_dept d on d.DeptId = u.DeptId where 1=1"
        Private Const RoleNamesSql As String = "(select ifnull(group_concat(r.RoleName order by r.RoleName),'') from es_user_role ur join es_role r on r.RoleId = ur.RoleId where ur.UserId = u.UserId)"

        ''' <summary>
        ''' Users filtered by departments (comma ids; includeSub adds those below), role, disabled
        ''' state (-1 any), a name or login part, user ids (comma list) and count (top, 0 all).
        ''' RoleNames is filled when withRoles. The two trailing flags of the host's calls are not used.
        ''' </summary>
        Public Function GetList(Optional ByVal deptIds As String = "", Optional ByVal roleId As Integer = 0, Optional ByVal disabled As Integer = -1, Optional ByVal nameLike As String = "",
                                Optional ByVal includeSub As Boolean = False, Optional ByVal userIds As String = "", Optional ByVal withRoles As Boolean = False, Optional ByVal top As Integer = 0,
                                Optional ByVal reserved1 As Boolean = False, Optional ByVal reserved2 As Boolean = False) As ESUsers
            ClearErr()
            Try
                Dim sql As String = String.Format(UserSql, If(withRoles, RoleNamesSql, "''")), ps As New cESParams
                If deptIds <> "" Then
                    sql &= If(includeSub, " and exists (select 1 from es_dept r where find_in_set(r.DeptId, ?) and d.Path like concat(r.Path, '%'))", " and find_in_set(u.DeptId, ?)")
                    DBHelper.SetCol(ps, "deptIds", deptIds)
                End If
                If roleId > 0 Then sql &= " and exists (select 1 from es_user_role x where x.UserId = u.UserId and x.RoleId = ?)" : DBHelper.SetCol(ps, "roleId", roleId)
                If disabled >= 0 Then sql &= " and u.Disabled = ?" : DBHelper.SetCol(ps, "disabled", disabled)
                If nameLike <> "" Then sql &= " and (u.UserName like ? or u.LoginName like ?)" : DBHelper.SetCol(ps, "n1", "%" & nameLike & "%") : DBHelper.SetCol(ps, "n2", "%" & nameLike & "%")
                If userIds <> "" Then sql &= " and find_in_set(u.UserId, ?)" : DBHelper.SetCol(ps, "userIds", userIds)
                sql &= " order by u.OrdNum, u.UserId"
                If top > 0 Then sql &= " limit " & top
                Return ReadUsers(Dba, sql, ps)
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>The signed-in user's record, found by login name or user name (enabled users only).</summary>
        Friend Shared Function FindByName(ByVal dba As IDBAccessor, ByVal name As String) As ESUser
            Dim ps As New cESParams
            DBHelper.SetCol(ps, "l", name) : DBHelper.SetCol(ps, "n", name)
            Dim us As ESUsers = ReadUsers(dba, String.Format(UserSql, RoleNamesSql) & " and u.Disabled = 0 and (u.LoginName = ? or u.UserName = ?) order by u.UserId", ps)
            Return us.FirstOrDefault()
        End Function

        Private Shared Function ReadUsers(ByVal dba As IDBAccessor, ByVal sql As String, ByVal ps As cESParams) As ESUsers
            Dim res As New ESUsers
            Using rs As IESRecordset = dba.ExecQuery(sql, ps)
                While Not rs.eof
                    res.Add(New ESUser With {.Id = CInt(rs.fields("UserId")), .LoginName = rs.fields("LoginName", ""), .Name = rs.fields("UserName", ""),
                        .DeptId = CInt(rs.fields("DeptId", 0)), .DeptName = rs.fields("DeptName", ""), .RoleNames = rs.fields("RoleNames", ""),
                        .IsAdministrator = CInt(rs.fields("IsAdministrator", 0)) <> 0, .IsAuthAdmin = CInt(rs.fields("IsAuthAdmin", 0)) <> 0, .IsDeptAdmin = CInt(rs.fields("IsDeptAdmin", 0)) <> 0})
                    rs.MoveNext()
                End While
            End Using
            Return res
        End Function

        ''' <summary>
        ''' Enabled users for the user picker, as rows UserName, LoginName, DeptName, UserId, DeptId,
        ''' Path, OrdNum: those sharing a role with sameRoleUserId (0: all), below the root
        ''' departments (comma ids, "" all), without exceptUserIds. Trailing options are not used.
        ''' </summary>
        Public Function GetUserLists(ByVal sameRoleUserId As Integer, ByVal rootDeptIds As String, ByVal exceptUserIds As String, ParamArray opts() As Object) As IESRecordset
            ClearErr()
            Try
                Dim sql As String = "select u.UserName, u.LoginName, ifnull(d.DeptName,'') as DeptName, u.UserId, u.DeptId, ifnull(d.Path,'') as Path, u.OrdNum" &
                    " from es_user u left join es_dept d on d.DeptId = u.DeptId where u.Disabled = 0", ps As New cESParams
                If sameRoleUserId > 0 Then
                    sql &= " and u.UserId in (select a.UserId from es_user_role a join es_user_role b on b.RoleId = a.RoleId where b.UserId = ?)"
                    DBHelper.SetCol(ps, "sameRole", sameRoleUserId)
                End If
                If rootDeptIds <> "" Then sql &= " and exists (select 1 from es_dept r where find_in_set(r.DeptId, ?) and d.Path like concat(r.Path, '%'))" : DBHelper.SetCol(ps, "roots", rootDeptIds)
                If exceptUserIds <> "" Then sql &= " and not find_in_set(u.UserId, ?)" : DBHelper.SetCol(ps, "except", exceptUserIds)
                Return Dba.ExecQuery(sql & " order by Path, u.OrdNum, u.UserId", ps)
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>The user's recent list of this kind: object ids, newest first, comma-separated.</summary>
        Public Function GetURecent(ByVal userId As Integer, ByVal recType As Integer) As String
            ClearErr()
            Try
                Return CStr(If(Scalar("select Items from es_urecent where UserId = ? and RecType = ?", userId, recType), ""))
            Catch ex As Exception
                SetErr(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Puts objId at the head of the user's recent list, keeping at most maxCount ids.</summary>
        Public Function SaveURecent(ByVal userId As Integer, ByVal recType As Integer, ByVal objId As String, Optional ByVal maxCount As Integer = 10) As Boolean
            Dim items As New List(Of String) From {CStr(objId)}
            For Each s As String In GetURecent(userId, recType).Split(","c)
                If s <> "" AndAlso s <> CStr(objId) AndAlso items.Count < maxCount Then items.Add(s)
            Next
            If ErrNumber <> 0 Then Return False
            Try
                Exec("insert into es_urecent (UserId, RecType, Items) values (?, ?, ?) on duplicate key update Items = values(Items)", userId, recType, String.Join(",", items))
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function
    End Class
End Namespace
