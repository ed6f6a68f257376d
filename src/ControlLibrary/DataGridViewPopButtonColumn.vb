Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 文本加弹出按钮的列；点按钮时 MyGrid 发出 popup。
    ''' </summary>
    Public Class DataGridViewPopButtonColumn
        Inherits DataGridViewColumn

        Public Sub New()
            MyBase.New(New DataGridViewPopButtonCell())
            MinimumWidth = GridConst.cstColWidthPopButton
        End Sub
    End Class
End Namespace
