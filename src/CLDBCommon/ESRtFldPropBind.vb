Namespace CLDBCommon
    ''' <summary>A property of a media/map field (Type) written into another field of the table.</summary>
    Public Class ESRtFldPropBind
        Public Type As Integer
        Public BindRtfId As Integer
        Public BindRtfName As String = ""
    End Class
End Namespace
