Namespace ObtaTor
    ''' <summary>
    ''' The error box ErrorControl.EchoError opens: number, description and source of an error and
    ''' an OK button, owned by the host window hwnd when that is one of ours.
    ''' </summary>
    Public Class frmPub_EchoError
        Inherits BaseDialogForm
        Friend WithEvents NumberLabel As New MetroFramework.Controls.MetroLabel With {.AutoSize = True, .FontSize = MetroFramework.MetroLabelSize.Small}
        Friend WithEvents SourceLabel As New MetroFramework.Controls.MetroLabel With {.AutoSize = True, .FontSize = MetroFramework.MetroLabelSize.Small}
        Friend WithEvents DescBox As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .BackColor = Color.White, .TabStop = False}
        Friend WithEvents cmdOk As New MetroFramework.Controls.MetroButton With {.Text = "确定", .DialogResult = DialogResult.OK, .Size = New Size(80, 28)}

        Public Sub New()
            Me.Text = "ObtaTor"
            Me.ClientSize = New Size(460, 240)
            Me.Resizable = False
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.ShowInTaskbar = False
            NumberLabel.Location = New Point(16, 12)
            DescBox.SetBounds(16, 40, 428, 120)
            SourceLabel.Location = New Point(16, 168)
            cmdOk.Location = New Point(364, 200)
            Me.Controls.AddRange(New Control() {NumberLabel, DescBox, SourceLabel, cmdOk})
            Me.AcceptButton = cmdOk
            Me.CancelButton = cmdOk
        End Sub

        ''' <summary>Shows the error modally; hwnd 0 or a foreign window shows it unowned.</summary>
        Public Overloads Function ShowAndReturn(ByVal errNo As Integer, ByVal desc As String, ByVal source As String, Optional ByVal hwnd As Integer = 0) As DialogResult
            NumberLabel.Text = "错误号" & ": " & errNo
            DescBox.Text = desc
            SourceLabel.Text = If(String.IsNullOrEmpty(source), "", "来源" & ": " & source)
            Dim owner As Form = If(hwnd = 0, Nothing, TryCast(Control.FromHandle(New IntPtr(hwnd)), Form))
            If owner IsNot Nothing Then Return ShowDialog(owner)
            Return MyBase.ShowAndReturn()
        End Function
    End Class
End Namespace
