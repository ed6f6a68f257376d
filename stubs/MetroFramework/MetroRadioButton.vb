' Stand-in for MetroFramework (third-party WinForms skin): MetroRadioButton over a WinForms RadioButton.
Namespace MetroFramework.Controls
    Public Class MetroRadioButton
        Inherits RadioButton

        Public Sub New()
            Font = MetroFonts.SizeFont(0)
        End Sub

        Public Property FontSize As MetroCheckBoxSize = MetroCheckBoxSize.Small
        Public Property UseCustomBackColor As Boolean
        Public Property UseCustomForeColor As Boolean
        Public Property UseSelectable As Boolean = True
        Public Property Style As MetroColorStyle = MetroColorStyle.Blue
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Light
    End Class
End Namespace
