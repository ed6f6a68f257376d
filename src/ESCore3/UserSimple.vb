Namespace ESCore3
    ''' <summary>A picked user (or role): id, name, login, order and department name.</summary>
    Public Class UserSimple
        Public Id As Integer
        Public Name As String = ""
        Public LoginName As String = ""
        Public OrdNum As Integer
        Public DeptName As String = ""

        Public Sub New(ByVal id As Integer, ByVal name As String, Optional ByVal loginName As String = "", Optional ByVal ordNum As Integer = 0, Optional ByVal deptName As String = "")
            Me.Id = id : Me.Name = name : Me.LoginName = loginName : Me.OrdNum = ordNum : Me.DeptName = deptName
        End Sub

        ''' <summary>The name, when the item is a role.</summary>
        Public ReadOnly Property RoleName As String
            Get
                Return Name
            End Get
        End Property
    End Class
End Namespace
