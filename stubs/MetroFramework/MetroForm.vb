' Stand-in for MetroFramework (third-party WinForms skin): MetroForm over a plain WinForms Form.
' Resizable maps to the border style; the header/shadow settings are kept but draw nothing special.
Namespace MetroFramework.Forms
    Public Class MetroForm
        Inherits Form
        Private _resizable As Boolean = True

        Public Sub New()
            BackColor = Color.White
            StartPosition = FormStartPosition.CenterScreen
            Font = New Font("Microsoft YaHei", 9.0F, FontStyle.Regular, GraphicsUnit.Point)
        End Sub

        Public Property Resizable As Boolean
            Get
                Return _resizable
            End Get
            Set(value As Boolean)
                _resizable = value
                FormBorderStyle = If(value, FormBorderStyle.Sizable, FormBorderStyle.FixedSingle)
            End Set
        End Property
        Public Property DisplayHeader As Boolean = True
        Public Property Movable As Boolean = True
        Public Property ShowTitle As Boolean = True
        Public Property UseCustomBackColor As Boolean
        Public Property Style As MetroColorStyle = MetroColorStyle.Blue
        Public Property Theme As MetroThemeStyle = MetroThemeStyle.Light
    End Class
End Namespace
