Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 勾选列列头被点击：列号（AddCol 编号）、勾选后的状态、状态被改变的行号（逗号分隔）。
    ''' </summary>
    Public Class DataGridViewCheckBoxHeaderEventArgs
        Inherits EventArgs

        ''' <summary>列号</summary>
        Public ReadOnly Property ColumnIndex As Integer
        ''' <summary>勾选后的状态</summary>
        Public ReadOnly Property CheckState As Boolean
        ''' <summary>改变了的行号，逗号分隔；没有时为空串</summary>
        Public ReadOnly Property ChangedRows As String

        Public Sub New(ByVal columnIndex As Integer, ByVal checkState As Boolean, ByVal changedRows As String)
            Me.ColumnIndex = columnIndex
            Me.CheckState = checkState
            Me.ChangedRows = changedRows
        End Sub
    End Class
End Namespace
