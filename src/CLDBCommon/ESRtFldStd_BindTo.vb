Namespace CLDBCommon
    ''' <summary>A field an auto id or OCR part is written into.</summary>
    Public Class ESRtFldStd_BindTo
        Public BindRtfId As Integer
        Public BindRtfName As String = ""
        Public Content As String = ""
        Public PartId As Integer
        Public OCRPartType As Integer
        ''' <summary>The kind of auto-id part the field fills.</summary>
        Public Type As CESEnum_IdPartType
    End Class
End Namespace
