Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 分页条：标题、多选/统计/预览/筛选勾选框、首页/上页/下页/末页与页码信息。页号从 1 起。
    ''' </summary>
    Public Class MyPage
        Inherits UserControl

        Public Event MultiChanged(ByVal b As Boolean)
        Public Event StatisticChanged(ByVal b As Boolean)
        Public Event PreviewChanged(ByVal b As Boolean)
        ''' <summary>筛选勾选改变（勾选，当前页，每页行数）</summary>
        Public Event PageFilterChecked(ByVal b As Boolean, ByVal pageIndex As Integer, ByVal pageSize As Integer)
        ''' <summary>换页（页号，每页行数）</summary>
        Public Event PageIndexChanged(ByVal pageIndex As Integer, ByVal pageSize As Integer)

        Private lblTitle As New Label()
        Private lblInfo As New Label()
        Private WithEvents chkMulti As New CheckBox()
        Private WithEvents chkStatistic As New CheckBox()
        Private WithEvents chkPreview As New CheckBox()
        Private WithEvents chkFilter As New CheckBox()
        Private WithEvents btnFirst As New Button()
        Private WithEvents btnPrev As New Button()
        Private WithEvents btnNext As New Button()
        Private WithEvents btnLast As New Button()
        Private _pageIndex As Integer = 1
        Private _pageSize As Integer = 100
        Private _recordNum As Integer

        ''' <summary>分页显示</summary>
        Public Property ByPage As Boolean = True

        Public Sub New()
            Dim flow As New FlowLayoutPanel()
            flow.Dock = DockStyle.Fill
            flow.WrapContents = False
            chkMulti.Text = "多选"
            chkStatistic.Text = "统计"
            chkPreview.Text = "预览"
            chkFilter.Text = "筛选"
            btnFirst.Text = "|<"
            btnPrev.Text = "<"
            btnNext.Text = ">"
            btnLast.Text = ">|"
            For Each c As Control In New Control() {lblTitle, chkMulti, chkStatistic, chkPreview, chkFilter, btnFirst, btnPrev, btnNext, btnLast, lblInfo}
                c.AutoSize = True
                If TypeOf c Is Button Then c.AutoSize = False : c.Width = 28
                flow.Controls.Add(c)
            Next
            Controls.Add(flow)
            ShowTitle = False
            MultiSelect = False
            StatisticSelect = False
            PreviewSelect = False
            ShowFilter = False
            UpdateButtons()
        End Sub

#Region "勾选框"
        ''' <summary>显示标题</summary>
        Public Property ShowTitle As Boolean
            Get
                Return lblTitle.Visible
            End Get
            Set(ByVal value As Boolean)
                lblTitle.Visible = value
            End Set
        End Property

        ''' <summary>显示多选勾选框</summary>
        Public Property MultiSelect As Boolean
            Get
                Return chkMulti.Visible
            End Get
            Set(ByVal value As Boolean)
                chkMulti.Visible = value
            End Set
        End Property

        ''' <summary>多选勾选框可用</summary>
        Public Property MultiEnabled As Boolean
            Get
                Return chkMulti.Enabled
            End Get
            Set(ByVal value As Boolean)
                chkMulti.Enabled = value
            End Set
        End Property

        ''' <summary>多选勾选状态</summary>
        Public Property MultiValue As Boolean
            Get
                Return chkMulti.Checked
            End Get
            Set(ByVal value As Boolean)
                chkMulti.Checked = value
            End Set
        End Property

        ''' <summary>显示统计勾选框</summary>
        Public Property StatisticSelect As Boolean
            Get
                Return chkStatistic.Visible
            End Get
            Set(ByVal value As Boolean)
                chkStatistic.Visible = value
            End Set
        End Property

        ''' <summary>统计勾选状态</summary>
        Public Property StatisticValue As Boolean
            Get
                Return chkStatistic.Checked
            End Get
            Set(ByVal value As Boolean)
                chkStatistic.Checked = value
            End Set
        End Property

        ''' <summary>显示预览勾选框</summary>
        Public Property PreviewSelect As Boolean
            Get
                Return chkPreview.Visible
            End Get
            Set(ByVal value As Boolean)
                chkPreview.Visible = value
            End Set
        End Property

        ''' <summary>预览勾选状态</summary>
        Public Property PreviewChecked As Boolean
            Get
                Return chkPreview.Checked
            End Get
            Set(ByVal value As Boolean)
                chkPreview.Checked = value
            End Set
        End Property

        ''' <summary>显示筛选勾选框</summary>
        Public Property ShowFilter As Boolean
            Get
                Return chkFilter.Visible
            End Get
            Set(ByVal value As Boolean)
                chkFilter.Visible = value
            End Set
        End Property

        ''' <summary>筛选勾选状态</summary>
        Public Property FilterChecked As Boolean
            Get
                Return chkFilter.Checked
            End Get
            Set(ByVal value As Boolean)
                chkFilter.Checked = value
            End Set
        End Property

        Private Sub chkMulti_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkMulti.CheckedChanged
            RaiseEvent MultiChanged(chkMulti.Checked)
        End Sub

        Private Sub chkStatistic_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkStatistic.CheckedChanged
            RaiseEvent StatisticChanged(chkStatistic.Checked)
        End Sub

        Private Sub chkPreview_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPreview.CheckedChanged
            RaiseEvent PreviewChanged(chkPreview.Checked)
        End Sub

        Private Sub chkFilter_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFilter.CheckedChanged
            RaiseEvent PageFilterChecked(chkFilter.Checked, _pageIndex, _pageSize)
        End Sub
