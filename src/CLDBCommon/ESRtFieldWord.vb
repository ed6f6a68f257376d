Namespace CLDBCommon
    ''' <summary>A field of a Word template's data table, as the document filling needs it.</summary>
    Public Class ESRtFieldWord
        Public Id As Integer
        Public Name As String = ""
        Public BaseType As CESEnum_BaseType
        Public DataType As String = ""
        Public DataFormat As String = ""
    End Class
End Namespace
