' Stand-in for MetroFramework (third-party WinForms skin): MetroComboBox over a WinForms ComboBox.
Namespace MetroFramework.Controls
    Public Class MetroComboBox
        Inherits ComboBox
        Private _fontSize As MetroComboBoxSize = MetroComboBoxSize.Medium

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Font = MetroFonts.SizeFont(_fontSize)
        End Sub

        Public Property FontSize As MetroComboBoxSize
            Get
                Return _fontSize
            End Get
            Set(value As MetroComboBoxSize)
                _fontSize = value
                Font = MetroFonts.SizeFont(value)
            End Set
        End Property
        Public Property UseSelectable As Boolean = True
    End Class
End Namespace
