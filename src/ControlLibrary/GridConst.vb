Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 网格常量。
    ''' </summary>
    Public NotInheritable Class GridConst
        ''' <summary>弹出按钮列的最小宽度</summary>
        Public Const cstColWidthPopButton As Integer = 40
    End Class
End Namespace
