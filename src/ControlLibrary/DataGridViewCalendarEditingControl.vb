Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 网格中的日期编辑控件（DateTimePicker）；格式化值为日期文字，空或不是日期时不改当前值。
    ''' </summary>
    Public Class DataGridViewCalendarEditingControl
        Inherits DateTimePicker
        Implements IDataGridViewEditingControl

        Private _grid As DataGridView
        Private _row As Integer
        Private _changed As Boolean

        Public Sub New()
            Format = DateTimePickerFormat.Short
        End Sub

        Private Function FormatString() As String
            Select Case Format
                Case DateTimePickerFormat.Time : Return "HH:mm:ss"
                Case DateTimePickerFormat.Long : Return "yyyy-MM-dd HH:mm:ss"
                Case DateTimePickerFormat.Custom : Return If(String.IsNullOrEmpty(CustomFormat), "yyyy-MM-dd", CustomFormat)
                Case Else : Return "yyyy-MM-dd"
            End Select
        End Function

        Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
            _changed = True
            If _grid IsNot Nothing AndAlso _grid.EditingControl Is Me Then _grid.NotifyCurrentCellDirty(True)
            MyBase.OnValueChanged(eventargs)
        End Sub

        Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
            Get
                Return _grid
            End Get
            Set(ByVal value As DataGridView)
                _grid = value
            End Set
        End Property

        Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
            Get
                Return Value.ToString(FormatString())
            End Get
            Set(ByVal v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then Exit Property
                If TypeOf v Is Date Then
                    Value = v
                ElseIf IsDate(v) Then
                    Value = CDate(v)
                End If
            End Set
        End Property

        Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
            Get
                Return _row
            End Get
            Set(ByVal value As Integer)
                _row = value
            End Set
        End Property

        Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
            Get
                Return _changed
            End Get
            Set(ByVal value As Boolean)
                _changed = value
            End Set
        End Property

        Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
            Get
                Return MyBase.Cursor
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(ByVal style As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            Font = style.Font
            CalendarForeColor = style.ForeColor
        End Sub

        Public Function EditingControlWantsInputKey(ByVal keyData As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp
                    Return True
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return EditingControlFormattedValue
        End Function

        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        End Sub
    End Class
End Namespace
