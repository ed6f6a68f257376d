Namespace ObtaTor
    ''' <summary>What the client machine offers the dialogs.</summary>
    Friend Class EnvironmentInfo
        ''' <summary>The CAD (CAX) client installed beside the host: none here, so "".</summary>
        Public Shared Function hcn() As String
            Return ""
        End Function
    End Class
End Namespace
