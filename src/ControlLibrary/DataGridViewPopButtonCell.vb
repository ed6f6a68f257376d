Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 弹出按钮列的单元格：显示文字，右侧画一个“...”按钮，编辑时用 DataGridViewPopButtonEditingControl。
    ''' </summary>
    Public Class DataGridViewPopButtonCell
        Inherits DataGridViewCell

        Friend Const ButtonWidth As Integer = 18

        Private Function ButtonRect(ByVal cellBounds As Rectangle) As Rectangle
            Return New Rectangle(cellBounds.Right - ButtonWidth - 1, cellBounds.Y + 1, ButtonWidth, cellBounds.Height - 3)
        End Function

        ''' <summary>网格客户区中的点是否落在按钮上</summary>
        Friend Function ButtonHit(ByVal p As Point) As Boolean
            If DataGridView Is Nothing OrElse RowIndex < 0 Then Return False
            Return ButtonRect(DataGridView.GetCellDisplayRectangle(ColumnIndex, RowIndex, False)).Contains(p)
        End Function

        Public Sub New()
            ValueType = GetType(String)
        End Sub

        Public Overrides ReadOnly Property FormattedValueType As Type
            Get
                Return GetType(String)
            End Get
        End Property

        Public Overrides ReadOnly Property EditType As Type
            Get
                Return GetType(DataGridViewPopButtonEditingControl)
            End Get
        End Property

        Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
            MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
            Dim c As DataGridViewPopButtonEditingControl = TryCast(DataGridView.EditingControl, DataGridViewPopButtonEditingControl)
            If c IsNot Nothing Then c.EditingControlFormattedValue = initialFormattedValue
        End Sub

        Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, ByVal rowIndex As Integer,
                                      ByVal cellState As DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String,
                                      ByVal cellStyle As DataGridViewCellStyle, ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
            Dim sel As Boolean = (cellState And DataGridViewElementStates.Selected) <> 0
            If (paintParts And DataGridViewPaintParts.Background) <> 0 Then
                Using b As New SolidBrush(If(sel, cellStyle.SelectionBackColor, cellStyle.BackColor))
                    graphics.FillRectangle(b, cellBounds)
                End Using
            End If
            If (paintParts And DataGridViewPaintParts.Border) <> 0 Then PaintBorder(graphics, clipBounds, cellBounds, cellStyle, advancedBorderStyle)
            Dim tr As New Rectangle(cellBounds.X + 2, cellBounds.Y, cellBounds.Width - ButtonWidth - 4, cellBounds.Height - 1)
            TextRenderer.DrawText(graphics, CStr(formattedValue & ""), cellStyle.Font, tr, If(sel, cellStyle.SelectionForeColor, cellStyle.ForeColor),
                                  TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
            If [ReadOnly] OrElse cellBounds.Width < ButtonWidth * 2 Then Exit Sub
            Dim r As Rectangle = ButtonRect(cellBounds)
            ControlPaint.DrawButton(graphics, r, ButtonState.Normal)
            TextRenderer.DrawText(graphics, "...", cellStyle.Font, r, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class
End Namespace
