' Stand-in for MetroFramework (third-party WinForms skin): HtmlToolTip shows its text with the tags stripped.
Namespace MetroFramework.Drawing.Html
    Public Class HtmlToolTip
        Inherits ToolTip

        Public Sub New()
        End Sub

        Public Sub New(container As System.ComponentModel.IContainer)
            MyBase.New(container)
        End Sub

        ''' <summary>Kept for the designers; the plain tooltip always draws itself.</summary>
        Public Shadows Property OwnerDraw As Boolean

        ''' <summary>Sets the tip of a control, dropping HTML tags the plain tooltip cannot draw.</summary>
        Public Shadows Sub SetToolTip(control As Control, caption As String)
            MyBase.SetToolTip(control, If(caption Is Nothing, Nothing, System.Text.RegularExpressions.Regex.Replace(caption.Replace("<br>", vbCrLf).Replace("<br/>", vbCrLf), "<[^>]+>", "")))
        End Sub
    End Class
End Namespace
