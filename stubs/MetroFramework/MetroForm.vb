' Stand-in for MetroFramework (third-party WinForms skin): MetroForm over a plain WinForms Form.
' Resizable maps to the border style.
Namespace MetroFramework.Forms
    Public Class MetroForm
        Inherits Form
        Private _resizable As Boolean = True
        Private _displayHeader As Boolean = True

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
        ''' <summary>False drops the caption (and with it the window frame, as MetroForm draws both itself).</summary>
        Public Property DisplayHeader As Boolean
            Get
                Return _displayHeader
            End Get
            Set(value As Boolean)
                _displayHeader = value
                If Not value Then FormBorderStyle = FormBorderStyle.None
            End Set
        End Property
        Public Property UseCustomBackColor As Boolean
    End Class
End Namespace
