Namespace ObtaTor
    ''' <summary>
    ''' The window calls the dialogs make, written over WinForms itself (no Windows DLL) so that they
    ''' work wherever WinForms runs. A handle that is not one of this process's controls is ignored.
    ''' </summary>
    Friend NotInheritable Class NativeMethods
        Friend Const WM_SETCURSOR As Integer = &H20
        Friend Const WM_NCLBUTTONDOWN As Integer = &HA1
        Friend Const HTCAPTION As Integer = 2
        Private Const WS_MAXIMIZE As Integer = &H1000000
        Private Const WS_VISIBLE As Integer = &H10000000
        Private Const WS_MINIMIZE As Integer = &H20000000

        Public Enum ShowWindowCommands
            Hide = 0
            Normal = 1
            ShowMinimized = 2
            Maximize = 3
            ShowNoActivate = 4
            Show = 5
            Minimize = 6
            Restore = 9
        End Enum

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Ratio of the hook's point units to form coordinates. MouseHook reports points in form
        ''' coordinates, so it is 1.
        ''' </summary>
        Public Shared ReadOnly Property Zoom As Integer
            Get
                Return 1
            End Get
        End Property

        Private Shared Function FormOf(ByVal hWnd As IntPtr) As Form
            Dim c As Control = Control.FromHandle(hWnd)
            If c Is Nothing Then Return Nothing
            Return If(TryCast(c, Form), c.FindForm())
        End Function

        Public Shared Function GetForegroundWindow() As IntPtr
            Dim f As Form = Form.ActiveForm
            Return If(f Is Nothing, IntPtr.Zero, f.Handle)
        End Function

        Public Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
            Dim f As Form = FormOf(hWnd)
            If f Is Nothing Then Return False
            f.Activate()
            Return True
        End Function

        ''' <summary>Only GWL_STYLE (-16) is answered: the visible, minimized and maximized bits.</summary>
        Public Shared Function GetWindowLong(ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer
            Dim f As Form = FormOf(hWnd)
            If f Is Nothing OrElse nIndex <> -16 Then Return 0
            Dim style As Integer = If(f.Visible, WS_VISIBLE, 0)
            If f.WindowState = FormWindowState.Minimized Then style = style Or WS_MINIMIZE
            If f.WindowState = FormWindowState.Maximized Then style = style Or WS_MAXIMIZE
            Return style
        End Function

        Public Shared Function ShowWindow(ByVal hWnd As IntPtr, ByVal nCmdShow As ShowWindowCommands) As Boolean
            Dim f As Form = FormOf(hWnd)
            If f Is Nothing Then Return False
            Dim wasVisible As Boolean = f.Visible
            Select Case nCmdShow
                Case ShowWindowCommands.Hide
                    f.Hide()
                Case ShowWindowCommands.Minimize, ShowWindowCommands.ShowMinimized
                    f.WindowState = FormWindowState.Minimized
                Case ShowWindowCommands.Maximize
                    f.WindowState = FormWindowState.Maximized
                Case ShowWindowCommands.Normal, ShowWindowCommands.Restore
                    f.WindowState = FormWindowState.Normal
                    f.Show()
                Case Else
                    f.Show()
            End Select
            Return wasVisible
        End Function

        ''' <summary>
        ''' hWndInsertAfter -1 makes the form topmost and -2 clears that; flags 1 (no size) and 2
        ''' (no move) keep the size or the place.
        ''' </summary>
        Public Shared Function SetWindowPos(ByVal hWnd As IntPtr, ByVal hWndInsertAfter As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal uFlags As UInteger) As Boolean
            Dim f As Form = FormOf(hWnd)
            If f Is Nothing Then Return False
            If hWndInsertAfter = New IntPtr(-1) Then f.TopMost = True
            If hWndInsertAfter = New IntPtr(-2) Then f.TopMost = False
            If (uFlags And 2UI) = 0 Then f.Location = New Point(x, y)
            If (uFlags And 1UI) = 0 Then f.Size = New Size(cx, cy)
            f.BringToFront()
            Return True
        End Function

        ''' <summary>Releases the mouse from whichever open form holds it.</summary>
        Public Shared Function ReleaseCapture() As Integer
            For Each f As Form In Application.OpenForms
                If f.Capture Then f.Capture = False
            Next
            Return 1
        End Function

        Public Shared Function SendMessage(ByVal hWnd As Integer, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
            Return SendMessage(New IntPtr(hWnd), msg, New IntPtr(wParam), New IntPtr(lParam)).ToInt32()
        End Function

        ''' <summary>
        ''' WM_SETCURSOR shows the control's cursor at once; WM_NCLBUTTONDOWN with HTCAPTION drags
        ''' the form with the mouse until the left button is released. Other messages return 0.
        ''' </summary>
        Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
            Dim c As Control = Control.FromHandle(hWnd)
            If c Is Nothing Then Return IntPtr.Zero
            Select Case msg
                Case WM_SETCURSOR
                    Cursor.Current = If(Application.UseWaitCursor, Cursors.WaitCursor, c.Cursor)
                    Return New IntPtr(1)
                Case WM_NCLBUTTONDOWN
                    If wParam.ToInt32() <> HTCAPTION Then Return IntPtr.Zero
                    Dim f As Form = If(TryCast(c, Form), c.FindForm())
                    If f Is Nothing Then Return IntPtr.Zero
                    Dim startMouse As Point = Control.MousePosition
                    Dim startForm As Point = f.Location
                    Do While (Control.MouseButtons And MouseButtons.Left) = MouseButtons.Left AndAlso Not f.IsDisposed
                        Dim p As Point = Control.MousePosition
                        f.Location = New Point(startForm.X + p.X - startMouse.X, startForm.Y + p.Y - startMouse.Y)
                        Application.DoEvents()
                        Threading.Thread.Sleep(10)
                    Loop
            End Select
            Return IntPtr.Zero
        End Function

        ''' <summary>
        ''' Watches this thread's mouse messages (while SetHook is on) and raises MouseEvent with the
        ''' message number (512 move, 513 left down, 516 right down, ...) and the screen point.
        ''' </summary>
        Public Class MouseHook
            Implements IMessageFilter
            Private _hooked As Boolean

            Public Event MouseEvent(ByVal type As Integer, ByVal p As Point)

            Public Sub SetHook()
                If _hooked Then Return
                Application.AddMessageFilter(Me)
                _hooked = True
            End Sub

            Public Sub Unhook()
                If Not _hooked Then Return
                Application.RemoveMessageFilter(Me)
                _hooked = False
            End Sub

            Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                Select Case m.Msg
                    Case &H200 To &H20E
                        RaiseEvent MouseEvent(m.Msg, Control.MousePosition)
                    Case &HA0 To &HA9
                        ' Non-client messages (caption, border) are reported as their client twins.
                        RaiseEvent MouseEvent(m.Msg + &H160, Control.MousePosition)
                End Select
                Return False
            End Function
        End Class
    End Class
End Namespace
