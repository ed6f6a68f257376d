' Stand-in for the electronic seal pad: see SignPadCapture.
Namespace ESSignPad
    Public Class frmSignature
        Public Function showAndReturn(ByVal path As String) As Boolean
            Return SignPadCapture.Capture(path, "signature pad")
        End Function
    End Class
End Namespace
