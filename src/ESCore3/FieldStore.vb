Namespace ESCore3
    ''' <summary>
    ''' The session's data store (SessionContext.Esm). This part holds what needs only the session
    ''' and the database; each area adds its members in FieldStore.&lt;Area&gt;.vb. Failures set
    ''' ErrNumber/ErrDescription and return False, "" or Nothing.
    ''' </summary>
    Partial Public Class FieldStore
        Public ErrNumber As Integer
        Public ErrDescription As String = ""

        ''' <summary>The store works on the session's database; this only clears the last error.</summary>
        Public Sub Connect(ByVal conn As CESTypeConnState, Optional ByVal svc As String = "", Optional ByVal token As String = "")
            ErrNumber = 0 : ErrDescription = ""
        End Sub

        ''' <summary>Keys of getUserInfo, in the numbering of the built-in user-information standards (BuiltInId 1, 2, ...).</summary>
        Private Shared ReadOnly UserInfoKeys As String() = {"UserId", "LoginName", "UserName", "DeptId", "DeptNo", "DeptName", "RoleNames", "Email", "Mobile"}

        Private Function UserRepo() As ESUserRepo
            ErrNumber = 0 : ErrDescription = ""
            Dim r As New ESUserRepo
            r.Connect(SessionContext.ConnState, "", "")
            Return r
        End Function

        ''' <summary>The user's recent list of this kind (ids, newest first, comma-separated).</summary>
        Public Function GetURecent(ByVal userId As Integer, ByVal recType As Enum_URecType) As String
            Dim r As ESUserRepo = UserRepo()
            GetURecent = r.GetURecent(userId, recType)
            ErrNumber = r.ErrNumber : ErrDescription = r.ErrDescription
        End Function

        ''' <summary>Puts objId at the head of the user's recent list, keeping at most maxCount ids.</summary>
        Public Function SaveURecent(ByVal userId As Integer, ByVal recType As Enum_URecType, ByVal objId As String, Optional ByVal maxCount As Integer = 10) As Boolean
            Dim r As ESUserRepo = UserRepo()
            SaveURecent = r.SaveURecent(userId, recType, objId, maxCount)
            ErrNumber = r.ErrNumber : ErrDescription = r.ErrDescription
        End Function

        ''' <summary>Key of info that holds the value of built-in standard builtInId.</summary>
        Public Function getUserInfoKey(ByVal builtInId As Integer) As String
            Return If(builtInId >= 1 AndAlso builtInId <= UserInfoKeys.Length, UserInfoKeys(builtInId - 1), "B" & builtInId)
        End Function

        ''' <summary>Fills info with the user's values under the keys of getUserInfoKey (cleared first when clear).</summary>
        Public Function getUserInfo(ByVal info As Dictionary(Of String, Object), ByVal userId As Integer, Optional ByVal clear As Boolean = True) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Try
                If clear Then info.Clear()
                Dim ps As New cESParams
                DBHelper.SetCol(ps, "UserId", userId)
                Using rs As IESRecordset = DBHelper.CreateDba2Local(SessionContext.ConnState.db).ExecQuery(
                    "select u.UserId, u.LoginName, u.UserName, u.DeptId, ifnull(d.DeptNo,'') as DeptNo, ifnull(d.DeptName,'') as DeptName," &
                    " (select ifnull(group_concat(r.RoleName order by r.RoleName),'') from es_user_role ur join es_role r on r.RoleId = ur.RoleId where ur.UserId = u.UserId) as RoleNames," &
                    " u.Email, u.Mobile from es_user u left join es_dept d on d.DeptId = u.DeptId where u.UserId = ?", ps)
                    If rs.eof Then Throw New ArgumentException("Unknown user: " & userId)
                    For Each k As String In UserInfoKeys
                        info(k) = rs.fields(k, "")
                    Next
                End Using
                Return True
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Marks object key as opened by this session. isOpened tells whether another session has
        ''' it open; an exclusive open, or an open of what another session holds exclusively, fails then.
        ''' </summary>
        Public Function MarkOpen(ByVal key As String, ByVal name As String, ByVal exclusive As Boolean, Optional ByRef isOpened As Boolean = False) As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Try
                Dim dba As IDBAccessor = DBHelper.CreateDba2Local(SessionContext.ConnState.db), li As CESTypeLoginInfo = SessionContext.ConnState.loginInfo
                Dim ps As New cESParams
                DBHelper.SetCol(ps, "k", key) : DBHelper.SetCol(ps, "s", li.sesId)
                Using rs As IESRecordset = dba.ExecQuery("select u.UserName, m.IsExclusive from es_open_mark m left join es_user u on u.UserId = m.UserId where m.ObjKey = ? and m.SesId <> ? order by m.IsExclusive desc", ps)
                    isOpened = Not rs.eof
                    If isOpened AndAlso (exclusive OrElse CInt(rs.fields("IsExclusive", 0)) <> 0) Then
                        ErrNumber = -1 : ErrDescription = name & ": opened by " & CStr(rs.fields("UserName", ""))
                        Return False
                    End If
                End Using
                DBHelper.SetCol(ps, "ObjName", name) : DBHelper.SetCol(ps, "UserId", li.userId)
                DBHelper.SetCol(ps, "IsExclusive", If(exclusive, 1, 0)) : DBHelper.SetCol(ps, "OpenTime", Now, ESDataTypes.ES_DATE)
                dba.ExecNonQuery("replace into es_open_mark (ObjKey, SesId, ObjName, UserId, IsExclusive, OpenTime) values (?, ?, ?, ?, ?, ?)", ps)
                Return True
            Catch ex As Exception
                ErrNumber = -1 : ErrDescription = ex.Message
                Return False
            End Try
        End Function
    End Class
End Namespace
