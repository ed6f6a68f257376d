Namespace CLDBCommon
    ''' <summary>A number series found for an auto-id: its prefix and postfix, the largest number used and the next one (as text of the sequence width).</summary>
    Public Class CESType_IdRec
        Public Prefix As String = ""
        Public Postfix As String = ""
        Public MaxNumTxt As String = ""
        Public NextNumTxt As String = ""
    End Class
End Namespace
