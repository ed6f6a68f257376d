' Stand-in for MetroFramework (third-party WinForms skin): DpiHelper reads the screen's DPI relative to 96.
Namespace MetroFramework
    Public Class DpiHelper
        Public Shared UseDpi As Boolean = False
        Public Shared Dpi As Single = 1.0F
        Public Shared DpiX As Single = 1.0F
        Public Shared DpiY As Single = 1.0F

        ''' <summary>Reads the DPI of the control's screen; UseDpi is set when it differs from 96.</summary>
        Public Shared Sub GetDpi(ctrl As Control)
            Try
                Using g As Graphics = If(ctrl IsNot Nothing, ctrl.CreateGraphics(), Graphics.FromHwnd(IntPtr.Zero))
                    DpiX = g.DpiX / 96.0F
                    DpiY = g.DpiY / 96.0F
                End Using
            Catch ex As Exception
                DpiX = 1.0F : DpiY = 1.0F
            End Try
            Dpi = DpiX
            UseDpi = Math.Abs(Dpi - 1.0F) > 0.01F
        End Sub
    End Class
End Namespace
