Namespace ObtaTor
    ''' <summary>Delegate types the dialogs hand to BeginInvoke and Invoke.</summary>
    Public Class PubDelegate
        ''' <summary>A call without arguments.</summary>
        Public Delegate Sub dl_0()
    End Class
End Namespace
