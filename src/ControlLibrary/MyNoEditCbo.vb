Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 不可输入的下拉框（只能从列表中选）。
    ''' </summary>
    Public Class MyNoEditCbo
        Inherits MyCbo

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
        End Sub
    End Class
End Namespace
