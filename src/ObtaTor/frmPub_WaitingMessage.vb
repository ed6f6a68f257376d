Namespace ObtaTor
    ''' <summary>
    ''' The waiting box. CMControl shows it directly (ShowMessage, Show, Update, Hide); CesControl
    ''' runs it on its own thread (Init, SetMessage, Close), optionally after a delay and with the
    ''' elapsed seconds. Close and SetMessage may be called from any thread.
    ''' </summary>
    Public Class frmPub_WaitingMessage
        Inherits BaseForm
        Friend WithEvents MessageLabel As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .AutoSize = False}
        Friend WithEvents TimeLabel As New Label With {.Dock = DockStyle.Bottom, .Height = 20, .TextAlign = ContentAlignment.MiddleCenter, .Visible = False}
        Private WithEvents tmrWait As New Timer With {.Interval = 100}
        Private _start As DateTime
        Private _delay As Integer
        Private _showTime As Boolean
        Private _delayShowTime As Integer

        Public Sub New()
            Me.Name = "frmPub_WaitingMessage"
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.ControlBox = False
            Me.ShowInTaskbar = False
            Me.TopMost = True
            Me.ClientSize = New Size(320, 90)
            Me.Controls.Add(MessageLabel)
            Me.Controls.Add(TimeLabel)
        End Sub

        ''' <summary>Sets the message shown in the box.</summary>
        Public Sub ShowMessage(ByVal msg As String)
            MessageLabel.Text = msg
        End Sub

        ''' <summary>
        ''' Prepares the box for CesControl: it appears after delay ms; with showTime the elapsed
        ''' seconds are shown once delayShowTime ms have passed.
        ''' </summary>
        Public Sub Init(ByVal msg As String, ByVal delay As Integer, ByVal showTime As Boolean, ByVal delayShowTime As Integer, ByVal owner As Form)
            MessageLabel.Text = msg
            _delay = delay
            _showTime = showTime
            _delayShowTime = delayShowTime
            Me.Owner = owner
            If owner Is Nothing Then Me.StartPosition = FormStartPosition.CenterScreen Else Me.StartPosition = FormStartPosition.CenterParent
            If delay > 0 Then Me.Opacity = 0
            _start = DateTime.Now
            tmrWait.Start()
        End Sub

        ''' <summary>Changes the message, from any thread.</summary>
        Public Sub SetMessage(ByVal msg As String)
            If InvokeRequired Then
                BeginInvoke(New Action(Of String)(AddressOf SetMessage), msg)
            Else
                MessageLabel.Text = msg
            End If
        End Sub

        ''' <summary>Closes the box, from any thread.</summary>
        Public Shadows Sub Close()
            If IsDisposed Then Return
            If InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf Close))
            Else
                tmrWait.Stop()
                MyBase.Close()
            End If
        End Sub

        Private Sub tmrWait_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWait.Tick
            Dim ms As Double = (DateTime.Now - _start).TotalMilliseconds
            If Me.Opacity < 1 AndAlso ms >= _delay Then Me.Opacity = 1
            If _showTime AndAlso ms >= _delayShowTime Then
                TimeLabel.Visible = True
                TimeLabel.Text = CInt(ms / 1000) & " s"
            End If
        End Sub
    End Class
End Namespace
