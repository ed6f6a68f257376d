Namespace CLDBCommon
    ''' <summary>One level of a grade tree: the data-table field of that level and its sort order.</summary>
    Public Class ESStdTreeGradeFld
        Public FldId As Integer
        Public FldName As String = ""
        Public OrdType As Integer
    End Class
End Namespace
