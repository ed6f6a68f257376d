Namespace CLDBCommon
    ''' <summary>
    ''' Shared facade over the repositories, called from every area. This part holds users and roles;
    ''' each area adds its members in TemplateService.&lt;Area&gt;.vb. Failures raise.
    ''' </summary>
    Partial Public Class TemplateService

        ''' <summary>Users as ESUserRepo.GetList filters them (no argument: every user).</summary>
        Public Shared Function getESUsers(Optional ByVal deptIds As String = "", Optional ByVal roleId As Integer = 0, Optional ByVal disabled As Integer = -1, Optional ByVal nameLike As String = "",
                                          Optional ByVal includeSub As Boolean = False, Optional ByVal userIds As String = "", Optional ByVal withRoles As Boolean = False, Optional ByVal top As Integer = 0,
                                          Optional ByVal reserved1 As Boolean = False) As ESUsers
            Dim r As New ESUserRepo
            r.Connect(SessionContext.ConnState, "", "")
            getESUsers = r.GetList(deptIds, roleId, disabled, nameLike, includeSub, userIds, withRoles, top, reserved1)
            If getESUsers Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
        End Function

        ''' <summary>Whether the role may read all data (its ReadAllData right).</summary>
        Public Shared Function CanReadAllData(ByVal roleId As Integer) As Boolean
            Dim ps As New cESParams
            DBHelper.SetCol(ps, "RoleId", roleId)
            Return CInt(If(DBHelper.CreateDba2Local(SessionContext.ConnState.db).ExecScalar("select ReadAllData from es_role where RoleId = ?", ps), 0)) <> 0
        End Function
    End Class
End Namespace
