Namespace CLDBCommon
    ''' <summary>A role that may execute a task, with the departments it is taken from.</summary>
    Public Class CESType_wftRole
        Public Property RoleId As Integer
        Public Property RoleName As String = ""
        Public Property DeptScope As CESEnum_wfDeptScope
        Public Property DeptIds As String = ""
        Public Property DeptNames As String = ""
    End Class
End Namespace
