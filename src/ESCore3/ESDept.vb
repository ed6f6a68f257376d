Namespace ESCore3
    ''' <summary>
    ''' A department (table es_dept). Path is the chain of ids from the top ("/1/5/"), so a prefix
    ''' match finds a department and those below it; FullName is the chain of names.
    ''' </summary>
    Public Class ESDept
        Public Id As Integer
        Public No As String = ""
        Public Name As String = ""
        Public SuperId As Integer
        Public SuperNo As String = ""
        Public Path As String = ""
        Public FullName As String = ""
        Public IsOrg As Boolean
        Public IsOuter As Boolean
    End Class
End Namespace
