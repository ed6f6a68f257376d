' Stand-in for MetroFramework (third-party WinForms skin): MetroCheckBox over a WinForms CheckBox.
Namespace MetroFramework.Controls
    Public Class MetroCheckBox
        Inherits CheckBox
        Private _fontSize As MetroCheckBoxSize = MetroCheckBoxSize.Small

        Public Sub New()
            Font = MetroFonts.SizeFont(0)
        End Sub

        Public Property FontSize As MetroCheckBoxSize
            Get
                Return _fontSize
            End Get
            Set(value As MetroCheckBoxSize)
                _fontSize = value
                Font = MetroFonts.SizeFont(value)
            End Set
        End Property
        Public Property UseSelectable As Boolean = True
    End Class
End Namespace
