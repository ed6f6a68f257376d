<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserSelectDialog
#Region "Windows 窗体设计器生成的代码 "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'该调用是 Windows 窗体设计器所必需的。
		InitializeComponent()
	End Sub
	'Form 重写 Dispose，以清理组件列表。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer
	Public _tooltips As System.Windows.Forms.ToolTip
	Public WithEvents TypeCombo As ControlLibrary.MyNoEditCbo
	Public WithEvents UnselectAllButton As MetroFramework.Controls.MetroButton
	Public WithEvents SelectAllButton As MetroFramework.Controls.MetroButton
	Public WithEvents UnselectButton As MetroFramework.Controls.MetroButton
	Public WithEvents SelectButton As MetroFramework.Controls.MetroButton
	Public WithEvents CancelBtn As MetroFramework.Controls.MetroButton
	Public WithEvents OkButton As MetroFramework.Controls.MetroButton
	Public WithEvents DeptCombo As ControlLibrary.MyNoEditCbo
	Public WithEvents TreeCheckBox As MetroFramework.Controls.MetroCheckBox
	Public WithEvents UserTree As ControlLibrary.MyTree
	Public WithEvents CandidateGrid As ControlLibrary.MyGrid
	Public WithEvents CandidateGroup As System.Windows.Forms.GroupBox
	Public WithEvents SelectedGrid As ControlLibrary.MyGrid
	Public WithEvents SelectedGroup As System.Windows.Forms.GroupBox
    Public WithEvents TreeImages As System.Windows.Forms.ImageList
	Public WithEvents SelectModeLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents FilterButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FilterTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents TreeToggleButton As Button
	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。  不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserSelectDialog))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me._tooltips = New System.Windows.Forms.ToolTip(Me.components)
        Me.TypeCombo = New ControlLibrary.MyNoEditCbo()
        Me.UnselectAllButton = New MetroFramework.Controls.MetroButton()
        Me.SelectAllButton = New MetroFramework.Controls.MetroButton()
        Me.UnselectButton = New MetroFramework.Controls.MetroButton()
        Me.SelectButton = New MetroFramework.Controls.MetroButton()
        Me.CancelBtn = New MetroFramework.Controls.MetroButton()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CandidateGroup = New System.Windows.Forms.GroupBox()
        Me.TreeToggleButton = New System.Windows.Forms.Button()
        Me.TreeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.DeptCombo = New ControlLibrary.MyNoEditCbo()
        Me.TreeCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.UserTree = New ControlLibrary.MyTree()
        Me.CandidateGrid = New ControlLibrary.MyGrid()
        Me.SelectedGroup = New System.Windows.Forms.GroupBox()
        Me.SelectedGrid = New ControlLibrary.MyGrid()
        Me.SelectModeLabel = New MetroFramework.Controls.MetroLabel()
        Me.FilterButton = New MetroFramework.Controls.MetroButton()
        Me.FilterTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.CandidateGroup.SuspendLayout()
        CType(Me.CandidateGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SelectedGroup.SuspendLayout()
        CType(Me.SelectedGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TypeCombo
        '
        Me.TypeCombo.DisplayMember = "text"
        Me.TypeCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TypeCombo.ItemData = Nothing
        Me.TypeCombo.ItemHeight = 22
        Me.TypeCombo.Location = New System.Drawing.Point(99, 42)
        Me.TypeCombo.Name = "cboType"
        Me.TypeCombo.Size = New System.Drawing.Size(195, 28)
        Me.TypeCombo.TabIndex = 11
        Me.TypeCombo.UseSelectable = True
        Me.TypeCombo.ValueMember = "item"
        '
        'UnselectAllButton
        '
        Me.UnselectAllButton.BackColor = System.Drawing.Color.Transparent
        Me.UnselectAllButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnselectAllButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnselectAllButton.Location = New System.Drawing.Point(349, 286)
        Me.UnselectAllButton.Name = "cmdUnselAll"
        Me.UnselectAllButton.Size = New System.Drawing.Size(53, 25)
        Me.UnselectAllButton.TabIndex = 6
        Me.UnselectAllButton.Text = "<<"
        Me.UnselectAllButton.UseSelectable = True
        '
        'SelectAllButton
        '
        Me.SelectAllButton.BackColor = System.Drawing.Color.Transparent
        Me.SelectAllButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectAllButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectAllButton.Location = New System.Drawing.Point(349, 214)
        Me.SelectAllButton.Name = "cmdSelAll"
        Me.SelectAllButton.Size = New System.Drawing.Size(53, 25)
        Me.SelectAllButton.TabIndex = 5
        Me.SelectAllButton.Text = ">>"
        Me.SelectAllButton.UseSelectable = True
        '
        'UnselectButton
        '
        Me.UnselectButton.BackColor = System.Drawing.Color.Transparent
        Me.UnselectButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnselectButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnselectButton.Location = New System.Drawing.Point(349, 250)
        Me.UnselectButton.Name = "cmdUnsel"
        Me.UnselectButton.Size = New System.Drawing.Size(53, 25)
        Me.UnselectButton.TabIndex = 4
        Me.UnselectButton.Text = "<"
        Me.UnselectButton.UseSelectable = True
        '
        'SelectButton
        '
        Me.SelectButton.BackColor = System.Drawing.Color.Transparent
        Me.SelectButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectButton.Location = New System.Drawing.Point(349, 178)
        Me.SelectButton.Name = "cmdSel"
        Me.SelectButton.Size = New System.Drawing.Size(53, 25)
        Me.SelectButton.TabIndex = 3
        Me.SelectButton.Text = ">"
        Me.SelectButton.UseSelectable = True
        '
        'CancelBtn
        '
        Me.CancelBtn.BackColor = System.Drawing.SystemColors.Control
        Me.CancelBtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelBtn.Location = New System.Drawing.Point(463, 457)
        Me.CancelBtn.Name = "cmdCancel"
        Me.CancelBtn.Size = New System.Drawing.Size(81, 25)
        Me.CancelBtn.TabIndex = 1
        Me.CancelBtn.Tag = "2"
        Me.CancelBtn.Text = "2 Cancel"
        Me.CancelBtn.UseSelectable = True
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.SystemColors.Control
        Me.OkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(376, 457)
        Me.OkButton.Name = "cmdOk"
        Me.OkButton.Size = New System.Drawing.Size(81, 25)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Tag = "1"
        Me.OkButton.Text = "1 OK"
        Me.OkButton.UseSelectable = True
        '
        'CandidateGroup
        '
        Me.CandidateGroup.BackColor = System.Drawing.Color.Transparent
        Me.CandidateGroup.Controls.Add(Me.TreeToggleButton)
        Me.CandidateGroup.Controls.Add(Me.DeptCombo)
        Me.CandidateGroup.Controls.Add(Me.TreeCheckBox)
        Me.CandidateGroup.Controls.Add(Me.UserTree)
        Me.CandidateGroup.Controls.Add(Me.CandidateGrid)
        Me.CandidateGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CandidateGroup.Location = New System.Drawing.Point(6, 76)
        Me.CandidateGroup.Name = "Frame1"
        Me.CandidateGroup.Size = New System.Drawing.Size(337, 375)
        Me.CandidateGroup.TabIndex = 7
        Me.CandidateGroup.TabStop = False
        Me.CandidateGroup.Tag = "26202"
        Me.CandidateGroup.Text = "备选用户"
        '
        'TreeToggleButton
        '
        Me.TreeToggleButton.FlatAppearance.BorderSize = 0
        Me.TreeToggleButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TreeToggleButton.ImageKey = "treeopen"
        Me.TreeToggleButton.ImageList = Me.TreeImages
        Me.TreeToggleButton.Location = New System.Drawing.Point(124, 18)
        Me.TreeToggleButton.Margin = New System.Windows.Forms.Padding(0)
        Me.TreeToggleButton.Name = "btnTreeToggle"
        Me.TreeToggleButton.Size = New System.Drawing.Size(79, 23)
        Me.TreeToggleButton.TabIndex = 16
        Me.TreeToggleButton.Tag = "R38210"
        Me.TreeToggleButton.Text = "收缩全部"
        Me.TreeToggleButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'TreeImages
        '
        Me.TreeImages.ImageStream = CType(resources.GetObject("imlTreeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeImages.Images.SetKeyName(0, "folder")
        Me.TreeImages.Images.SetKeyName(1, "treeopen")
        Me.TreeImages.Images.SetKeyName(2, "treeclose")
        '
        'DeptCombo
        '
        Me.DeptCombo.DisplayMember = "text"
        Me.DeptCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.DeptCombo.ItemData = Nothing
        Me.DeptCombo.ItemHeight = 22
        Me.DeptCombo.Location = New System.Drawing.Point(208, 16)
        Me.DeptCombo.Name = "cboDepts"
        Me.DeptCombo.Size = New System.Drawing.Size(121, 28)
        Me.DeptCombo.TabIndex = 15
        Me.DeptCombo.UseSelectable = True
        Me.DeptCombo.ValueMember = "item"
        '
        'TreeCheckBox
        '
        Me.TreeCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.TreeCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TreeCheckBox.Location = New System.Drawing.Point(8, 20)
        Me.TreeCheckBox.Name = "chkTree"
        Me.TreeCheckBox.Size = New System.Drawing.Size(69, 21)
        Me.TreeCheckBox.TabIndex = 10
        Me.TreeCheckBox.Tag = "26203"
        Me.TreeCheckBox.Text = "全选"
        Me.TreeCheckBox.UseSelectable = True
        '
        'UserTree
        '
        Me.UserTree.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.UserTree.FullRowSelect = True
        Me.UserTree.HideSelection = False
        Me.UserTree.HotTracking = True
        Me.UserTree.ImageIndex = 0
        Me.UserTree.ImageList = Me.TreeImages
        Me.UserTree.ItemHeight = 16
        Me.UserTree.LeafOnly = False
        Me.UserTree.Location = New System.Drawing.Point(4, 50)
        Me.UserTree.MultiSelect = False
        Me.UserTree.Name = "tv"
        Me.UserTree.SelectedImageIndex = 0
        Me.UserTree.ShowLines = False
        Me.UserTree.Size = New System.Drawing.Size(201, 319)
        Me.UserTree.TabIndex = 8
        '
        'CandidateGrid
        '
        Me.CandidateGrid.AllowUserToAddRows = False
        Me.CandidateGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CandidateGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.CandidateGrid.AutoSort = True
        Me.CandidateGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CandidateGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CandidateGrid.ChkMultiSelect = False
        Me.CandidateGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.CandidateGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.CandidateGrid.ColumnHeadersHeight = 30
        Me.CandidateGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CandidateGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.CandidateGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.CandidateGrid.GridColor = System.Drawing.SystemColors.Control
        Me.CandidateGrid.ImageValue = Nothing
        Me.CandidateGrid.Location = New System.Drawing.Point(208, 50)
        Me.CandidateGrid.MultiSelectChecked = False
        Me.CandidateGrid.Name = "grdBUsers"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.CandidateGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.CandidateGrid.RowHeadersVisible = False
        Me.CandidateGrid.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.CandidateGrid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.CandidateGrid.RowTemplate.Height = 23
        Me.CandidateGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CandidateGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CandidateGrid.Size = New System.Drawing.Size(121, 319)
        Me.CandidateGrid.TabIndex = 13
        Me.CandidateGrid.Value = Nothing
        Me.CandidateGrid.ValueIsIcon = False
        '
        'SelectedGroup
        '
        Me.SelectedGroup.BackColor = System.Drawing.Color.Transparent
        Me.SelectedGroup.Controls.Add(Me.SelectedGrid)
        Me.SelectedGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectedGroup.Location = New System.Drawing.Point(407, 76)
        Me.SelectedGroup.Name = "Frame2"
        Me.SelectedGroup.Size = New System.Drawing.Size(137, 375)
        Me.SelectedGroup.TabIndex = 9
        Me.SelectedGroup.TabStop = False
        Me.SelectedGroup.Tag = "26204"
        Me.SelectedGroup.Text = "已选用户"
        '
        'SelectedGrid
        '
        Me.SelectedGrid.AllowUserToAddRows = False
        Me.SelectedGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SelectedGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.SelectedGrid.AutoSort = True
        Me.SelectedGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.SelectedGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SelectedGrid.ChkMultiSelect = False
        Me.SelectedGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.SelectedGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.SelectedGrid.ColumnHeadersHeight = 30
        Me.SelectedGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SelectedGrid.DefaultCellStyle = DataGridViewCellStyle8
        Me.SelectedGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.SelectedGrid.GridColor = System.Drawing.SystemColors.Control
        Me.SelectedGrid.ImageValue = Nothing
        Me.SelectedGrid.Location = New System.Drawing.Point(8, 44)
        Me.SelectedGrid.MultiSelectChecked = False
        Me.SelectedGrid.Name = "grdYUsers"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.SelectedGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.SelectedGrid.RowHeadersVisible = False
        Me.SelectedGrid.RowHeadersWidth = 30
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        Me.SelectedGrid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.SelectedGrid.RowTemplate.Height = 23
        Me.SelectedGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SelectedGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SelectedGrid.Size = New System.Drawing.Size(121, 321)
        Me.SelectedGrid.TabIndex = 14
        Me.SelectedGrid.Value = Nothing
        Me.SelectedGrid.ValueIsIcon = False
        '
        'SelectModeLabel
        '
        Me.SelectModeLabel.AutoSize = True
        Me.SelectModeLabel.BackColor = System.Drawing.Color.Transparent
        Me.SelectModeLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectModeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectModeLabel.Location = New System.Drawing.Point(13, 44)
        Me.SelectModeLabel.Name = "Label1"
        Me.SelectModeLabel.Size = New System.Drawing.Size(79, 20)
        Me.SelectModeLabel.TabIndex = 12
        Me.SelectModeLabel.Tag = "26201"
        Me.SelectModeLabel.Text = "选择方式："
        '
        'FilterButton
        '
        Me.FilterButton.Location = New System.Drawing.Point(436, 41)
        Me.FilterButton.Name = "cmdFilter"
        Me.FilterButton.Size = New System.Drawing.Size(108, 25)
        Me.FilterButton.TabIndex = 13
        Me.FilterButton.Tag = "R26210"
        Me.FilterButton.Text = "Search By Name"
        Me.FilterButton.UseSelectable = True
        '
        'FilterTextBox
        '
        '
        '
        '
        Me.FilterTextBox.CustomButton.Image = Nothing
        Me.FilterTextBox.CustomButton.Location = New System.Drawing.Point(105, 1)
        Me.FilterTextBox.CustomButton.Name = ""
        Me.FilterTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.FilterTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FilterTextBox.CustomButton.TabIndex = 1
        Me.FilterTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FilterTextBox.CustomButton.UseSelectable = True
        Me.FilterTextBox.CustomButton.Visible = False
        Me.FilterTextBox.Lines = New String(-1) {}
        Me.FilterTextBox.Location = New System.Drawing.Point(301, 41)
        Me.FilterTextBox.MaxLength = 32767
        Me.FilterTextBox.Name = "txtFilter"
        Me.FilterTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FilterTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FilterTextBox.SelectedText = ""
        Me.FilterTextBox.SelectionLength = 0
        Me.FilterTextBox.SelectionStart = 0
        Me.FilterTextBox.ShortcutsEnabled = True
        Me.FilterTextBox.Size = New System.Drawing.Size(129, 25)
        Me.FilterTextBox.TabIndex = 14
        Me.FilterTextBox.UseSelectable = True
        Me.FilterTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FilterTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FilterTextBox.WordWrap = True
        '
        'UserSelectDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CancelBtn
        Me.ClientSize = New System.Drawing.Size(552, 498)
        Me.Controls.Add(Me.FilterTextBox)
        Me.Controls.Add(Me.FilterButton)
        Me.Controls.Add(Me.TypeCombo)
        Me.Controls.Add(Me.UnselectAllButton)
        Me.Controls.Add(Me.SelectAllButton)
        Me.Controls.Add(Me.UnselectButton)
        Me.Controls.Add(Me.SelectButton)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CandidateGroup)
        Me.Controls.Add(Me.SelectedGroup)
        Me.Controls.Add(Me.SelectModeLabel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Name = "frmRun_SelectNextUser"
        Me.Resizable = False
        Me.ShowInTaskbar = False
        Me.Tag = "26200"
        Me.Text = "26200 select user"
        Me.CandidateGroup.ResumeLayout(False)
        CType(Me.CandidateGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SelectedGroup.ResumeLayout(False)
        CType(Me.SelectedGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
