Namespace CLDBCommon
    ''' <summary>The rights of a template.</summary>
    Public Class AclList
        Inherits List(Of AclEntry)
    End Class
End Namespace
