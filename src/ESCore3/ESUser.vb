Namespace ESCore3
    ''' <summary>A user of the system (table es_user) with the names of its roles.</summary>
    Public Class ESUser
        Public Id As Integer
        Public Name As String = ""
        Public LoginName As String = ""
        Public DeptId As Integer
        Public DeptName As String = ""
        Public RoleNames As String = ""
        Public IsAuthAdmin As Boolean
        Public IsDeptAdmin As Boolean
        Public IsAdministrator As Boolean
    End Class
End Namespace
