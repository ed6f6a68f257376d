Namespace ObtaTor
    ''' <summary>
    ''' The waiting box. CMControl shows it directly (ShowMessage, Show, Update, Hide); CesControl
    ''' runs it on its own thread (Init, SetMessage, Close), optionally after a delay and with the
    ''' elapsed seconds. Close and SetMessage may be called from any thread. It has no child
    ''' controls and keeps its owner to itself, so no window of another thread is touched.
    ''' </summary>
    Public Class frmPub_WaitingMessage
        Inherits BaseForm
        Private WithEvents tmrWait As New Timer With {.Interval = 100}
        Private _message As String = ""
        Private _timeText As String = ""
        Private _owner As Form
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
            Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
        End Sub

        ''' <summary>The window the box waits for (activated again by CesControl.EndWaiting).</summary>
        Public Shadows ReadOnly Property Owner As Form
            Get
                Return If(_owner, MyBase.Owner)
            End Get
        End Property

        ''' <summary>Sets the message shown in the box.</summary>
        Public Sub ShowMessage(ByVal msg As String)
            _message = msg
            Invalidate()
        End Sub

        ''' <summary>
        ''' Prepares the box for CesControl: it appears after delay ms, centred on owner; with
        ''' showTime the elapsed seconds are shown once delayShowTime ms have passed.
        ''' </summary>
        Public Sub Init(ByVal msg As String, ByVal delay As Integer, ByVal showTime As Boolean, ByVal delayShowTime As Integer, ByVal owner As Form)
            _message = msg
            _delay = delay
            _showTime = showTime
            _delayShowTime = delayShowTime
            _owner = owner
            If owner IsNot Nothing Then
                Dim b As Rectangle = owner.Bounds
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New Point(b.Left + (b.Width - Me.Width) \ 2, b.Top + (b.Height - Me.Height) \ 2)
            End If
            If delay > 0 Then Me.Opacity = 0
            _start = DateTime.Now
            tmrWait.Start()
        End Sub

        ''' <summary>Changes the message, from any thread.</summary>
        Public Sub SetMessage(ByVal msg As String)
            If InvokeRequired Then
                BeginInvoke(New Action(Of String)(AddressOf SetMessage), msg)
            Else
                ShowMessage(msg)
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
                _timeText = CInt(ms / 1000) & " s"
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim r As Rectangle = ClientRectangle
            TextRenderer.DrawText(e.Graphics, _message, Font, New Rectangle(r.X + 8, r.Y, r.Width - 16, r.Height - 20), ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
            If _timeText <> "" Then TextRenderer.DrawText(e.Graphics, _timeText, Font, New Rectangle(r.X, r.Bottom - 22, r.Width, 20), Color.Gray, TextFormatFlags.HorizontalCenter)
        End Sub
    End Class
End Namespace
