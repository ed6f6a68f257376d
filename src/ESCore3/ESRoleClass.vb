Namespace ESCore3
    ''' <summary>A role class (table es_role_class); classes nest by SuperId.</summary>
    Public Class ESRoleClass
        Public Id As Integer
        Public Name As String = ""
        Public SuperId As Integer
    End Class
End Namespace
