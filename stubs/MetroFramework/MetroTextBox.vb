' Stand-in for MetroFramework (third-party WinForms skin): MetroTextBox over a WinForms TextBox,
' with its (hidden) custom button and a grey watermark drawn while the box is empty.
Namespace MetroFramework.Controls
    Public Class MetroTextBox
        Inherits TextBox
        Private Const WM_PAINT As Integer = &HF
        Private _fontSize As MetroTextBoxSize = MetroTextBoxSize.Small
        Private _waterMark As String = ""

        Public Sub New()
            Font = MetroFonts.SizeFont(0)
        End Sub

        Public Property FontSize As MetroTextBoxSize
            Get
                Return _fontSize
            End Get
            Set(value As MetroTextBoxSize)
                _fontSize = value
                Font = MetroFonts.SizeFont(value)
            End Set
        End Property
        Public ReadOnly Property CustomButton As New MetroTextButton()
        Public Property ShowClearButton As Boolean
        Public Property UseCustomBackColor As Boolean
        Public Property UseSelectable As Boolean = True
        Private _lastText As String = ""

        ''' <summary>Raised only when the text really changes (setting Lines or SelectedText to empty on an empty box does not).</summary>
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Text = _lastText Then Return
            _lastText = Text
            MyBase.OnTextChanged(e)
        End Sub
        Public Property WaterMarkColor As Color = Color.FromArgb(109, 109, 109)
        Public Property WaterMarkFont As Font
        Public Property WaterMark As String
            Get
                Return _waterMark
            End Get
            Set(value As String)
                _waterMark = If(value, "")
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)
            If m.Msg = WM_PAINT AndAlso _waterMark <> "" AndAlso TextLength = 0 AndAlso Not Focused Then
                Using g As Graphics = CreateGraphics()
                    TextRenderer.DrawText(g, _waterMark, If(WaterMarkFont, Font), ClientRectangle, WaterMarkColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
                End Using
            End If
        End Sub

        ''' <summary>The button MetroTextBox can show at its right end; the designers only set it up hidden.</summary>
        Public Class MetroTextButton
            Inherits MetroButton
            Public Property Image As Image
        End Class
    End Class
End Namespace
