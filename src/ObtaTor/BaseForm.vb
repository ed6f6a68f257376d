Namespace ObtaTor
    ''' <summary>
    ''' Base of the library's plain (non-dialog) forms such as frmDgn_Debug: a MetroForm, so the host's
    ''' DPI check in CMControl can read it as one.
    ''' </summary>
    Public Class BaseForm
        Inherits MetroFramework.Forms.MetroForm
    End Class
End Namespace
