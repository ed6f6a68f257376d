' Stand-in for MetroFramework (third-party WinForms skin): MetroButton over a flat WinForms Button.
Namespace MetroFramework.Controls
    Public Class MetroButton
        Inherits Button
        Private _fontSize As MetroButtonSize = MetroButtonSize.Small

        Public Sub New()
            FlatStyle = FlatStyle.Flat
            FlatAppearance.BorderColor = Color.FromArgb(204, 204, 204)
            BackColor = Color.FromArgb(238, 238, 238)
            Font = MetroFonts.SizeFont(0)
        End Sub

        Public Property FontSize As MetroButtonSize
            Get
                Return _fontSize
            End Get
            Set(value As MetroButtonSize)
                _fontSize = value
                Font = MetroFonts.SizeFont(value)
            End Set
        End Property
        Public Property Highlight As Boolean
        Public Property UseCustomBackColor As Boolean
        Public Property UseSelectable As Boolean = True
        Public Property Style As MetroColorStyle = MetroColorStyle.Blue
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Light
    End Class
End Namespace
