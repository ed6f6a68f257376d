Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 可滚动面板：滚动时发出 Scroll（方向），改变大小前发出 beforeResize。
    ''' </summary>
    Public Class ScrollPanel
        Inherits Panel

        ''' <summary>滚动方向</summary>
        Public Enum ScrollDirection
            Horizon = 0
            Vertical = 1
        End Enum

        Public Shadows Event Scroll(ByVal sender As Object, ByVal d As ScrollDirection)
        Public Event beforeResize(ByVal e As EventArgs)

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            MyBase.OnScroll(se)
            RaiseEvent Scroll(Me, If(se.ScrollOrientation = ScrollOrientation.HorizontalScroll, ScrollDirection.Horizon, ScrollDirection.Vertical))
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            RaiseEvent Scroll(Me, ScrollDirection.Vertical)
        End Sub

        Protected Overrides Sub OnResize(ByVal eventargs As EventArgs)
            RaiseEvent beforeResize(eventargs)
            MyBase.OnResize(eventargs)
        End Sub
    End Class
End Namespace
