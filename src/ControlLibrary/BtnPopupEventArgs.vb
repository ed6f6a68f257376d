Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 网格弹出按钮事件参数：行号与列号（列号按 AddCol 编号）。
    ''' </summary>
    Public Class BtnPopupEventArgs
        Inherits EventArgs

        ''' <summary>行号</summary>
        Public ReadOnly Property RowIndex As Integer
        ''' <summary>列号</summary>
        Public ReadOnly Property ColumnIndex As Integer

        Public Sub New(ByVal rowIndex As Integer, ByVal columnIndex As Integer)
            Me.RowIndex = rowIndex
            Me.ColumnIndex = columnIndex
        End Sub
    End Class
End Namespace
