Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uo_PageData
    Inherits Uo_BaseControl

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Uo_PageData))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PageIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.DetailGrid = New ControlLibrary.MyGrid()
        Me.StatisticGrid = New ControlLibrary.MyGrid()
        Me.PagePanel = New System.Windows.Forms.Panel()
        Me.SearchBox = New ControlLibrary.SearchBoxControl()
        Me.pgDetail = New ControlLibrary.MyPage()
        Me.MainPanel.SuspendLayout()
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatisticGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PagePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'PageIcons
        '
        Me.PageIcons.ImageStream = CType(resources.GetObject("imageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        ' The icon art is not to be had (its resource is a null placeholder): three blank icons stand in.
        If Me.PageIcons.Images.Count = 0 Then Me.PageIcons.Images.AddRange({New Bitmap(16, 16), New Bitmap(16, 16), New Bitmap(16, 16)})
        Me.PageIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.PageIcons.Images.SetKeyName(0, "redo")
        Me.PageIcons.Images.SetKeyName(1, "noRead")
        Me.PageIcons.Images.SetKeyName(2, "paperclip.png")
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.SystemColors.Control
        Me.MainPanel.Controls.Add(Me.DetailGrid)
        Me.MainPanel.Controls.Add(Me.StatisticGrid)
        Me.MainPanel.Controls.Add(Me.PagePanel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "pnlMain"
        Me.MainPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.MainPanel.Size = New System.Drawing.Size(506, 397)
        Me.MainPanel.TabIndex = 3
        '
        'DetailGrid
        '
        Me.DetailGrid.AllowUserToAddRows = False
        Me.DetailGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DetailGrid.AutoSort = False
        Me.DetailGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DetailGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DetailGrid.ChkMultiSelect = False
        Me.DetailGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DetailGrid.ColumnHeadersHeight = 30
        Me.DetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DetailGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.DetailGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DetailGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DetailGrid.FilteringEnabled = True
        Me.DetailGrid.GridColor = System.Drawing.SystemColors.Control
        Me.DetailGrid.ImageValue = Nothing
        Me.DetailGrid.Location = New System.Drawing.Point(1, 27)
        Me.DetailGrid.Margin = New System.Windows.Forms.Padding(0)
        Me.DetailGrid.MultiSelectChecked = False
        Me.DetailGrid.Name = "grdDetail"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DetailGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DetailGrid.RowHeadersWidth = 30
        Me.DetailGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailGrid.Size = New System.Drawing.Size(504, 338)
        Me.DetailGrid.TabIndex = 12
        Me.DetailGrid.Value = Nothing
        Me.DetailGrid.ValueIsIcon = False
        '
        'StatisticGrid
        '
        Me.StatisticGrid.AllowUserToAddRows = False
        Me.StatisticGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.StatisticGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.StatisticGrid.AutoSort = False
        Me.StatisticGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.StatisticGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StatisticGrid.ChkMultiSelect = False
        Me.StatisticGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.StatisticGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.StatisticGrid.ColumnHeadersHeight = 30
        Me.StatisticGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StatisticGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.StatisticGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.StatisticGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.StatisticGrid.GridColor = System.Drawing.SystemColors.Control
        Me.StatisticGrid.ImageValue = Nothing
        Me.StatisticGrid.Location = New System.Drawing.Point(1, 1)
        Me.StatisticGrid.Margin = New System.Windows.Forms.Padding(0)
        Me.StatisticGrid.MultiSelectChecked = False
        Me.StatisticGrid.Name = "grdStatistic"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.StatisticGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.StatisticGrid.RowHeadersWidth = 30
        Me.StatisticGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StatisticGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StatisticGrid.Size = New System.Drawing.Size(504, 26)
        Me.StatisticGrid.TabIndex = 11
        Me.StatisticGrid.Value = Nothing
        Me.StatisticGrid.ValueIsIcon = False
        Me.StatisticGrid.Visible = False
        '
        'PagePanel
        '
        Me.PagePanel.Controls.Add(Me.SearchBox)
        Me.PagePanel.Controls.Add(Me.pgDetail)
        Me.PagePanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PagePanel.Location = New System.Drawing.Point(1, 365)
        Me.PagePanel.Name = "pnlPage"
        Me.PagePanel.Size = New System.Drawing.Size(504, 31)
        Me.PagePanel.TabIndex = 10
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.SearchBox.BackColor = System.Drawing.SystemColors.Control
        Me.SearchBox.CanCollopse = False
        Me.SearchBox.CanUpDownWhenNoResult = False
        Me.SearchBox.CircularSearch = True
        Me.SearchBox.Collopsed = False
        Me.SearchBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SearchBox.Grid = Nothing
        Me.SearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SearchBox.Location = New System.Drawing.Point(159, 5)
        Me.SearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SearchBox.Name = "uo_SearchBox"
        Me.SearchBox.SearchTxtContent = ""
        Me.SearchBox.SelectedIndex = 1
        Me.SearchBox.Size = New System.Drawing.Size(345, 21)
        Me.SearchBox.TabIndex = 11
        '
        'pgDetail
        '
        Me.pgDetail.BackColor = System.Drawing.SystemColors.Control
        Me.pgDetail.ByPage = True
        Me.pgDetail.CurrentPageIndex = 1
        Me.pgDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.pgDetail.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pgDetail.FilterChecked = False
        Me.pgDetail.Location = New System.Drawing.Point(0, 0)
        Me.pgDetail.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pgDetail.MultiEnabled = True
        Me.pgDetail.MultiSelect = False
        Me.pgDetail.MultiValue = False
        Me.pgDetail.Name = "pgDetail"
        Me.pgDetail.PreviewChecked = False
        Me.pgDetail.PreviewSelect = False
        Me.pgDetail.ShowFilter = False
        Me.pgDetail.ShowTitle = False
        Me.pgDetail.Size = New System.Drawing.Size(504, 31)
        Me.pgDetail.StatisticSelect = False
        Me.pgDetail.StatisticValue = False
        Me.pgDetail.TabIndex = 10
        '
        'Uo_PageData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.Controls.Add(Me.MainPanel)
        Me.Name = "Uo_PageData"
        Me.Size = New System.Drawing.Size(506, 397)
        Me.MainPanel.ResumeLayout(False)
        CType(Me.DetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatisticGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PagePanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PageIcons As System.Windows.Forms.ImageList
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents PagePanel As System.Windows.Forms.Panel
    Private WithEvents pgDetail As ControlLibrary.MyPage
    Friend WithEvents SearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents StatisticGrid As ControlLibrary.MyGrid
    Friend WithEvents DetailGrid As ControlLibrary.MyGrid

End Class
End Namespace
