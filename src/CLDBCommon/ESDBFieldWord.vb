Namespace CLDBCommon
    ''' <summary>A database field behind a Word template's data table, with its standard.</summary>
    Public Class ESDBFieldWord
        Public Id As Integer
        Public Name As String = ""
        Public BaseType As CESEnum_BaseType
        Public DataType As String = ""
        Public StdId As Integer
        Public StdType As CESEnum_StdType
        Public StdName As String = ""
        Public ListFill As String = ""
    End Class
End Namespace
