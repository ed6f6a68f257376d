Namespace CLDBCommon
    Partial Public Class TemplateService

        ''' <summary>
        ''' Templates a user may pick: userId 0 (or an administrator) gets every template; anyone
        ''' else those they design or hold a right on, by user or through a role. The flags of the
        ''' host's call narrow nothing further here.
        ''' </summary>
        Public Shared Function GetTemplates(ByVal userId As Integer, ByVal byScope As Boolean, ParamArray flags() As Boolean) As TemplateList
            Dim r As New cTmpRepo
            r.Connect(SessionContext.ConnState)
            Dim admin As Boolean = userId = 0 OrElse (SessionContext.User IsNot Nothing AndAlso SessionContext.User.Id = userId AndAlso SessionContext.User.IsAdministrator)
            If admin Then Return r.GetList("")
            Return r.GetList("t.RtId IN (SELECT RtId FROM es_tmp_designer WHERE UserId = ? UNION SELECT RtId FROM es_tmp_acl WHERE UserId = ? OR RoleId IN (SELECT RoleId FROM es_user_role WHERE UserId = ?))", userId, userId, userId)
        End Function

        Public Shared Function GetTmps(ByVal userId As Integer, ByVal byScope As Boolean, ParamArray flags() As Boolean) As TemplateList
            Return GetTemplates(userId, byScope, flags)
        End Function

        Public Shared Function GetTmpsByFillScope(ByVal userId As Integer, ByVal byScope As Boolean, ParamArray flags() As Boolean) As TemplateList
            Return GetTemplates(userId, byScope, flags)
        End Function

        ''' <summary>The name of the template rtId ("" when there is none).</summary>
        Public Shared Function GetTmpName(ByVal rtId As String) As String
            If Not IsNumeric(rtId) Then Return ""
            Dim l As TemplateList = New cTmpRepo().GetList("t.RtId = ?", CInt(rtId))
            Return If(l.Count = 0, "", l(0).RtName)
        End Function

        ''' <summary>The operation groups of a template.</summary>
        Public Shared Function GetTmpOpGroup(ByVal rtId As String) As List(Of cTmpOpGroup)
            Dim r As New cTmpOpGroupRepo
            r.Connect(SessionContext.ConnState)
            Return r.GetAll(rtId, 0)
        End Function

        ''' <summary>The global rights manager (see cTmpRepo.GetGlobalSafe): -1 and False when none.</summary>
        Public Shared Sub GetGlobalSafe(ByRef userId As Integer, ByRef exists As Boolean)
            Dim r As New cTmpRepo
            r.Connect(SessionContext.ConnState)
            r.GetGlobalSafe(userId, exists)
        End Sub

        ''' <summary>The data tables of the templates the filter names.</summary>
        Public Shared Function GetRtTables(ByVal filter As CESType_FilterRtTable) As ESRtTables
            Dim r As New ESRtTableRepo
            r.Connect(SessionContext.ConnState)
            Return r.GetAll(filter, True, False, False)
        End Function
    End Class
End Namespace
