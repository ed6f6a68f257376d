Namespace CLDBCommon
    ''' <summary>A class (folder) of standard definitions of one type; FullName is the comma path of names.</summary>
    Public Class ESStdClassItem
        Public Id As Integer
        Public Name As String = ""
        Public SuperId As Integer
        Public StdType As CESEnum_StdType
        Public FullName As String = ""
        Public SuperFullName As String = ""
        ''' <summary>The ids from the top class down to this one, as ".5.17.".</summary>
        Public Path As String = ""
    End Class
End Namespace
