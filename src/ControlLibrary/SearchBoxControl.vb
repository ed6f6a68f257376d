Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 网格搜索框：在 Grid 的可见单元格中找含输入文字的格，上下按钮在结果间移动并选中该格。
    ''' SelectedIndex 为当前结果的序号（从 1 起）。
    ''' </summary>
    Public Class SearchBoxControl
        Inherits UserControl

        ''' <summary>清空了搜索</summary>
        Public Event ClearSearch()
        ''' <summary>在第一个之前或最后一个之后还按了上/下（不循环时）</summary>
        Public Event SearchBoxControlUpDownClick(ByVal previousOfFirst As Boolean, ByVal nextOfLast As Boolean)

        Private WithEvents txt As New TextBox()
        Private WithEvents btnUp As New Button()
        Private WithEvents btnDown As New Button()
        Private WithEvents btnIcon As New Button()
        Private lblResult As New Label()
        Private _hits As New List(Of DataGridViewCell)
        Private _index As Integer = 1
        Private _collapsed As Boolean

        ''' <summary>被搜索的网格</summary>
        Public Property Grid As MyGrid
        ''' <summary>到头后从另一头接着找</summary>
        Public Property CircularSearch As Boolean = True
        ''' <summary>没有结果时上下按钮仍可按</summary>
        Public Property CanUpDownWhenNoResult As Boolean
        ''' <summary>可收起成一个按钮</summary>
        Public Property CanCollopse As Boolean

        Public Sub New()
            txt.Dock = DockStyle.Fill
            lblResult.Dock = DockStyle.Right
            lblResult.AutoSize = True
            lblResult.TextAlign = ContentAlignment.MiddleRight
            For Each b As Button In New Button() {btnIcon, btnUp, btnDown}
                b.Dock = DockStyle.Right
                b.Width = 20
                b.FlatStyle = FlatStyle.Flat
                b.FlatAppearance.BorderSize = 0
                b.TabStop = False
            Next
            btnUp.Text = "▲"
            btnDown.Text = "▼"
            btnIcon.Text = "×"
            btnIcon.Dock = DockStyle.Left
            Controls.Add(txt)
            Controls.Add(lblResult)
            Controls.Add(btnUp)
            Controls.Add(btnDown)
            Controls.Add(btnIcon)
        End Sub

        ''' <summary>搜索文字</summary>
        Public Property SearchTxtContent As String
            Get
                Return txt.Text
            End Get
            Set(ByVal value As String)
                txt.Text = value
            End Set
        End Property

        ''' <summary>当前结果序号（从 1 起）</summary>
        Public Property SelectedIndex As Integer
            Get
                Return _index
            End Get
            Set(ByVal value As Integer)
                _index = value
                If _hits.Count > 0 AndAlso value >= 1 AndAlso value <= _hits.Count Then ShowHit()
            End Set
        End Property

        ''' <summary>收起（只留按钮）</summary>
        Public Property Collopsed As Boolean
            Get
                Return _collapsed
            End Get
            Set(ByVal value As Boolean)
                _collapsed = value
                txt.Visible = Not value
                lblResult.Visible = Not value
                btnUp.Visible = Not value
                btnDown.Visible = Not value
            End Set
        End Property

        ''' <summary>清空搜索文字与结果</summary>
        Public Sub Reset()
            txt.Text = ""
            _hits.Clear()
            _index = 1
            lblResult.Text = ""
        End Sub

        ''' <summary>不显示结果计数</summary>
        Public Sub HideResult()
            lblResult.Text = ""
        End Sub

        Private Sub Search()
            _hits.Clear()
            _index = 1
            If Grid IsNot Nothing AndAlso txt.Text <> "" Then
                For Each r As DataGridViewRow In Grid.Rows
                    If Not r.Visible Then Continue For
                    For Each c As DataGridViewCell In r.Cells
                        If c.Visible AndAlso TypeOf c.FormattedValue Is String AndAlso CStr(c.FormattedValue).IndexOf(txt.Text, StringComparison.OrdinalIgnoreCase) >= 0 Then _hits.Add(c)
                    Next
                Next
            End If
            If _hits.Count > 0 Then ShowHit() Else lblResult.Text = If(txt.Text = "", "", "0/0")
        End Sub

        Private Sub ShowHit()
            Dim c As DataGridViewCell = _hits(_index - 1)
            If c.DataGridView IsNot Nothing Then c.DataGridView.CurrentCell = c
            lblResult.Text = _index & "/" & _hits.Count
        End Sub

        Private Sub MoveHit(ByVal d As Integer)
            If _hits.Count = 0 Then
                If CanUpDownWhenNoResult Then RaiseEvent SearchBoxControlUpDownClick(d < 0, d > 0)
                Exit Sub
            End If
            Dim n As Integer = _index + d
            If n < 1 OrElse n > _hits.Count Then
                If Not CircularSearch Then
                    RaiseEvent SearchBoxControlUpDownClick(n < 1, n > _hits.Count)
                    Exit Sub
                End If
                n = If(n < 1, _hits.Count, 1)
            End If
            _index = n
            ShowHit()
        End Sub

        Private Sub txt_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txt.TextChanged
            Search()
            If txt.Text = "" Then RaiseEvent ClearSearch()
        End Sub

        Private Sub txt_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt.KeyDown
            If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Down Then
                MoveHit(1)
                e.SuppressKeyPress = True
            ElseIf e.KeyCode = Keys.Up Then
                MoveHit(-1)
                e.SuppressKeyPress = True
            End If
        End Sub

        Private Sub btnUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUp.Click
            MoveHit(-1)
        End Sub

        Private Sub btnDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDown.Click
            MoveHit(1)
        End Sub

        Private Sub btnIcon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIcon.Click
            If CanCollopse AndAlso (_collapsed OrElse txt.Text = "") Then
                Collopsed = Not _collapsed
            Else
                txt.Text = ""
            End If
        End Sub
    End Class
End Namespace
