Namespace ESCore3
    ''' <summary>A list of roles.</summary>
    Public Class ESRoles
        Inherits List(Of ESRole)
    End Class
End Namespace
