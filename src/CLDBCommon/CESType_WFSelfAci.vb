Namespace CLDBCommon
    ''' <summary>An entry of a workflow's own access list: a role or a user, with departments.</summary>
    Public Class CESType_WFSelfAci
        Public Property AuthBy As Integer
        Public Property RoleId As Integer
        Public Property RoleName As String = ""
        Public Property UserId As Integer
        Public Property UserName As String = ""
        Public Property DeptScope As Integer
        Public Property DeptIds As String = ""
        Public Property DeptNames As String = ""
    End Class
End Namespace
