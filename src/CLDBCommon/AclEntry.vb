Namespace CLDBCommon
    ''' <summary>One right on a template, held by a role (AuthBy 0) or a user (AuthBy 1).</summary>
    Public Class AclEntry
        Public AuthId As Integer
        Public AuthBy As Integer
        Public RoleId As Integer
        Public RoleName As String = ""
        Public UserId As Integer
        Public UserName As String = ""
        Public DeptIds As String = ""
        Public DeptNames As String = ""
        Public DeptScope As Integer
        Public C, U, D, R, Prt, CanLock, CanUnlock, SaveLocal, Export, ExportList As Boolean
        Public InitData, DeleteDetails, InitPic, CanWatchWfProc, RelaDoc, BatchUpd As Boolean
        Public AdvRead As New cAclAdvRead
        Public AdvUpd As New cAclAdvUpd
    End Class
End Namespace
