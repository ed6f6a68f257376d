Namespace ESCore3
    ''' <summary>A list of role classes, parents before children.</summary>
    Public Class ESRoleClasses
        Inherits List(Of ESRoleClass)
    End Class
End Namespace
