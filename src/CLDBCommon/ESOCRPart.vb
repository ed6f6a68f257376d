Namespace CLDBCommon
    ''' <summary>One result of a text-recognition standard: PartType 0 is a header field, other types are line-item columns.</summary>
    Public Class ESOCRPart
        Public PartId As Integer
        Public PartName As String = ""
        Public PartType As Integer
    End Class
End Namespace
