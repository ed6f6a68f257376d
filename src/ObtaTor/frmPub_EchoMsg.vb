Namespace ObtaTor
    ''' <summary>
    ''' The message box ErrorControl.EchoCustomMsg opens: the message in a read-only box and an OK button.
    ''' </summary>
    Public Class frmPub_EchoMsg
        Inherits BaseDialogForm
        Friend WithEvents MessageBox As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .BorderStyle = BorderStyle.None, .BackColor = Color.White, .TabStop = False}
        Friend WithEvents cmdOk As New MetroFramework.Controls.MetroButton With {.Text = "确定", .DialogResult = DialogResult.OK, .Size = New Size(80, 28)}

        Public Sub New()
            Me.Text = "ObtaTor"
            Me.ClientSize = New Size(420, 200)
            Me.Resizable = False
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            MessageBox.SetBounds(16, 16, 388, 128)
            MessageBox.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
            cmdOk.Location = New Point(324, 158)
            cmdOk.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
            Me.Controls.Add(MessageBox)
            Me.Controls.Add(cmdOk)
            Me.AcceptButton = cmdOk
            Me.CancelButton = cmdOk
        End Sub

        ''' <summary>Shows msg modally until the user closes it.</summary>
        Public Overloads Function ShowAndReturn(ByVal msg As String) As DialogResult
            MessageBox.Text = Replace(msg, vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)
            Return MyBase.ShowAndReturn()
        End Function
    End Class
End Namespace
