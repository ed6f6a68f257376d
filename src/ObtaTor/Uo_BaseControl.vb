Namespace ObtaTor
    ''' <summary>
    ''' Base of the library's user controls. Init localizes the captions of the child controls from
    ''' their Tag keys; ReleaseDesignerResources lets a control drop what it holds when it is disposed.
    ''' </summary>
    Public Class Uo_BaseControl
        Inherits UserControl

        Public Overridable Sub Init()
            DpiScaler.ApplyDpiScaling(Me, False)
        End Sub

        ''' <summary>Called once when the control is disposed; derived controls release their own objects here.</summary>
        Friend Overridable Sub ReleaseDesignerResources()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then ReleaseDesignerResources()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
