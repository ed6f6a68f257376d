Namespace ObtaTor
    ''' <summary>
    ''' An IWin32Window over a raw window handle, so a host window given as hwnd can own a dialog.
    ''' </summary>
    Public Class WindowWrapper
        Implements IWin32Window
        Private ReadOnly _hwnd As IntPtr

        Public Sub New(ByVal handle As IntPtr)
            _hwnd = handle
        End Sub

        Public ReadOnly Property Handle As IntPtr Implements IWin32Window.Handle
            Get
                Return _hwnd
            End Get
        End Property
    End Class
End Namespace
