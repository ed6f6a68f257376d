Namespace ESCore3
    ''' <summary>A role (table es_role). Path is the dotted chain of its role class ids ("1.4").</summary>
    Public Class ESRole
        Public Id As Integer
        Public Name As String = ""
        Public ClassId As Integer
        Public Path As String = ""
    End Class
End Namespace