#End Region

#Region "分页"
        ''' <summary>当前页号（从 1 起）</summary>
        Public Property CurrentPageIndex As Integer
            Get
                Return _pageIndex
            End Get
            Set(ByVal value As Integer)
                _pageIndex = Math.Max(1, value)
                UpdateButtons()
            End Set
        End Property

        ''' <summary>每页行数</summary>
        Public ReadOnly Property PageSize As Integer
            Get
                Return _pageSize
            End Get
        End Property

        ''' <summary>总页数（不分页时为 1）</summary>
        Public ReadOnly Property PageCount As Integer
            Get
                If Not ByPage OrElse _pageSize <= 0 Then Return 1
                Return Math.Max(1, CInt(Math.Ceiling(_recordNum / _pageSize)))
            End Get
        End Property

        ''' <summary>设分页方式与每页行数</summary>
        Public Sub SetPageInfo(ByVal byPage As Boolean, ByVal pageSize As Integer)
            Me.ByPage = byPage
            If pageSize > 0 Then _pageSize = pageSize
            UpdateButtons()
        End Sub

        ''' <summary>显示页信息：标题、每页行数、总行数、当前页</summary>
        Public Sub ShowPageInfo(ByVal tabName As String, ByVal pageSize As Integer, ByVal recordNum As Integer, ByVal pageIndex As Integer)
            lblTitle.Text = tabName
            If pageSize > 0 Then _pageSize = pageSize
            _recordNum = recordNum
            _pageIndex = Math.Max(1, pageIndex)
            UpdateButtons()
        End Sub

        Private Sub UpdateButtons()
            lblInfo.Text = _pageIndex & "/" & PageCount & "  (" & _recordNum & ")"
            btnFirst.Enabled = ByPage AndAlso _pageIndex > 1
            btnPrev.Enabled = btnFirst.Enabled
            btnNext.Enabled = ByPage AndAlso _pageIndex < PageCount
            btnLast.Enabled = btnNext.Enabled
        End Sub

        Private Sub [GoTo](ByVal page As Integer)
            page = Math.Min(Math.Max(1, page), PageCount)
            If page = _pageIndex Then Exit Sub
            _pageIndex = page
            UpdateButtons()
            RaiseEvent PageIndexChanged(_pageIndex, _pageSize)
        End Sub

        Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFirst.Click
            [GoTo](1)
        End Sub

        Private Sub btnPrev_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrev.Click
            [GoTo](_pageIndex - 1)
        End Sub

        Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
            [GoTo](_pageIndex + 1)
        End Sub

        Private Sub btnLast_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLast.Click
            [GoTo](PageCount)
        End Sub
#End Region
    End Class
End Namespace
