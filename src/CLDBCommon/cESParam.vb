Namespace CLDBCommon
    ''' <summary>
    ''' One column value of a cESParams list.
    ''' </summary>
    Public Class cESParam
        Public Name As String
        Public Value As Object
        Public DataType As ESDataTypes
    End Class
End Namespace
