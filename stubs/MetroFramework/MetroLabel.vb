' Stand-in for MetroFramework (third-party WinForms skin): MetroLabel over a WinForms Label.
Namespace MetroFramework.Controls
    Public Class MetroLabel
        Inherits Label
        Private _fontSize As MetroLabelSize = MetroLabelSize.Medium

        Public Sub New()
            Font = MetroFonts.SizeFont(_fontSize)
        End Sub

        Public Property FontSize As MetroLabelSize
            Get
                Return _fontSize
            End Get
            Set(value As MetroLabelSize)
                _fontSize = value
                Font = MetroFonts.SizeFont(value)
            End Set
        End Property
        Public Property UseCustomForeColor As Boolean
        Public Property UseSelectable As Boolean
        Public Property WrapToLine As Boolean
    End Class
End Namespace
