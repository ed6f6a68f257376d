Namespace CLDBCommon
    ''' <summary>A stored signature image of a user.</summary>
    Public Class ESSignature
        Public SignId As Integer
        Public SignatureName As String = ""
        Public SignatureFilePath As String = ""
    End Class
End Namespace
