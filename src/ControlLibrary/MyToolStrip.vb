Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 工具条。
    ''' </summary>
    Public Class MyToolStrip
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
