Namespace ESCore3
    ''' <summary>The client machine: its address and the CAx add-ins available on it.</summary>
    Public Class CESTypeClientInfo
        Public ip As String = ""
        Public caxAvailable As String = ""
    End Class
End Namespace
