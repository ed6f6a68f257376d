Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 分组框。
    ''' </summary>
    Public Class MyGroupBox
        Inherits GroupBox

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub
    End Class
End Namespace
