Namespace CLDBCommon
    ''' <summary>A user's stored signatures.</summary>
    Public Class ESSignatures
        Inherits List(Of ESSignature)
    End Class
End Namespace
