' Stand-in for the Huawei signing tablet: see SignPadCapture.
Namespace ESSignPad
    Public Class frmHWSignPad
        Public Function showAndReturn(ByVal path As String) As Boolean
            Return SignPadCapture.Capture(path, "tablet")
        End Function
    End Class
End Namespace
