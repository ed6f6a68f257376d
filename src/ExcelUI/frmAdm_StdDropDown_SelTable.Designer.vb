Namespace ExcelUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdm_StdDropDown_SelTable
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents cmdReadView As MetroFramework.Controls.MetroButton
    Private WithEvents cmdView As MetroFramework.Controls.MetroButton
    Private WithEvents grdSelTable As ControlLibrary.MyGrid
    Private WithEvents tv As ControlLibrary.MyTree
    Private WithEvents imlTreeIcons As System.Windows.Forms.ImageList
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents SearchBox As ControlLibrary.SearchBoxControl
    Private WithEvents imgTv As System.Windows.Forms.ImageList
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    'Visual Basic 8.0 窗体设计器所必需的。
    '可以使用 Windows 窗体设计器修改它。  不要使用代码编辑器修改它。  
    '不要使用 Visual Basic 8.0 代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdm_StdDropDown_SelTable))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.cmdReadView = New MetroFramework.Controls.MetroButton()
        Me.cmdView = New MetroFramework.Controls.MetroButton()
        Me.grdSelTable = New ControlLibrary.MyGrid()
        Me.tv = New ControlLibrary.MyTree()
        Me.imgTv = New System.Windows.Forms.ImageList(Me.components)
        Me.imlTreeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.SearchBox = New ControlLibrary.SearchBoxControl()
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        CType(Me.grdSelTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(485, 457)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(88, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(485, 426)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(88, 25)
        Me.cmdOk.TabIndex = 6
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'cmdReadView
        '
        Me.cmdReadView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReadView.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReadView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReadView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReadView.Location = New System.Drawing.Point(485, 119)
        Me.cmdReadView.Name = "cmdReadView"
        Me.cmdReadView.Size = New System.Drawing.Size(88, 25)
        Me.cmdReadView.TabIndex = 5
        Me.cmdReadView.Tag = "44905"
        Me.cmdReadView.Text = "查看视图定义"
        Me.cmdReadView.UseSelectable = True
        Me.cmdReadView.Visible = False
        '
        'cmdView
        '
        Me.cmdView.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdView.BackColor = System.Drawing.SystemColors.Control
        Me.cmdView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdView.Location = New System.Drawing.Point(485, 88)
        Me.cmdView.Name = "cmdView"
        Me.cmdView.Size = New System.Drawing.Size(88, 25)
        Me.cmdView.TabIndex = 4
        Me.cmdView.Tag = "44904"
        Me.cmdView.Text = "新视图...44904"
        Me.cmdView.UseSelectable = True
        '
        'grdSelTable
        '
        Me.grdSelTable.AllowUserToAddRows = False
        Me.grdSelTable.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdSelTable.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdSelTable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSelTable.AutoSort = True
        Me.grdSelTable.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdSelTable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSelTable.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.grdSelTable.ChkMultiSelect = False
        Me.grdSelTable.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdSelTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdSelTable.ColumnHeadersHeight = 30
        Me.grdSelTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSelTable.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdSelTable.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdSelTable.GridColor = System.Drawing.SystemColors.Control
        Me.grdSelTable.ImageValue = Nothing
        Me.grdSelTable.Location = New System.Drawing.Point(3, 44)
        Me.grdSelTable.MultiSelect = False
        Me.grdSelTable.MultiSelectChecked = False
        Me.grdSelTable.Name = "grdSelTable"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdSelTable.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdSelTable.RowHeadersVisible = False
        Me.grdSelTable.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.grdSelTable.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdSelTable.RowTemplate.Height = 23
        Me.grdSelTable.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSelTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSelTable.Size = New System.Drawing.Size(280, 402)
        Me.grdSelTable.TabIndex = 0
        Me.grdSelTable.Value = Nothing
        Me.grdSelTable.ValueIsIcon = False
        '
        'tv
        '
        Me.tv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tv.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tv.FullRowSelect = True
        Me.tv.HideSelection = False
        Me.tv.HotTracking = True
        Me.tv.ImageIndex = 0
        Me.tv.ImageList = Me.imgTv
        Me.tv.ItemHeight = 23
        Me.tv.LeafOnly = False
        Me.tv.Location = New System.Drawing.Point(3, 23)
        Me.tv.MultiSelect = False
        Me.tv.Name = "tv"
        Me.tv.SelectedImageIndex = 0
        Me.tv.ShowLines = False
        Me.tv.Size = New System.Drawing.Size(177, 423)
        Me.tv.TabIndex = 1
        '
        'imgTv
        '
        Me.imgTv.ImageStream = CType(resources.GetObject("imgTv.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTv.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTv.Images.SetKeyName(0, "folder")
        Me.imgTv.Images.SetKeyName(1, "tmp")
        '
        'imlTreeIcons
        '
        Me.imlTreeIcons.ImageStream = CType(resources.GetObject("imlTreeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlTreeIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.imlTreeIcons.Images.SetKeyName(0, "folder")
        Me.imlTreeIcons.Images.SetKeyName(1, "tmp")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Tag = "44903"
        Me.Label2.Text = "数据表:44903"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Tag = "44902"
        Me.Label1.Text = "数据表分类:44902"
        '
        'SearchBox
        '
        Me.SearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.SearchBox.BackColor = System.Drawing.SystemColors.Control
        Me.SearchBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SearchBox.Grid = Nothing
        Me.SearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SearchBox.Location = New System.Drawing.Point(3, 20)
        Me.SearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SearchBox.Name = "searchBoxSelTable"
        Me.SearchBox.Size = New System.Drawing.Size(280, 21)
        Me.SearchBox.TabIndex = 8
        '
        'MainSplitter
        '
        Me.MainSplitter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainSplitter.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitter.Location = New System.Drawing.Point(8, 33)
        Me.MainSplitter.Name = "SplitContainer1"
        '
        'MainSplitter.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.Label1)
        Me.MainSplitter.Panel1.Controls.Add(Me.tv)
        '
        'MainSplitter.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.Label2)
        Me.MainSplitter.Panel2.Controls.Add(Me.SearchBox)
        Me.MainSplitter.Panel2.Controls.Add(Me.grdSelTable)
        Me.MainSplitter.Size = New System.Drawing.Size(471, 449)
        Me.MainSplitter.SplitterDistance = 181
        Me.MainSplitter.TabIndex = 9
        '
        'frmAdm_StdDropDown_SelTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(582, 502)
        Me.Controls.Add(Me.MainSplitter)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdReadView)
        Me.Controls.Add(Me.cmdView)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.MinimumSize = New System.Drawing.Size(550, 502)
        Me.Name = "frmAdm_StdDropDown_SelTable"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "44900"
        Me.Text = "选择数据表44900"
        CType(Me.grdSelTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel1.PerformLayout()
        Me.MainSplitter.Panel2.ResumeLayout(False)
        Me.MainSplitter.Panel2.PerformLayout()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
