Option Compare Text

Namespace ControlLibrary
    ''' <summary>
    ''' 向导条：SetTab 把一个 TabControl 的各页搬进来，左边是各步标签，下边是上一步/下一步/完成/取消。
    ''' 按钮只发出事件（preClick、nextClick、ok、cancel、labelClick），换页由调用方用 PreTab/NextTab 做。
    ''' </summary>
    Public Class MyWizardBar
        Inherits UserControl

        Public Event ok()
        Public Event cancel()
        Public Event preClick()
        Public Event nextClick()
        ''' <summary>点了第 stepIndex 步的标签（从 0 起）</summary>
        Public Event labelClick(ByVal stepIndex As Integer)

        Private steps As New FlowLayoutPanel()
        Private content As New Panel()
        Private buttons As New FlowLayoutPanel()
        Private WithEvents btnPre As New Button()
        Private WithEvents btnNext As New Button()
        Private WithEvents btnOk As New Button()
        Private WithEvents btnCancel As New Button()
        Private pages As New List(Of Panel)
        Private labels As New List(Of Label)
        Private _current As Integer = -1
        Private _okEnabled As Boolean = True

        Public Sub New()
            steps.Dock = DockStyle.Left
            steps.Width = 130
            steps.FlowDirection = FlowDirection.TopDown
            buttons.Dock = DockStyle.Bottom
            buttons.Height = 34
            buttons.FlowDirection = FlowDirection.RightToLeft
            content.Dock = DockStyle.Fill
            btnPre.Text = "上一步"
            btnNext.Text = "下一步"
            btnOk.Text = "完成"
            btnCancel.Text = "取消"
            buttons.Controls.AddRange(New Control() {btnCancel, btnOk, btnNext, btnPre})
            Controls.Add(content)
            Controls.Add(steps)
            Controls.Add(buttons)
        End Sub

        ''' <summary>搬入 TabControl 的各页，显示第一页</summary>
        Public Sub SetTab(ByVal tab As TabControl)
            steps.Controls.Clear()
            content.Controls.Clear()
            pages.Clear()
            labels.Clear()
            For Each tp As TabPage In tab.TabPages
                Dim p As New Panel()
                p.Dock = DockStyle.Fill
                p.Visible = False
                Dim ctls As New List(Of Control)
                For Each c As Control In tp.Controls
                    ctls.Add(c)
                Next
                For Each c As Control In ctls
                    p.Controls.Add(c)
                Next
                content.Controls.Add(p)
                pages.Add(p)
                Dim l As New Label()
                l.AutoSize = True
                l.Margin = New Padding(8, 8, 3, 3)
                l.Text = (labels.Count + 1) & ". " & tp.Text
                l.Tag = labels.Count
                AddHandler l.Click, Sub(s As Object, e As EventArgs) RaiseEvent labelClick(CInt(CType(s, Label).Tag))
                steps.Controls.Add(l)
                labels.Add(l)
            Next
            ShowStep(0)
        End Sub

        ''' <summary>到上一步</summary>
        Public Sub PreTab()
            ShowStep(_current - 1)
        End Sub

        ''' <summary>到下一步</summary>
        Public Sub NextTab()
            ShowStep(_current + 1)
        End Sub

        ''' <summary>“完成”按钮可用</summary>
        Public Sub OkEnable(ByVal enabled As Boolean)
            _okEnabled = enabled
            UpdateButtons()
        End Sub

        Private Sub ShowStep(ByVal i As Integer)
            If i < 0 OrElse i >= pages.Count Then Exit Sub
            _current = i
            For k As Integer = 0 To pages.Count - 1
                pages(k).Visible = (k = i)
                labels(k).Font = New Font(Font, If(k = i, FontStyle.Bold, FontStyle.Regular))
            Next
            UpdateButtons()
        End Sub

        Private Sub UpdateButtons()
            btnPre.Enabled = _current > 0
            btnNext.Enabled = _current < pages.Count - 1
            btnOk.Enabled = _okEnabled
        End Sub

        Private Sub btnPre_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPre.Click
            RaiseEvent preClick()
        End Sub

        Private Sub btnNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNext.Click
            RaiseEvent nextClick()
        End Sub

        Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
            RaiseEvent ok()
        End Sub

        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
            RaiseEvent cancel()
        End Sub
    End Class
End Namespace
