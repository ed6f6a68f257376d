Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 弹出按钮列的编辑控件：Controls(0) 是放文本框的面板，右边“...”按钮（和清除按钮）。点“...”发出 Popup，点清除发出 popClear；
    ''' 列号按 AddCol 编号（网格是 MyGrid 时）。
    ''' </summary>
    Public Class DataGridViewPopButtonEditingControl
        Inherits UserControl
        Implements IDataGridViewEditingControl

        Public Event Popup(ByVal sender As Object, ByVal e As BtnPopupEventArgs)
        Public Event popClear(ByVal row As Integer, ByVal col As Integer)

        Private pnl As New Panel()
        Private WithEvents txt As New TextBox()
        Private WithEvents btnPop As New Button()
        Private WithEvents btnClear As New Button()
        Private _grid As DataGridView
        Private _row As Integer
        Private _changed As Boolean

        Public Sub New()
            Me.New(True, False)
        End Sub

        ''' <param name="textEditable">文本可直接输入</param>
        ''' <param name="singlePopUp">只有弹出按钮，没有清除按钮</param>
        Public Sub New(ByVal textEditable As Boolean, ByVal singlePopUp As Boolean)
            txt.BorderStyle = BorderStyle.None
            txt.ReadOnly = Not textEditable
            txt.Dock = DockStyle.Fill
            pnl.Dock = DockStyle.Fill
            pnl.Controls.Add(txt)
            For Each b As Button In New Button() {btnClear, btnPop}
                b.Dock = DockStyle.Right
                b.Width = DataGridViewPopButtonCell.ButtonWidth
                b.FlatStyle = FlatStyle.Flat
                b.FlatAppearance.BorderSize = 0
                b.TabStop = False
            Next
            btnPop.Text = "..."
            btnClear.Text = "×"
            Controls.Add(pnl)
            Controls.Add(btnClear)
            Controls.Add(btnPop)
            Me.SinglePopUp = singlePopUp
        End Sub

        ''' <summary>只显示弹出按钮</summary>
        Public Property SinglePopUp As Boolean
            Get
                Return Not btnClear.Visible
            End Get
            Set(ByVal value As Boolean)
                btnClear.Visible = Not value
            End Set
        End Property

        Private Function CellCol() As Integer
            If _grid Is Nothing OrElse _grid.CurrentCell Is Nothing Then Return -1
            Dim g As MyGrid = TryCast(_grid, MyGrid)
            Return If(g Is Nothing, _grid.CurrentCell.ColumnIndex, g.RealColumnIndex(_grid.CurrentCell.ColumnIndex))
        End Function

        Private Function CellRow() As Integer
            If _grid Is Nothing OrElse _grid.CurrentCell Is Nothing Then Return _row
            Return _grid.CurrentCell.RowIndex
        End Function

        Private Sub btnPop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPop.Click
            RaiseEvent Popup(Me, New BtnPopupEventArgs(CellRow(), CellCol()))
        End Sub

        Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
            txt.Text = ""
            RaiseEvent popClear(CellRow(), CellCol())
        End Sub

        Private Sub txt_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt.TextChanged
            _changed = True
            If _grid IsNot Nothing AndAlso _grid.EditingControl Is Me Then _grid.NotifyCurrentCellDirty(True)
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
                Return txt.Text
            End Get
            Set(ByVal value As Object)
                txt.Text = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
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
                Return Cursors.IBeam
            End Get
        End Property

        Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
            Get
                Return False
            End Get
        End Property

        Public Sub ApplyCellStyleToEditingControl(ByVal style As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
            txt.Font = style.Font
            txt.BackColor = style.BackColor
            txt.ForeColor = style.ForeColor
            BackColor = style.BackColor
        End Sub

        Public Function EditingControlWantsInputKey(ByVal keyData As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
            Select Case keyData And Keys.KeyCode
                Case Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.Delete, Keys.Back
                    Return True
            End Select
            Return Not dataGridViewWantsInputKey
        End Function

        Public Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
            Return txt.Text
        End Function

        Public Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
            If selectAll Then txt.SelectAll()
            txt.Focus()
        End Sub
    End Class
End Namespace
