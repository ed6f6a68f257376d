' Stand-in for MetroFramework (third-party WinForms skin): MetroRadioButton over a WinForms RadioButton.
Namespace MetroFramework.Controls
    Public Class MetroRadioButton
        Inherits RadioButton

        Public Sub New()
            Font = MetroFonts.SizeFont(0)
        End Sub

        Public Property UseSelectable As Boolean = True
    End Class
End Namespace
