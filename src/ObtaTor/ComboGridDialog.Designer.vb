Namespace ObtaTor
Partial Class ComboGridDialog
    Inherits ObtaTor.BaseDialogForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.DropDownMiaCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.RefreshCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me.BasicTabPage = New System.Windows.Forms.TabPage()
        Me.AutoIdPanel = New System.Windows.Forms.Panel()
        Me.AutoIdGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.AutoIdGenPanel = New System.Windows.Forms.Panel()
        Me.AutoIdGenRadioOne = New MetroFramework.Controls.MetroRadioButton()
        Me.AutoIdGenRadioTwo = New MetroFramework.Controls.MetroRadioButton()
        Me.AutoIdGenRadioZero = New MetroFramework.Controls.MetroRadioButton()
        Me.NoBindNoIdCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.NewIdBindChangeCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.AutoIdFieldGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.AutoIdGrid = New ControlLibrary.MyGrid()
        Me.FieldTabPage = New System.Windows.Forms.TabPage()
        Me.DynamicPanel = New System.Windows.Forms.Panel()
        Me.DynamicSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.DynamicGrid = New ControlLibrary.MyGrid()
        Me.ListGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.FillDirectRightCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.SeparatorTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.ListDropdownCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.LimitExpandCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.DistinctFromSelfCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.NoMatchListCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ListAutoPopupComboBox = New ControlLibrary.MyNoEditCbo()
        Me.MetroLabel6 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.MatchButton = New MetroFramework.Controls.MetroButton()
        Me.ListMiaCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.MergeFillCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ListMultiCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ListGrid = New ControlLibrary.MyGrid()
        Me.TreeGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.SortByNodeCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.TreeAutoPopupComboBox = New ControlLibrary.MyNoEditCbo()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.TreeMiaCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.CheckDescendantCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.TreeMultiSelCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.GroupBox2 = New ControlLibrary.MyGroupBox(Me._components)
        Me.TreeFillOneRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.TreeFillTwoRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.ReturnGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.RadioKey = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioText = New MetroFramework.Controls.MetroRadioButton()
        Me.NoMatchTreeCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.BarcodeTabPage = New System.Windows.Forms.TabPage()
        Me.BarcodeGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.MatchBarcodeButton = New MetroFramework.Controls.MetroButton()
        Me.BarcodeBindGrid = New ControlLibrary.MyGrid()
        Me.UseTypeGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.ContainFldNameCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.InputStrCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.UseTypeOneRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.UseTypeTwoRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.AdvancedTabPage = New System.Windows.Forms.TabPage()
        Me.Label5 = New MetroFramework.Controls.MetroLabel()
        Me.InitAutoIdButton = New MetroFramework.Controls.MetroButton()
        Me.PageInfoCollection = New System.Windows.Forms.TabPage()
        Me.Label7 = New MetroFramework.Controls.MetroLabel()
        Me.InfoCollectionGrid = New ControlLibrary.MyGrid()
        Me.PageSignature = New System.Windows.Forms.TabPage()
        Me.HwCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SignPadCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.Label6 = New MetroFramework.Controls.MetroLabel()
        Me.SignTree = New ControlLibrary.MyTree()
        Me.PageOcr = New System.Windows.Forms.TabPage()
        Me.OcrTabControl = New System.Windows.Forms.TabControl()
        Me.OcrMainTabPage = New System.Windows.Forms.TabPage()
        Me.MatchOcrMainButton = New MetroFramework.Controls.MetroButton()
        Me.OcrMainComboBox = New MetroFramework.Controls.MetroComboBox()
        Me.OcrMainLabel = New MetroFramework.Controls.MetroLabel()
        Me.OcrMainGrid = New ControlLibrary.MyGrid()
        Me.OcrDetailTabPage = New System.Windows.Forms.TabPage()
        Me.MatchOcrDetailButton = New MetroFramework.Controls.MetroButton()
        Me.OcrDetailComboBox = New MetroFramework.Controls.MetroComboBox()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.OcrDetailGrid = New ControlLibrary.MyGrid()
        Me.ScanFillTabPage = New System.Windows.Forms.TabPage()
        Me.DeleteButton = New MetroFramework.Controls.MetroButton()
        Me.AddButton = New MetroFramework.Controls.MetroButton()
        Me.LinkTmpButton = New MetroFramework.Controls.MetroButton()
        Me.MetroLabel5 = New MetroFramework.Controls.MetroLabel()
        Me.OuterLinkCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.LinkTmpTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.ScanFillGrid = New ControlLibrary.MyGrid()
        Me.SelectStdButton = New MetroFramework.Controls.MetroButton()
        Me.ClearStdButton = New MetroFramework.Controls.MetroButton()
        Me.StdNameTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.FieldTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.MainTabControl.SuspendLayout()
        Me.BasicTabPage.SuspendLayout()
        Me.AutoIdPanel.SuspendLayout()
        Me.AutoIdGroupBox.SuspendLayout()
        Me.AutoIdGenPanel.SuspendLayout()
        Me.AutoIdFieldGroupBox.SuspendLayout()
        CType(Me.AutoIdGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FieldTabPage.SuspendLayout()
        Me.DynamicPanel.SuspendLayout()
        CType(Me.DynamicSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DynamicSplitContainer.Panel1.SuspendLayout()
        Me.DynamicSplitContainer.Panel2.SuspendLayout()
        Me.DynamicSplitContainer.SuspendLayout()
        CType(Me.DynamicGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ListGroupBox.SuspendLayout()
        CType(Me.ListGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TreeGroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ReturnGroupBox.SuspendLayout()
        Me.BarcodeTabPage.SuspendLayout()
        Me.BarcodeGroupBox.SuspendLayout()
        CType(Me.BarcodeBindGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UseTypeGroupBox.SuspendLayout()
        Me.AdvancedTabPage.SuspendLayout()
        Me.PageInfoCollection.SuspendLayout()
        CType(Me.InfoCollectionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageSignature.SuspendLayout()
        Me.PageOcr.SuspendLayout()
        Me.OcrTabControl.SuspendLayout()
        Me.OcrMainTabPage.SuspendLayout()
        CType(Me.OcrMainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OcrDetailTabPage.SuspendLayout()
        CType(Me.OcrDetailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ScanFillTabPage.SuspendLayout()
        CType(Me.ScanFillGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.BackColor = System.Drawing.Color.Transparent
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(658, 709)
        Me.CancelButton.Name = "cmdCancel"
        Me.CancelButton.Size = New System.Drawing.Size(73, 30)
        Me.CancelButton.TabIndex = 26
        Me.CancelButton.Tag = "2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.BackColor = System.Drawing.Color.Transparent
        Me.OkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(579, 709)
        Me.OkButton.Name = "cmdOk"
        Me.OkButton.Size = New System.Drawing.Size(73, 30)
        Me.OkButton.TabIndex = 27
        Me.OkButton.Tag = "1"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        '
        'DropDownMiaCheckBox
        '
        Me.DropDownMiaCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.DropDownMiaCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.DropDownMiaCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DropDownMiaCheckBox.Location = New System.Drawing.Point(103, 103)
        Me.DropDownMiaCheckBox.Name = "chkDropDownMia"
        Me.DropDownMiaCheckBox.Size = New System.Drawing.Size(289, 21)
        Me.DropDownMiaCheckBox.TabIndex = 28
        Me.DropDownMiaCheckBox.Tag = "R36132"
        Me.DropDownMiaCheckBox.Text = "填报时允许手工输入 36132"
        Me.DropDownMiaCheckBox.UseSelectable = True
        Me.DropDownMiaCheckBox.Visible = False
        '
        'RefreshCheckBox
        '
        Me.RefreshCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.RefreshCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.RefreshCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RefreshCheckBox.Location = New System.Drawing.Point(103, 103)
        Me.RefreshCheckBox.Name = "chkRefresh"
        Me.RefreshCheckBox.Size = New System.Drawing.Size(289, 21)
        Me.RefreshCheckBox.TabIndex = 28
        Me.RefreshCheckBox.Tag = "25671"
        Me.RefreshCheckBox.Text = "是否刷新数据规范值"
        Me.RefreshCheckBox.UseSelectable = True
        '
        'MainTabControl
        '
        Me.MainTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabControl.Controls.Add(Me.BasicTabPage)
        Me.MainTabControl.Controls.Add(Me.FieldTabPage)
        Me.MainTabControl.Controls.Add(Me.BarcodeTabPage)
        Me.MainTabControl.Controls.Add(Me.AdvancedTabPage)
        Me.MainTabControl.Controls.Add(Me.PageInfoCollection)
        Me.MainTabControl.Controls.Add(Me.PageSignature)
        Me.MainTabControl.Controls.Add(Me.PageOcr)
        Me.MainTabControl.Controls.Add(Me.ScanFillTabPage)
        Me.MainTabControl.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.MainTabControl.ItemSize = New System.Drawing.Size(42, 18)
        Me.MainTabControl.Location = New System.Drawing.Point(9, 128)
        Me.MainTabControl.Name = "SSTab1"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(726, 567)
        Me.MainTabControl.TabIndex = 6
        Me.MainTabControl.Visible = False
        '
        'BasicTabPage
        '
        Me.BasicTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.BasicTabPage.Controls.Add(Me.AutoIdPanel)
        Me.BasicTabPage.Location = New System.Drawing.Point(4, 22)
        Me.BasicTabPage.Name = "P0"
        Me.BasicTabPage.Size = New System.Drawing.Size(718, 541)
        Me.BasicTabPage.TabIndex = 0
        Me.BasicTabPage.Text = "自动编号规范"
        '
        'AutoIdPanel
        '
        Me.AutoIdPanel.BackColor = System.Drawing.Color.Transparent
        Me.AutoIdPanel.Controls.Add(Me.AutoIdGroupBox)
        Me.AutoIdPanel.Controls.Add(Me.AutoIdFieldGroupBox)
        Me.AutoIdPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoIdPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AutoIdPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoIdPanel.Location = New System.Drawing.Point(0, 0)
        Me.AutoIdPanel.Name = "picAutoId"
        Me.AutoIdPanel.Size = New System.Drawing.Size(718, 541)
        Me.AutoIdPanel.TabIndex = 7
        Me.AutoIdPanel.TabStop = True
        '
        'AutoIdGroupBox
        '
        Me.AutoIdGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AutoIdGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.AutoIdGroupBox.Controls.Add(Me.AutoIdGenPanel)
        Me.AutoIdGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.AutoIdGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoIdGroupBox.Location = New System.Drawing.Point(4, 4)
        Me.AutoIdGroupBox.Name = "frmAutoId"
        Me.AutoIdGroupBox.Size = New System.Drawing.Size(707, 112)
        Me.AutoIdGroupBox.TabIndex = 8
        Me.AutoIdGroupBox.TabStop = False
        Me.AutoIdGroupBox.Tag = "25677"
        Me.AutoIdGroupBox.Text = "生成时机"
        '
        'AutoIdGenPanel
        '
        Me.AutoIdGenPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AutoIdGenPanel.BackColor = System.Drawing.Color.Transparent
        Me.AutoIdGenPanel.Controls.Add(Me.AutoIdGenRadioOne)
        Me.AutoIdGenPanel.Controls.Add(Me.AutoIdGenRadioTwo)
        Me.AutoIdGenPanel.Controls.Add(Me.AutoIdGenRadioZero)
        Me.AutoIdGenPanel.Controls.Add(Me.NoBindNoIdCheckBox)
        Me.AutoIdGenPanel.Controls.Add(Me.NewIdBindChangeCheckBox)
        Me.AutoIdGenPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoIdGenPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoIdGenPanel.Location = New System.Drawing.Point(8, 25)
        Me.AutoIdGenPanel.Name = "picAutoIdGen"
        Me.AutoIdGenPanel.Size = New System.Drawing.Size(691, 81)
        Me.AutoIdGenPanel.TabIndex = 9
        Me.AutoIdGenPanel.TabStop = True
        '
        'AutoIdGenRadioOne
        '
        Me.AutoIdGenRadioOne.BackColor = System.Drawing.Color.Transparent
        Me.AutoIdGenRadioOne.Checked = True
        Me.AutoIdGenRadioOne.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoIdGenRadioOne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoIdGenRadioOne.Location = New System.Drawing.Point(171, 4)
        Me.AutoIdGenRadioOne.Name = "_optAutoIdGen_1"
        Me.AutoIdGenRadioOne.Size = New System.Drawing.Size(73, 21)
        Me.AutoIdGenRadioOne.TabIndex = 14
        Me.AutoIdGenRadioOne.TabStop = True
        Me.AutoIdGenRadioOne.Tag = "25679"
        Me.AutoIdGenRadioOne.Text = "保存时"
        Me.AutoIdGenRadioOne.UseSelectable = True
        '
        'AutoIdGenRadioTwo
        '
        Me.AutoIdGenRadioTwo.BackColor = System.Drawing.Color.Transparent
        Me.AutoIdGenRadioTwo.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoIdGenRadioTwo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoIdGenRadioTwo.Location = New System.Drawing.Point(315, 4)
        Me.AutoIdGenRadioTwo.Name = "_optAutoIdGen_2"
        Me.AutoIdGenRadioTwo.Size = New System.Drawing.Size(177, 21)
        Me.AutoIdGenRadioTwo.TabIndex = 13
        Me.AutoIdGenRadioTwo.TabStop = True
        Me.AutoIdGenRadioTwo.Tag = "25680"
        Me.AutoIdGenRadioTwo.Text = "绑定字段改变时"
        Me.AutoIdGenRadioTwo.UseSelectable = True
        '
        'AutoIdGenRadioZero
        '
        Me.AutoIdGenRadioZero.BackColor = System.Drawing.Color.Transparent
        Me.AutoIdGenRadioZero.Cursor = System.Windows.Forms.Cursors.Default
        Me.AutoIdGenRadioZero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoIdGenRadioZero.Location = New System.Drawing.Point(35, 4)
        Me.AutoIdGenRadioZero.Name = "_optAutoIdGen_0"
        Me.AutoIdGenRadioZero.Size = New System.Drawing.Size(73, 21)
        Me.AutoIdGenRadioZero.TabIndex = 12
        Me.AutoIdGenRadioZero.TabStop = True
        Me.AutoIdGenRadioZero.Tag = "25678"
        Me.AutoIdGenRadioZero.Text = "填报时"
        Me.AutoIdGenRadioZero.UseSelectable = True
        '
        'NoBindNoIdCheckBox
        '
        Me.NoBindNoIdCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.NoBindNoIdCheckBox.Checked = True
        Me.NoBindNoIdCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NoBindNoIdCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.NoBindNoIdCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NoBindNoIdCheckBox.Location = New System.Drawing.Point(35, 30)
        Me.NoBindNoIdCheckBox.Name = "chkNoBindNoId"
        Me.NoBindNoIdCheckBox.Size = New System.Drawing.Size(538, 21)
        Me.NoBindNoIdCheckBox.TabIndex = 11
        Me.NoBindNoIdCheckBox.Tag = "25681"
        Me.NoBindNoIdCheckBox.Text = "绑定字段无值编号不产生"
        Me.NoBindNoIdCheckBox.UseSelectable = True
        '
        'NewIdBindChangeCheckBox
        '
        Me.NewIdBindChangeCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.NewIdBindChangeCheckBox.Checked = True
        Me.NewIdBindChangeCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NewIdBindChangeCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.NewIdBindChangeCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NewIdBindChangeCheckBox.Location = New System.Drawing.Point(35, 56)
        Me.NewIdBindChangeCheckBox.Name = "chkNewIdBindChg"
        Me.NewIdBindChangeCheckBox.Size = New System.Drawing.Size(538, 19)
        Me.NewIdBindChangeCheckBox.TabIndex = 10
        Me.NewIdBindChangeCheckBox.Tag = "25682"
        Me.NewIdBindChangeCheckBox.Text = "编号一旦生成并存入数据库，绑定字段改变编号不变"
        Me.NewIdBindChangeCheckBox.UseSelectable = True
        '
        'AutoIdFieldGroupBox
        '
        Me.AutoIdFieldGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AutoIdFieldGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.AutoIdFieldGroupBox.Controls.Add(Me.AutoIdGrid)
        Me.AutoIdFieldGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.AutoIdFieldGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoIdFieldGroupBox.Location = New System.Drawing.Point(4, 122)
        Me.AutoIdFieldGroupBox.Name = "frmAutoIdFld"
        Me.AutoIdFieldGroupBox.Size = New System.Drawing.Size(707, 409)
        Me.AutoIdFieldGroupBox.TabIndex = 15
        Me.AutoIdFieldGroupBox.TabStop = False
        Me.AutoIdFieldGroupBox.Tag = "25683"
        Me.AutoIdFieldGroupBox.Text = "编号中的表单字段绑定"
        '
        'AutoIdGrid
        '
        Me.AutoIdGrid.AllowUserToAddRows = False
        Me.AutoIdGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle53.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.AutoIdGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle53
        Me.AutoIdGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AutoIdGrid.AutoSort = True
        Me.AutoIdGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.AutoIdGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AutoIdGrid.CanPaste2Popup = False
        Me.AutoIdGrid.ChkMultiSelect = False
        Me.AutoIdGrid.ClickCellToChecked = True
        Me.AutoIdGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle84.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle84.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle84.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle84.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle84.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.AutoIdGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle84
        Me.AutoIdGrid.ColumnHeadersHeight = 30
        Me.AutoIdGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.AutoIdGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AutoIdGrid.DefaultCellStyle = DataGridViewCellStyle1
        Me.AutoIdGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.AutoIdGrid.GridColor = System.Drawing.SystemColors.Control
        Me.AutoIdGrid.ImageValue = Nothing
        Me.AutoIdGrid.Location = New System.Drawing.Point(8, 25)
        Me.AutoIdGrid.MultiSelectChecked = False
        Me.AutoIdGrid.Name = "grdAutoId"
        DataGridViewCellStyle85.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle85.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle85.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle85.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle85.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.AutoIdGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle85
        Me.AutoIdGrid.RowHeadersWidth = 30
        DataGridViewCellStyle86.BackColor = System.Drawing.SystemColors.Window
        Me.AutoIdGrid.RowsDefaultCellStyle = DataGridViewCellStyle86
        Me.AutoIdGrid.RowTemplate.Height = 23
        Me.AutoIdGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AutoIdGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AutoIdGrid.Size = New System.Drawing.Size(691, 377)
        Me.AutoIdGrid.TabIndex = 16
        Me.AutoIdGrid.Value = Nothing
        Me.AutoIdGrid.ValueIsIcon = False
        '
        'FieldTabPage
        '
        Me.FieldTabPage.Controls.Add(Me.DynamicPanel)
        Me.FieldTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FieldTabPage.Name = "P1"
        Me.FieldTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.FieldTabPage.Size = New System.Drawing.Size(718, 541)
        Me.FieldTabPage.TabIndex = 1
        Me.FieldTabPage.Text = "树形规范"
        '
        'DynamicPanel
        '
        Me.DynamicPanel.BackColor = System.Drawing.SystemColors.Window
        Me.DynamicPanel.Controls.Add(Me.DynamicSplitContainer)
        Me.DynamicPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DynamicPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DynamicPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DynamicPanel.Location = New System.Drawing.Point(3, 3)
        Me.DynamicPanel.Name = "picDynamic"
        Me.DynamicPanel.Size = New System.Drawing.Size(712, 535)
        Me.DynamicPanel.TabIndex = 17
        Me.DynamicPanel.TabStop = True
        '
        'DynamicSplitContainer
        '
        Me.DynamicSplitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DynamicSplitContainer.Location = New System.Drawing.Point(6, 6)
        Me.DynamicSplitContainer.Name = "SplitContainer1"
        Me.DynamicSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'DynamicSplitContainer.Panel1
        '
        Me.DynamicSplitContainer.Panel1.Controls.Add(Me.DynamicGrid)
        '
        'DynamicSplitContainer.Panel2
        '
        Me.DynamicSplitContainer.Panel2.Controls.Add(Me.ListGroupBox)
        Me.DynamicSplitContainer.Panel2.Controls.Add(Me.TreeGroupBox)
        Me.DynamicSplitContainer.Size = New System.Drawing.Size(699, 526)
        Me.DynamicSplitContainer.SplitterDistance = 167
        Me.DynamicSplitContainer.TabIndex = 29
        '
        'DynamicGrid
        '
        Me.DynamicGrid.AllowUserToAddRows = False
        Me.DynamicGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle87.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DynamicGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle87
        Me.DynamicGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DynamicGrid.AutoSort = True
        Me.DynamicGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DynamicGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DynamicGrid.CanPaste2Popup = False
        Me.DynamicGrid.ChkMultiSelect = False
        Me.DynamicGrid.ClickCellToChecked = True
        Me.DynamicGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle88.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle88.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle88.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle88.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle88.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DynamicGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle88
        Me.DynamicGrid.ColumnHeadersHeight = 30
        Me.DynamicGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DynamicGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle89.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle89.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle89.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle89.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle89.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle89.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DynamicGrid.DefaultCellStyle = DataGridViewCellStyle89
        Me.DynamicGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DynamicGrid.GridColor = System.Drawing.SystemColors.Control
        Me.DynamicGrid.ImageValue = Nothing
        Me.DynamicGrid.Location = New System.Drawing.Point(3, 3)
        Me.DynamicGrid.MultiSelectChecked = False
        Me.DynamicGrid.Name = "grdDynamic"
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DynamicGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DynamicGrid.RowHeadersWidth = 30
        DataGridViewCellStyle90.BackColor = System.Drawing.SystemColors.Window
        Me.DynamicGrid.RowsDefaultCellStyle = DataGridViewCellStyle90
        Me.DynamicGrid.RowTemplate.Height = 23
        Me.DynamicGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DynamicGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DynamicGrid.Size = New System.Drawing.Size(693, 161)
        Me.DynamicGrid.TabIndex = 23
        Me.DynamicGrid.Value = Nothing
        Me.DynamicGrid.ValueIsIcon = False
        '
        'ListGroupBox
        '
        Me.ListGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.ListGroupBox.Controls.Add(Me.FillDirectRightCheck)
        Me.ListGroupBox.Controls.Add(Me.SeparatorTextBox)
        Me.ListGroupBox.Controls.Add(Me.ListDropdownCheck)
        Me.ListGroupBox.Controls.Add(Me.LimitExpandCheckBox)
        Me.ListGroupBox.Controls.Add(Me.DistinctFromSelfCheckBox)
        Me.ListGroupBox.Controls.Add(Me.NoMatchListCheckBox)
        Me.ListGroupBox.Controls.Add(Me.ListAutoPopupComboBox)
        Me.ListGroupBox.Controls.Add(Me.MetroLabel6)
        Me.ListGroupBox.Controls.Add(Me.MetroLabel1)
        Me.ListGroupBox.Controls.Add(Me.MatchButton)
        Me.ListGroupBox.Controls.Add(Me.ListMiaCheckBox)
        Me.ListGroupBox.Controls.Add(Me.MergeFillCheckBox)
        Me.ListGroupBox.Controls.Add(Me.ListMultiCheckBox)
        Me.ListGroupBox.Controls.Add(Me.ListGrid)
        Me.ListGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ListGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ListGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.ListGroupBox.Name = "frmList"
        Me.ListGroupBox.Size = New System.Drawing.Size(699, 355)
        Me.ListGroupBox.TabIndex = 18
        Me.ListGroupBox.TabStop = False
        Me.ListGroupBox.Tag = "25626"
        Me.ListGroupBox.Text = "填充方式----列表 25626"
        '
        'FillDirectRightCheck
        '
        Me.FillDirectRightCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FillDirectRightCheck.BackColor = System.Drawing.Color.Transparent
        Me.FillDirectRightCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.FillDirectRightCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FillDirectRightCheck.Location = New System.Drawing.Point(522, 140)
        Me.FillDirectRightCheck.Name = "chkFillDirectRight"
        Me.FillDirectRightCheck.Size = New System.Drawing.Size(169, 19)
        Me.FillDirectRightCheck.TabIndex = 45
        Me.FillDirectRightCheck.Tag = "29482"
        Me.FillDirectRightCheck.Text = "向右填充"
        Me.FillDirectRightCheck.UseSelectable = True
        '
        'SeparatorTextBox
        '
        Me.SeparatorTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.SeparatorTextBox.CustomButton.Image = Nothing
        Me.SeparatorTextBox.CustomButton.Location = New System.Drawing.Point(29, 1)
        Me.SeparatorTextBox.CustomButton.Name = ""
        Me.SeparatorTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.SeparatorTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SeparatorTextBox.CustomButton.TabIndex = 1
        Me.SeparatorTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SeparatorTextBox.CustomButton.UseSelectable = True
        Me.SeparatorTextBox.CustomButton.Visible = False
        Me.SeparatorTextBox.Enabled = False
        Me.SeparatorTextBox.Lines = New String() {","}
        Me.SeparatorTextBox.Location = New System.Drawing.Point(612, 110)
        Me.SeparatorTextBox.MaxLength = 50
        Me.SeparatorTextBox.Name = "txtSeparator"
        Me.SeparatorTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SeparatorTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SeparatorTextBox.SelectedText = ""
        Me.SeparatorTextBox.SelectionLength = 0
        Me.SeparatorTextBox.SelectionStart = 0
        Me.SeparatorTextBox.ShortcutsEnabled = True
        Me.SeparatorTextBox.Size = New System.Drawing.Size(53, 25)
        Me.SeparatorTextBox.TabIndex = 44
        Me.SeparatorTextBox.Text = ","
        Me.SeparatorTextBox.UseSelectable = True
        Me.SeparatorTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SeparatorTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.SeparatorTextBox.WordWrap = True
        '
        'ListDropdownCheck
        '
        Me.ListDropdownCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListDropdownCheck.Location = New System.Drawing.Point(501, 46)
        Me.ListDropdownCheck.Name = "chkListDropdown"
        Me.ListDropdownCheck.Size = New System.Drawing.Size(192, 17)
        Me.ListDropdownCheck.TabIndex = 23
        Me.ListDropdownCheck.Tag = "36160"
        Me.ListDropdownCheck.Text = "填报时显示为下拉 36160"
        Me.ListDropdownCheck.UseSelectable = True
        '
        'LimitExpandCheckBox
        '
        Me.LimitExpandCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LimitExpandCheckBox.Location = New System.Drawing.Point(501, 251)
        Me.LimitExpandCheckBox.Name = "chkLimitExpand"
        Me.LimitExpandCheckBox.Size = New System.Drawing.Size(196, 37)
        Me.LimitExpandCheckBox.TabIndex = 23
        Me.LimitExpandCheckBox.Tag = "29472"
        Me.LimitExpandCheckBox.Text = "选择条数不能超出明细表范围"
        Me.LimitExpandCheckBox.UseSelectable = True
        '
        'DistinctFromSelfCheckBox
        '
        Me.DistinctFromSelfCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DistinctFromSelfCheckBox.Location = New System.Drawing.Point(501, 208)
        Me.DistinctFromSelfCheckBox.Name = "chkDistinctFromSelf"
        Me.DistinctFromSelfCheckBox.Size = New System.Drawing.Size(196, 37)
        Me.DistinctFromSelfCheckBox.TabIndex = 22
        Me.DistinctFromSelfCheckBox.Tag = "39992"
        Me.DistinctFromSelfCheckBox.Text = "本报表明细表提数时过滤重复项39992"
        Me.DistinctFromSelfCheckBox.UseSelectable = True
        '
        'NoMatchListCheckBox
        '
        Me.NoMatchListCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoMatchListCheckBox.Location = New System.Drawing.Point(501, 165)
        Me.NoMatchListCheckBox.Name = "chkNoMatchList"
        Me.NoMatchListCheckBox.Size = New System.Drawing.Size(196, 37)
        Me.NoMatchListCheckBox.TabIndex = 21
        Me.NoMatchListCheckBox.Tag = "R25691"
        Me.NoMatchListCheckBox.Text = "动态筛选条件不做同行匹配R25691"
        Me.NoMatchListCheckBox.UseSelectable = True
        '
        'ListAutoPopupComboBox
        '
        Me.ListAutoPopupComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListAutoPopupComboBox.DisplayMember = "text"
        Me.ListAutoPopupComboBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ListAutoPopupComboBox.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.ListAutoPopupComboBox.ItemData = Nothing
        Me.ListAutoPopupComboBox.ItemHeight = 19
        Me.ListAutoPopupComboBox.Location = New System.Drawing.Point(593, 292)
        Me.ListAutoPopupComboBox.Name = "cboAutoPopup_List"
        Me.ListAutoPopupComboBox.Size = New System.Drawing.Size(72, 25)
        Me.ListAutoPopupComboBox.TabIndex = 43
        Me.ListAutoPopupComboBox.UseSelectable = True
        Me.ListAutoPopupComboBox.ValueMember = "item"
        '
        'MetroLabel6
        '
        Me.MetroLabel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel6.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel6.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel6.Location = New System.Drawing.Point(545, 114)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(56, 17)
        Me.MetroLabel6.TabIndex = 26
        Me.MetroLabel6.Tag = "29477"
        Me.MetroLabel6.Text = "分隔符："
        Me.MetroLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MetroLabel1
        '
        Me.MetroLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel1.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel1.Location = New System.Drawing.Point(501, 295)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(68, 17)
        Me.MetroLabel1.TabIndex = 26
        Me.MetroLabel1.Tag = "58819"
        Me.MetroLabel1.Text = "自动弹出："
        Me.MetroLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MatchButton
        '
        Me.MatchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MatchButton.Location = New System.Drawing.Point(501, 323)
        Me.MatchButton.Name = "btnMatch"
        Me.MatchButton.Size = New System.Drawing.Size(107, 23)
        Me.MatchButton.TabIndex = 24
        Me.MatchButton.Tag = "R36156"
        Me.MatchButton.Text = "快速匹配"
        Me.MatchButton.UseSelectable = True
        '
        'ListMiaCheckBox
        '
        Me.ListMiaCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListMiaCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.ListMiaCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListMiaCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ListMiaCheckBox.Location = New System.Drawing.Point(501, 24)
        Me.ListMiaCheckBox.Name = "chkListMia"
        Me.ListMiaCheckBox.Size = New System.Drawing.Size(196, 17)
        Me.ListMiaCheckBox.TabIndex = 23
        Me.ListMiaCheckBox.Tag = "R36132"
        Me.ListMiaCheckBox.Text = "填报时允许手工输入 36132"
        Me.ListMiaCheckBox.UseSelectable = True
        '
        'MergeFillCheckBox
        '
        Me.MergeFillCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MergeFillCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.MergeFillCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.MergeFillCheckBox.Enabled = False
        Me.MergeFillCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MergeFillCheckBox.Location = New System.Drawing.Point(522, 90)
        Me.MergeFillCheckBox.Name = "chkMergeFill"
        Me.MergeFillCheckBox.Size = New System.Drawing.Size(175, 17)
        Me.MergeFillCheckBox.TabIndex = 19
        Me.MergeFillCheckBox.Tag = "29476"
        Me.MergeFillCheckBox.Text = "合并内容返回值到一行"
        Me.MergeFillCheckBox.UseSelectable = True
        '
        'ListMultiCheckBox
        '
        Me.ListMultiCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListMultiCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.ListMultiCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ListMultiCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ListMultiCheckBox.Location = New System.Drawing.Point(501, 69)
        Me.ListMultiCheckBox.Name = "chkListMulti"
        Me.ListMultiCheckBox.Size = New System.Drawing.Size(196, 17)
        Me.ListMultiCheckBox.TabIndex = 19
        Me.ListMultiCheckBox.Tag = "25627"
        Me.ListMultiCheckBox.Text = "可多选 25627"
        Me.ListMultiCheckBox.UseSelectable = True
        '
        'ListGrid
        '
        Me.ListGrid.AllowUserToAddRows = False
        Me.ListGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ListGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.ListGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListGrid.AutoSort = True
        Me.ListGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ListGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ListGrid.CanPaste2Popup = False
        Me.ListGrid.ChkMultiSelect = False
        Me.ListGrid.ClickCellToChecked = True
        Me.ListGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle92.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle92.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle92.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle92.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.ListGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle92
        Me.ListGrid.ColumnHeadersHeight = 30
        Me.ListGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ListGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle93.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle93.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle93.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle93.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ListGrid.DefaultCellStyle = DataGridViewCellStyle93
        Me.ListGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.ListGrid.GridColor = System.Drawing.SystemColors.Control
        Me.ListGrid.ImageValue = Nothing
        Me.ListGrid.Location = New System.Drawing.Point(8, 25)
        Me.ListGrid.MultiSelectChecked = False
        Me.ListGrid.Name = "grdList"
        DataGridViewCellStyle94.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle94.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle94.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.ListGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle94
        Me.ListGrid.RowHeadersWidth = 30
        DataGridViewCellStyle95.BackColor = System.Drawing.SystemColors.Window
        Me.ListGrid.RowsDefaultCellStyle = DataGridViewCellStyle95
        Me.ListGrid.RowTemplate.Height = 23
        Me.ListGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ListGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ListGrid.Size = New System.Drawing.Size(487, 321)
        Me.ListGrid.TabIndex = 20
        Me.ListGrid.Value = Nothing
        Me.ListGrid.ValueIsIcon = False
        '
        'TreeGroupBox
        '
        Me.TreeGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.TreeGroupBox.Controls.Add(Me.SortByNodeCheckBox)
        Me.TreeGroupBox.Controls.Add(Me.TreeAutoPopupComboBox)
        Me.TreeGroupBox.Controls.Add(Me.MetroLabel3)
        Me.TreeGroupBox.Controls.Add(Me.TreeMiaCheckBox)
        Me.TreeGroupBox.Controls.Add(Me.CheckDescendantCheckBox)
        Me.TreeGroupBox.Controls.Add(Me.TreeMultiSelCheckBox)
        Me.TreeGroupBox.Controls.Add(Me.GroupBox2)
        Me.TreeGroupBox.Controls.Add(Me.ReturnGroupBox)
        Me.TreeGroupBox.Controls.Add(Me.NoMatchTreeCheckBox)
        Me.TreeGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TreeGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TreeGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.TreeGroupBox.Name = "frmTree"
        Me.TreeGroupBox.Size = New System.Drawing.Size(699, 355)
        Me.TreeGroupBox.TabIndex = 21
        Me.TreeGroupBox.TabStop = False
        Me.TreeGroupBox.Tag = "25661"
        Me.TreeGroupBox.Text = "填充方式"
        '
        'SortByNodeCheckBox
        '
        Me.SortByNodeCheckBox.AccessibleDescription = ""
        Me.SortByNodeCheckBox.AutoSize = True
        Me.SortByNodeCheckBox.Location = New System.Drawing.Point(66, 88)
        Me.SortByNodeCheckBox.Name = "chkSortByNode"
        Me.SortByNodeCheckBox.Size = New System.Drawing.Size(156, 17)
        Me.SortByNodeCheckBox.TabIndex = 43
        Me.SortByNodeCheckBox.Tag = "R58831"
        Me.SortByNodeCheckBox.Text = "返回值按树节点顺序排序"
        Me.SortByNodeCheckBox.UseSelectable = True
        '
        'TreeAutoPopupComboBox
        '
        Me.TreeAutoPopupComboBox.DisplayMember = "text"
        Me.TreeAutoPopupComboBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TreeAutoPopupComboBox.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.TreeAutoPopupComboBox.ItemData = Nothing
        Me.TreeAutoPopupComboBox.ItemHeight = 19
        Me.TreeAutoPopupComboBox.Location = New System.Drawing.Point(398, 16)
        Me.TreeAutoPopupComboBox.Name = "cboAutoPopup_Tree"
        Me.TreeAutoPopupComboBox.Size = New System.Drawing.Size(72, 25)
        Me.TreeAutoPopupComboBox.TabIndex = 42
        Me.TreeAutoPopupComboBox.UseSelectable = True
        Me.TreeAutoPopupComboBox.ValueMember = "item"
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel3.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel3.Location = New System.Drawing.Point(313, 20)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(68, 17)
        Me.MetroLabel3.TabIndex = 41
        Me.MetroLabel3.Tag = "58819"
        Me.MetroLabel3.Text = "自动弹出："
        Me.MetroLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TreeMiaCheckBox
        '
        Me.TreeMiaCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.TreeMiaCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeMiaCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TreeMiaCheckBox.Location = New System.Drawing.Point(43, 20)
        Me.TreeMiaCheckBox.Name = "chkTreeMia"
        Me.TreeMiaCheckBox.Size = New System.Drawing.Size(257, 20)
        Me.TreeMiaCheckBox.TabIndex = 39
        Me.TreeMiaCheckBox.Tag = "R36132"
        Me.TreeMiaCheckBox.Text = "填报时允许手工输入 36132"
        Me.TreeMiaCheckBox.UseSelectable = True
        '
        'CheckDescendantCheckBox
        '
        Me.CheckDescendantCheckBox.AccessibleDescription = ""
        Me.CheckDescendantCheckBox.AutoSize = True
        Me.CheckDescendantCheckBox.Location = New System.Drawing.Point(66, 65)
        Me.CheckDescendantCheckBox.Name = "chkCheckDescendant"
        Me.CheckDescendantCheckBox.Size = New System.Drawing.Size(216, 17)
        Me.CheckDescendantCheckBox.TabIndex = 38
        Me.CheckDescendantCheckBox.Tag = "58804"
        Me.CheckDescendantCheckBox.Text = "勾选父节点时，自动勾选所有子节点"
        Me.CheckDescendantCheckBox.UseSelectable = True
        '
        'TreeMultiSelCheckBox
        '
        Me.TreeMultiSelCheckBox.AutoSize = True
        Me.TreeMultiSelCheckBox.Location = New System.Drawing.Point(43, 44)
        Me.TreeMultiSelCheckBox.Name = "chkTreeMultiSel"
        Me.TreeMultiSelCheckBox.Size = New System.Drawing.Size(60, 17)
        Me.TreeMultiSelCheckBox.TabIndex = 37
        Me.TreeMultiSelCheckBox.Tag = "25627"
        Me.TreeMultiSelCheckBox.Text = "可多选"
        Me.TreeMultiSelCheckBox.UseSelectable = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TreeFillOneRadio)
        Me.GroupBox2.Controls.Add(Me.TreeFillTwoRadio)
        Me.GroupBox2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(43, 115)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(540, 55)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "25662"
        Me.GroupBox2.Text = "当选择了树形中的多个选项时"
        '
        'TreeFillOneRadio
        '
        Me.TreeFillOneRadio.BackColor = System.Drawing.Color.Transparent
        Me.TreeFillOneRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeFillOneRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TreeFillOneRadio.Location = New System.Drawing.Point(21, 20)
        Me.TreeFillOneRadio.Name = "_optTreeFill_0"
        Me.TreeFillOneRadio.Size = New System.Drawing.Size(173, 20)
        Me.TreeFillOneRadio.TabIndex = 33
        Me.TreeFillOneRadio.TabStop = True
        Me.TreeFillOneRadio.Tag = "25663"
        Me.TreeFillOneRadio.Text = "填充到同一单元格"
        Me.TreeFillOneRadio.UseSelectable = True
        '
        'TreeFillTwoRadio
        '
        Me.TreeFillTwoRadio.BackColor = System.Drawing.Color.Transparent
        Me.TreeFillTwoRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeFillTwoRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TreeFillTwoRadio.Location = New System.Drawing.Point(270, 21)
        Me.TreeFillTwoRadio.Name = "_optTreeFill_1"
        Me.TreeFillTwoRadio.Size = New System.Drawing.Size(264, 19)
        Me.TreeFillTwoRadio.TabIndex = 32
        Me.TreeFillTwoRadio.TabStop = True
        Me.TreeFillTwoRadio.Tag = "25664"
        Me.TreeFillTwoRadio.Text = "分别填充到多行（列）"
        Me.TreeFillTwoRadio.UseSelectable = True
        '
        'ReturnGroupBox
        '
        Me.ReturnGroupBox.Controls.Add(Me.RadioKey)
        Me.ReturnGroupBox.Controls.Add(Me.RadioText)
        Me.ReturnGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ReturnGroupBox.Location = New System.Drawing.Point(43, 176)
        Me.ReturnGroupBox.Name = "grpRtn"
        Me.ReturnGroupBox.Size = New System.Drawing.Size(540, 56)
        Me.ReturnGroupBox.TabIndex = 35
        Me.ReturnGroupBox.TabStop = False
        Me.ReturnGroupBox.Tag = "29432"
        Me.ReturnGroupBox.Text = "树形返回类型"
        '
        'RadioKey
        '
        Me.RadioKey.AutoSize = True
        Me.RadioKey.Location = New System.Drawing.Point(270, 22)
        Me.RadioKey.Name = "Radio_key"
        Me.RadioKey.Size = New System.Drawing.Size(48, 17)
        Me.RadioKey.TabIndex = 1
        Me.RadioKey.Tag = "29433"
        Me.RadioKey.Text = "键值"
        Me.RadioKey.UseSelectable = True
        '
        'RadioText
        '
        Me.RadioText.AutoSize = True
        Me.RadioText.Checked = True
        Me.RadioText.Location = New System.Drawing.Point(21, 22)
        Me.RadioText.Name = "Radio_text"
        Me.RadioText.Size = New System.Drawing.Size(72, 17)
        Me.RadioText.TabIndex = 0
        Me.RadioText.TabStop = True
        Me.RadioText.Tag = "R54361"
        Me.RadioText.Text = "显示字段"
        Me.RadioText.UseSelectable = True
        '
        'NoMatchTreeCheckBox
        '
        Me.NoMatchTreeCheckBox.Location = New System.Drawing.Point(43, 238)
        Me.NoMatchTreeCheckBox.Name = "chkNoMatchTree"
        Me.NoMatchTreeCheckBox.Size = New System.Drawing.Size(400, 24)
        Me.NoMatchTreeCheckBox.TabIndex = 34
        Me.NoMatchTreeCheckBox.Tag = "R25691"
        Me.NoMatchTreeCheckBox.Text = "动态筛选条件不做同行匹配R25691"
        Me.NoMatchTreeCheckBox.UseSelectable = True
        '
        'BarcodeTabPage
        '
        Me.BarcodeTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.BarcodeTabPage.Controls.Add(Me.BarcodeGroupBox)
        Me.BarcodeTabPage.Controls.Add(Me.UseTypeGroupBox)
        Me.BarcodeTabPage.Location = New System.Drawing.Point(4, 22)
        Me.BarcodeTabPage.Name = "Page2dBarcode"
        Me.BarcodeTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.BarcodeTabPage.Size = New System.Drawing.Size(718, 541)
        Me.BarcodeTabPage.TabIndex = 2
        Me.BarcodeTabPage.Tag = "R29435"
        Me.BarcodeTabPage.Text = "Page2dBarcode"
        '
        'BarcodeGroupBox
        '
        Me.BarcodeGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BarcodeGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.BarcodeGroupBox.Controls.Add(Me.MatchBarcodeButton)
        Me.BarcodeGroupBox.Controls.Add(Me.BarcodeBindGrid)
        Me.BarcodeGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.BarcodeGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BarcodeGroupBox.Location = New System.Drawing.Point(5, 166)
        Me.BarcodeGroupBox.Name = "GroupBox3"
        Me.BarcodeGroupBox.Size = New System.Drawing.Size(705, 347)
        Me.BarcodeGroupBox.TabIndex = 38
        Me.BarcodeGroupBox.TabStop = False
        Me.BarcodeGroupBox.Tag = "R29441"
        Me.BarcodeGroupBox.Text = "表单字段绑定"
        '
        'MatchBarcodeButton
        '
        Me.MatchBarcodeButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MatchBarcodeButton.Location = New System.Drawing.Point(604, 25)
        Me.MatchBarcodeButton.Name = "btnMatchBarcode"
        Me.MatchBarcodeButton.Size = New System.Drawing.Size(98, 23)
        Me.MatchBarcodeButton.TabIndex = 25
        Me.MatchBarcodeButton.Tag = "R36156"
        Me.MatchBarcodeButton.Text = "Fast matching"
        Me.MatchBarcodeButton.UseSelectable = True
        '
        'BarcodeBindGrid
        '
        Me.BarcodeBindGrid.AllowUserToAddRows = False
        Me.BarcodeBindGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle97.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.BarcodeBindGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle97
        Me.BarcodeBindGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BarcodeBindGrid.AutoSort = True
        Me.BarcodeBindGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.BarcodeBindGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BarcodeBindGrid.CanPaste2Popup = False
        Me.BarcodeBindGrid.ChkMultiSelect = False
        Me.BarcodeBindGrid.ClickCellToChecked = True
        Me.BarcodeBindGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle54.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.BarcodeBindGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle54
        Me.BarcodeBindGrid.ColumnHeadersHeight = 30
        Me.BarcodeBindGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.BarcodeBindGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle98.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle98.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle98.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle98.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle98.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle98.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BarcodeBindGrid.DefaultCellStyle = DataGridViewCellStyle98
        Me.BarcodeBindGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.BarcodeBindGrid.GridColor = System.Drawing.SystemColors.Control
        Me.BarcodeBindGrid.ImageValue = Nothing
        Me.BarcodeBindGrid.Location = New System.Drawing.Point(8, 25)
        Me.BarcodeBindGrid.MultiSelectChecked = False
        Me.BarcodeBindGrid.Name = "grd2dBarcodeBind"
        DataGridViewCellStyle99.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle99.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle99.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle99.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle99.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.BarcodeBindGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle99
        Me.BarcodeBindGrid.RowHeadersWidth = 30
        DataGridViewCellStyle100.BackColor = System.Drawing.SystemColors.Window
        Me.BarcodeBindGrid.RowsDefaultCellStyle = DataGridViewCellStyle100
        Me.BarcodeBindGrid.RowTemplate.Height = 23
        Me.BarcodeBindGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BarcodeBindGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.BarcodeBindGrid.Size = New System.Drawing.Size(590, 311)
        Me.BarcodeBindGrid.TabIndex = 16
        Me.BarcodeBindGrid.Value = Nothing
        Me.BarcodeBindGrid.ValueIsIcon = False
        '
        'UseTypeGroupBox
        '
        Me.UseTypeGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UseTypeGroupBox.Controls.Add(Me.ContainFldNameCheckBox)
        Me.UseTypeGroupBox.Controls.Add(Me.InputStrCheckBox)
        Me.UseTypeGroupBox.Controls.Add(Me.Label4)
        Me.UseTypeGroupBox.Controls.Add(Me.Label3)
        Me.UseTypeGroupBox.Controls.Add(Me.UseTypeOneRadio)
        Me.UseTypeGroupBox.Controls.Add(Me.UseTypeTwoRadio)
        Me.UseTypeGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.UseTypeGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.UseTypeGroupBox.Name = "GrpUseType"
        Me.UseTypeGroupBox.Size = New System.Drawing.Size(705, 154)
        Me.UseTypeGroupBox.TabIndex = 37
        Me.UseTypeGroupBox.TabStop = False
        Me.UseTypeGroupBox.Tag = "R29436"
        Me.UseTypeGroupBox.Text = "作用类别"
        '
        'ContainFldNameCheckBox
        '
        Me.ContainFldNameCheckBox.AutoSize = True
        Me.ContainFldNameCheckBox.Location = New System.Drawing.Point(39, 63)
        Me.ContainFldNameCheckBox.Name = "chkContainFldName"
        Me.ContainFldNameCheckBox.Size = New System.Drawing.Size(84, 17)
        Me.ContainFldNameCheckBox.TabIndex = 39
        Me.ContainFldNameCheckBox.Tag = "58811"
        Me.ContainFldNameCheckBox.Text = "包含字段名"
        Me.ContainFldNameCheckBox.UseSelectable = True
        '
        'InputStrCheckBox
        '
        Me.InputStrCheckBox.AutoSize = True
        Me.InputStrCheckBox.Location = New System.Drawing.Point(39, 128)
        Me.InputStrCheckBox.Name = "chkInputStr"
        Me.InputStrCheckBox.Size = New System.Drawing.Size(336, 17)
        Me.InputStrCheckBox.TabIndex = 39
        Me.InputStrCheckBox.Text = "使用扫码器录入，将扫码器回传的字符串填充到绑定字段中"
        Me.InputStrCheckBox.UseSelectable = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FontSize = MetroFramework.MetroLabelSize.Small
        Me.Label4.Location = New System.Drawing.Point(37, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(410, 17)
        Me.Label4.TabIndex = 35
        Me.Label4.Tag = "R29440"
        Me.Label4.Text = "扫描其它介质上已存在的二维码,获得输入,并解析为本表单上其它字段的内容"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.FontSize = MetroFramework.MetroLabelSize.Small
        Me.Label3.Location = New System.Drawing.Point(37, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(350, 17)
        Me.Label3.TabIndex = 34
        Me.Label3.Tag = "R29438"
        Me.Label3.Text = "不可输入,根据本表单其他字段内容自动生成,显示在表单上供扫描"
        '
        'UseTypeOneRadio
        '
        Me.UseTypeOneRadio.BackColor = System.Drawing.Color.Transparent
        Me.UseTypeOneRadio.Checked = True
        Me.UseTypeOneRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.UseTypeOneRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UseTypeOneRadio.Location = New System.Drawing.Point(21, 20)
        Me.UseTypeOneRadio.Name = "optUseType1"
        Me.UseTypeOneRadio.Size = New System.Drawing.Size(532, 20)
        Me.UseTypeOneRadio.TabIndex = 33
        Me.UseTypeOneRadio.TabStop = True
        Me.UseTypeOneRadio.Tag = "R29437"
        Me.UseTypeOneRadio.Text = "生成显示"
        Me.UseTypeOneRadio.UseSelectable = True
        '
        'UseTypeTwoRadio
        '
        Me.UseTypeTwoRadio.BackColor = System.Drawing.Color.Transparent
        Me.UseTypeTwoRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.UseTypeTwoRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UseTypeTwoRadio.Location = New System.Drawing.Point(21, 86)
        Me.UseTypeTwoRadio.Name = "optUseType2"
        Me.UseTypeTwoRadio.Size = New System.Drawing.Size(532, 19)
        Me.UseTypeTwoRadio.TabIndex = 32
        Me.UseTypeTwoRadio.Tag = "R29439"
        Me.UseTypeTwoRadio.Text = "扫描录入"
        Me.UseTypeTwoRadio.UseSelectable = True
        '
        'AdvancedTabPage
        '
        Me.AdvancedTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.AdvancedTabPage.Controls.Add(Me.Label5)
        Me.AdvancedTabPage.Controls.Add(Me.InitAutoIdButton)
        Me.AdvancedTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AdvancedTabPage.Name = "P3"
        Me.AdvancedTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedTabPage.Size = New System.Drawing.Size(718, 541)
        Me.AdvancedTabPage.TabIndex = 3
        Me.AdvancedTabPage.Tag = "47204"
        Me.AdvancedTabPage.Text = "高级"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(96, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(191, 20)
        Me.Label5.TabIndex = 1
        Me.Label5.Tag = "58802"
        Me.Label5.Text = "（按现有数据设置起始编号）"
        '
        'InitAutoIdButton
        '
        Me.InitAutoIdButton.Location = New System.Drawing.Point(15, 25)
        Me.InitAutoIdButton.Name = "btnInitAutoId"
        Me.InitAutoIdButton.Size = New System.Drawing.Size(75, 25)
        Me.InitAutoIdButton.TabIndex = 0
        Me.InitAutoIdButton.Tag = "58801"
        Me.InitAutoIdButton.Text = "初始化"
        Me.InitAutoIdButton.UseSelectable = True
        '
        'PageInfoCollection
        '
        Me.PageInfoCollection.BackColor = System.Drawing.SystemColors.Window
        Me.PageInfoCollection.Controls.Add(Me.Label7)
        Me.PageInfoCollection.Controls.Add(Me.InfoCollectionGrid)
        Me.PageInfoCollection.Location = New System.Drawing.Point(4, 22)
        Me.PageInfoCollection.Name = "pageInfoCollection"
        Me.PageInfoCollection.Padding = New System.Windows.Forms.Padding(3)
        Me.PageInfoCollection.Size = New System.Drawing.Size(718, 541)
        Me.PageInfoCollection.TabIndex = 4
        Me.PageInfoCollection.Text = "信息采集设备"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(7, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(599, 42)
        Me.Label7.TabIndex = 6
        Me.Label7.Tag = "58810"
        Me.Label7.Text = "系统设置当中通过设置云服务的密钥，可以在移动端当中通过相机或者上传图片的方式" &
    "识别身份证，可以填充的字段见下方标注。"
        Me.Label7.WrapToLine = True
        '
        'InfoCollectionGrid
        '
        Me.InfoCollectionGrid.AllowUserToAddRows = False
        Me.InfoCollectionGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle101.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.InfoCollectionGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle101
        Me.InfoCollectionGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InfoCollectionGrid.AutoSort = True
        Me.InfoCollectionGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.InfoCollectionGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.InfoCollectionGrid.CanPaste2Popup = False
        Me.InfoCollectionGrid.ChkMultiSelect = False
        Me.InfoCollectionGrid.ClickCellToChecked = True
        Me.InfoCollectionGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle102.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle102.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle102.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle102.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle102.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.InfoCollectionGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle102
        Me.InfoCollectionGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.InfoCollectionGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle103.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle103.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle103.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle103.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle103.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle103.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InfoCollectionGrid.DefaultCellStyle = DataGridViewCellStyle103
        Me.InfoCollectionGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.InfoCollectionGrid.GridColor = System.Drawing.SystemColors.Control
        Me.InfoCollectionGrid.ImageValue = Nothing
        Me.InfoCollectionGrid.Location = New System.Drawing.Point(6, 58)
        Me.InfoCollectionGrid.MultiSelectChecked = False
        Me.InfoCollectionGrid.Name = "grdInfoCollection"
        DataGridViewCellStyle104.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle104.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle104.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle104.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle104.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.InfoCollectionGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle104
        Me.InfoCollectionGrid.RowHeadersWidth = 30
        DataGridViewCellStyle105.BackColor = System.Drawing.SystemColors.Window
        Me.InfoCollectionGrid.RowsDefaultCellStyle = DataGridViewCellStyle105
        Me.InfoCollectionGrid.RowTemplate.Height = 23
        Me.InfoCollectionGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InfoCollectionGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.InfoCollectionGrid.Size = New System.Drawing.Size(688, 412)
        Me.InfoCollectionGrid.TabIndex = 3
        Me.InfoCollectionGrid.Value = Nothing
        Me.InfoCollectionGrid.ValueIsIcon = False
        '
        'PageSignature
        '
        Me.PageSignature.BackColor = System.Drawing.SystemColors.Window
        Me.PageSignature.Controls.Add(Me.HwCheckBox)
        Me.PageSignature.Controls.Add(Me.SignPadCheckBox)
        Me.PageSignature.Controls.Add(Me.Label6)
        Me.PageSignature.Controls.Add(Me.SignTree)
        Me.PageSignature.Location = New System.Drawing.Point(4, 22)
        Me.PageSignature.Name = "pageSignature"
        Me.PageSignature.Padding = New System.Windows.Forms.Padding(3)
        Me.PageSignature.Size = New System.Drawing.Size(718, 541)
        Me.PageSignature.TabIndex = 5
        Me.PageSignature.Tag = "R58805"
        Me.PageSignature.Text = "R58805电子签名"
        '
        'HwCheckBox
        '
        Me.HwCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HwCheckBox.AutoSize = True
        Me.HwCheckBox.Location = New System.Drawing.Point(39, 405)
        Me.HwCheckBox.Name = "chkHW"
        Me.HwCheckBox.Size = New System.Drawing.Size(174, 17)
        Me.HwCheckBox.TabIndex = 8
        Me.HwCheckBox.Tag = "R58818"
        Me.HwCheckBox.Text = "使用汉王签名板（ESP370）"
        Me.HwCheckBox.UseSelectable = True
        '
        'SignPadCheckBox
        '
        Me.SignPadCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SignPadCheckBox.AutoSize = True
        Me.SignPadCheckBox.Location = New System.Drawing.Point(24, 383)
        Me.SignPadCheckBox.Name = "chkSignPad"
        Me.SignPadCheckBox.Size = New System.Drawing.Size(139, 17)
        Me.SignPadCheckBox.TabIndex = 7
        Me.SignPadCheckBox.Tag = "R58807"
        Me.SignPadCheckBox.Text = "R58807使用手写签名"
        Me.SignPadCheckBox.UseSelectable = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(534, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Tag = "R58806"
        Me.Label6.Text = "R58806选择被签名保护的字段，如果签名之后修改被选择的字段，会导致签名失效。"
        '
        'SignTree
        '
        Me.SignTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SignTree.CheckBoxes = True
        Me.SignTree.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SignTree.FullRowSelect = True
        Me.SignTree.HideSelection = False
        Me.SignTree.HotTracking = True
        Me.SignTree.ItemHeight = 23
        Me.SignTree.LeafOnly = False
        Me.SignTree.Location = New System.Drawing.Point(24, 42)
        Me.SignTree.MultiSelect = True
        Me.SignTree.Name = "tvSign"
        Me.SignTree.NeedDrawNodeCustom = False
        Me.SignTree.ShowLines = False
        Me.SignTree.Size = New System.Drawing.Size(649, 332)
        Me.SignTree.TabIndex = 5
        '
        'PageOcr
        '
        Me.PageOcr.Controls.Add(Me.OcrTabControl)
        Me.PageOcr.Location = New System.Drawing.Point(4, 22)
        Me.PageOcr.Margin = New System.Windows.Forms.Padding(2)
        Me.PageOcr.Name = "pageOCR"
        Me.PageOcr.Padding = New System.Windows.Forms.Padding(2)
        Me.PageOcr.Size = New System.Drawing.Size(718, 541)
        Me.PageOcr.TabIndex = 6
        Me.PageOcr.Text = "文字识别"
        Me.PageOcr.UseVisualStyleBackColor = True
        '
        'OcrTabControl
        '
        Me.OcrTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OcrTabControl.Controls.Add(Me.OcrMainTabPage)
        Me.OcrTabControl.Controls.Add(Me.OcrDetailTabPage)
        Me.OcrTabControl.Location = New System.Drawing.Point(3, 3)
        Me.OcrTabControl.Name = "tab"
        Me.OcrTabControl.SelectedIndex = 0
        Me.OcrTabControl.Size = New System.Drawing.Size(694, 513)
        Me.OcrTabControl.TabIndex = 9
        '
        'OcrMainTabPage
        '
        Me.OcrMainTabPage.Controls.Add(Me.MatchOcrMainButton)
        Me.OcrMainTabPage.Controls.Add(Me.OcrMainComboBox)
        Me.OcrMainTabPage.Controls.Add(Me.OcrMainLabel)
        Me.OcrMainTabPage.Controls.Add(Me.OcrMainGrid)
        Me.OcrMainTabPage.Location = New System.Drawing.Point(4, 26)
        Me.OcrMainTabPage.Margin = New System.Windows.Forms.Padding(2)
        Me.OcrMainTabPage.Name = "tabOCRMain"
        Me.OcrMainTabPage.Padding = New System.Windows.Forms.Padding(2)
        Me.OcrMainTabPage.Size = New System.Drawing.Size(686, 483)
        Me.OcrMainTabPage.TabIndex = 0
        Me.OcrMainTabPage.Text = "单项返回内容"
        Me.OcrMainTabPage.UseVisualStyleBackColor = True
        '
        'MatchOcrMainButton
        '
        Me.MatchOcrMainButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MatchOcrMainButton.Location = New System.Drawing.Point(588, 8)
        Me.MatchOcrMainButton.Name = "btnMatchOCRMain"
        Me.MatchOcrMainButton.Size = New System.Drawing.Size(98, 23)
        Me.MatchOcrMainButton.TabIndex = 26
        Me.MatchOcrMainButton.Tag = "R36156"
        Me.MatchOcrMainButton.Text = "Fast matching"
        Me.MatchOcrMainButton.UseSelectable = True
        '
        'OcrMainComboBox
        '
        Me.OcrMainComboBox.FormattingEnabled = True
        Me.OcrMainComboBox.ItemHeight = 22
        Me.OcrMainComboBox.Location = New System.Drawing.Point(98, 8)
        Me.OcrMainComboBox.Margin = New System.Windows.Forms.Padding(2)
        Me.OcrMainComboBox.Name = "cboOCRMain"
        Me.OcrMainComboBox.Size = New System.Drawing.Size(148, 28)
        Me.OcrMainComboBox.TabIndex = 2
        Me.OcrMainComboBox.UseSelectable = True
        '
        'OcrMainLabel
        '
        Me.OcrMainLabel.AutoSize = True
        Me.OcrMainLabel.Location = New System.Drawing.Point(3, 12)
        Me.OcrMainLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.OcrMainLabel.Name = "lbOCRMain"
        Me.OcrMainLabel.Size = New System.Drawing.Size(93, 20)
        Me.OcrMainLabel.TabIndex = 1
        Me.OcrMainLabel.Text = "可填充数据表"
        '
        'OcrMainGrid
        '
        Me.OcrMainGrid.AllowUserToAddRows = False
        Me.OcrMainGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle106.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.OcrMainGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle106
        Me.OcrMainGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OcrMainGrid.AutoSort = True
        Me.OcrMainGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.OcrMainGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OcrMainGrid.CanPaste2Popup = False
        Me.OcrMainGrid.ChkMultiSelect = False
        Me.OcrMainGrid.ClickCellToChecked = True
        Me.OcrMainGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.OcrMainGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.OcrMainGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OcrMainGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle107.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle107.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle107.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle107.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle107.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle107.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OcrMainGrid.DefaultCellStyle = DataGridViewCellStyle107
        Me.OcrMainGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.OcrMainGrid.GridColor = System.Drawing.SystemColors.Control
        Me.OcrMainGrid.ImageValue = Nothing
        Me.OcrMainGrid.Location = New System.Drawing.Point(3, 38)
        Me.OcrMainGrid.MultiSelectChecked = False
        Me.OcrMainGrid.Name = "grdOCRMain"
        DataGridViewCellStyle108.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle108.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle108.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle108.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle108.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.OcrMainGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle108
        Me.OcrMainGrid.RowHeadersWidth = 30
        Me.OcrMainGrid.RowTemplate.Height = 23
        Me.OcrMainGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OcrMainGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.OcrMainGrid.Size = New System.Drawing.Size(684, 442)
        Me.OcrMainGrid.TabIndex = 0
        Me.OcrMainGrid.Value = Nothing
        Me.OcrMainGrid.ValueIsIcon = False
        '
        'OcrDetailTabPage
        '
        Me.OcrDetailTabPage.Controls.Add(Me.MatchOcrDetailButton)
        Me.OcrDetailTabPage.Controls.Add(Me.OcrDetailComboBox)
        Me.OcrDetailTabPage.Controls.Add(Me.MetroLabel2)
        Me.OcrDetailTabPage.Controls.Add(Me.OcrDetailGrid)
        Me.OcrDetailTabPage.Location = New System.Drawing.Point(4, 26)
        Me.OcrDetailTabPage.Margin = New System.Windows.Forms.Padding(2)
        Me.OcrDetailTabPage.Name = "tabOCRDetail"
        Me.OcrDetailTabPage.Padding = New System.Windows.Forms.Padding(2)
        Me.OcrDetailTabPage.Size = New System.Drawing.Size(686, 483)
        Me.OcrDetailTabPage.TabIndex = 1
        Me.OcrDetailTabPage.Text = "明细返回内容"
        Me.OcrDetailTabPage.UseVisualStyleBackColor = True
        '
        'MatchOcrDetailButton
        '
        Me.MatchOcrDetailButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MatchOcrDetailButton.Location = New System.Drawing.Point(588, 8)
        Me.MatchOcrDetailButton.Name = "btnMatchOCRDetail"
        Me.MatchOcrDetailButton.Size = New System.Drawing.Size(98, 23)
        Me.MatchOcrDetailButton.TabIndex = 26
        Me.MatchOcrDetailButton.Tag = "R36156"
        Me.MatchOcrDetailButton.Text = "Fast matching"
        Me.MatchOcrDetailButton.UseSelectable = True
        '
        'OcrDetailComboBox
        '
        Me.OcrDetailComboBox.FormattingEnabled = True
        Me.OcrDetailComboBox.ItemHeight = 22
        Me.OcrDetailComboBox.Location = New System.Drawing.Point(98, 8)
        Me.OcrDetailComboBox.Margin = New System.Windows.Forms.Padding(2)
        Me.OcrDetailComboBox.Name = "cboOCRDetail"
        Me.OcrDetailComboBox.Size = New System.Drawing.Size(148, 28)
        Me.OcrDetailComboBox.TabIndex = 4
        Me.OcrDetailComboBox.UseSelectable = True
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Location = New System.Drawing.Point(3, 12)
        Me.MetroLabel2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(93, 20)
        Me.MetroLabel2.TabIndex = 3
        Me.MetroLabel2.Text = "可填充数据表"
        '
        'OcrDetailGrid
        '
        Me.OcrDetailGrid.AllowUserToAddRows = False
        Me.OcrDetailGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle109.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.OcrDetailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle109
        Me.OcrDetailGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OcrDetailGrid.AutoSort = True
        Me.OcrDetailGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.OcrDetailGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OcrDetailGrid.CanPaste2Popup = False
        Me.OcrDetailGrid.ChkMultiSelect = False
        Me.OcrDetailGrid.ClickCellToChecked = True
        Me.OcrDetailGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle110.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle110.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle110.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle110.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle110.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.OcrDetailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle110
        Me.OcrDetailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OcrDetailGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle111.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle111.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle111.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle111.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle111.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle111.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OcrDetailGrid.DefaultCellStyle = DataGridViewCellStyle111
        Me.OcrDetailGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.OcrDetailGrid.GridColor = System.Drawing.SystemColors.Control
        Me.OcrDetailGrid.ImageValue = Nothing
        Me.OcrDetailGrid.Location = New System.Drawing.Point(3, 38)
        Me.OcrDetailGrid.MultiSelectChecked = False
        Me.OcrDetailGrid.Name = "grdOCRDetail"
        DataGridViewCellStyle112.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle112.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle112.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle112.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle112.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.OcrDetailGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle112
        Me.OcrDetailGrid.RowHeadersWidth = 30
        Me.OcrDetailGrid.RowTemplate.Height = 23
        Me.OcrDetailGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OcrDetailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.OcrDetailGrid.Size = New System.Drawing.Size(684, 442)
        Me.OcrDetailGrid.TabIndex = 0
        Me.OcrDetailGrid.Value = Nothing
        Me.OcrDetailGrid.ValueIsIcon = False
        '
        'ScanFillTabPage
        '
        Me.ScanFillTabPage.Controls.Add(Me.DeleteButton)
        Me.ScanFillTabPage.Controls.Add(Me.AddButton)
        Me.ScanFillTabPage.Controls.Add(Me.LinkTmpButton)
        Me.ScanFillTabPage.Controls.Add(Me.MetroLabel5)
        Me.ScanFillTabPage.Controls.Add(Me.OuterLinkCheckBox)
        Me.ScanFillTabPage.Controls.Add(Me.LinkTmpTextBox)
        Me.ScanFillTabPage.Controls.Add(Me.MetroLabel4)
        Me.ScanFillTabPage.Controls.Add(Me.ScanFillGrid)
        Me.ScanFillTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ScanFillTabPage.Name = "ScanFill"
        Me.ScanFillTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ScanFillTabPage.Size = New System.Drawing.Size(718, 541)
        Me.ScanFillTabPage.TabIndex = 7
        Me.ScanFillTabPage.Text = "二维码填报属性"
        Me.ScanFillTabPage.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteButton.Location = New System.Drawing.Point(612, 121)
        Me.DeleteButton.Name = "btnDel"
        Me.DeleteButton.Size = New System.Drawing.Size(98, 23)
        Me.DeleteButton.TabIndex = 41
        Me.DeleteButton.Tag = "24019"
        Me.DeleteButton.Text = "删除"
        Me.DeleteButton.UseSelectable = True
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddButton.Location = New System.Drawing.Point(612, 88)
        Me.AddButton.Name = "btnAdd"
        Me.AddButton.Size = New System.Drawing.Size(98, 23)
        Me.AddButton.TabIndex = 40
        Me.AddButton.Tag = "24018"
        Me.AddButton.Text = "添加"
        Me.AddButton.UseSelectable = True
        '
        'LinkTmpButton
        '
        Me.LinkTmpButton.Location = New System.Drawing.Point(524, 14)
        Me.LinkTmpButton.Name = "btnLinkTmp"
        Me.LinkTmpButton.Size = New System.Drawing.Size(37, 23)
        Me.LinkTmpButton.TabIndex = 40
        Me.LinkTmpButton.Tag = "R0"
        Me.LinkTmpButton.Text = "..."
        Me.LinkTmpButton.UseSelectable = True
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel5.Location = New System.Drawing.Point(16, 68)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(378, 17)
        Me.MetroLabel5.TabIndex = 39
        Me.MetroLabel5.Tag = "58830"
        Me.MetroLabel5.Text = "将以下本模板的数据包含在二维码中, 作为传递到被填报模板的输入项:"
        '
        'OuterLinkCheckBox
        '
        Me.OuterLinkCheckBox.AutoSize = True
        Me.OuterLinkCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.OuterLinkCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.OuterLinkCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OuterLinkCheckBox.Location = New System.Drawing.Point(20, 42)
        Me.OuterLinkCheckBox.Name = "chkOuterLink"
        Me.OuterLinkCheckBox.Size = New System.Drawing.Size(72, 17)
        Me.OuterLinkCheckBox.TabIndex = 38
        Me.OuterLinkCheckBox.Tag = "58827"
        Me.OuterLinkCheckBox.Text = "匿名填报"
        Me.OuterLinkCheckBox.UseSelectable = True
        '
        'LinkTmpTextBox
        '
        '
        '
        '
        Me.LinkTmpTextBox.CustomButton.Image = Nothing
        Me.LinkTmpTextBox.CustomButton.Location = New System.Drawing.Point(337, 1)
        Me.LinkTmpTextBox.CustomButton.Name = ""
        Me.LinkTmpTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.LinkTmpTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.LinkTmpTextBox.CustomButton.TabIndex = 1
        Me.LinkTmpTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.LinkTmpTextBox.CustomButton.UseSelectable = True
        Me.LinkTmpTextBox.CustomButton.Visible = False
        Me.LinkTmpTextBox.Lines = New String(-1) {}
        Me.LinkTmpTextBox.Location = New System.Drawing.Point(157, 13)
        Me.LinkTmpTextBox.MaxLength = 32767
        Me.LinkTmpTextBox.Name = "txtLinkTmp"
        Me.LinkTmpTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LinkTmpTextBox.ReadOnly = True
        Me.LinkTmpTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.LinkTmpTextBox.SelectedText = ""
        Me.LinkTmpTextBox.SelectionLength = 0
        Me.LinkTmpTextBox.SelectionStart = 0
        Me.LinkTmpTextBox.ShortcutsEnabled = True
        Me.LinkTmpTextBox.Size = New System.Drawing.Size(361, 25)
        Me.LinkTmpTextBox.TabIndex = 37
        Me.LinkTmpTextBox.UseSelectable = True
        Me.LinkTmpTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.LinkTmpTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.LinkTmpTextBox.WordWrap = True
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel4.Location = New System.Drawing.Point(16, 16)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(128, 17)
        Me.MetroLabel4.TabIndex = 36
        Me.MetroLabel4.Tag = "58829"
        Me.MetroLabel4.Text = "指定扫码后填报的模板"
        '
        'ScanFillGrid
        '
        Me.ScanFillGrid.AllowUserToAddRows = False
        Me.ScanFillGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle113.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ScanFillGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle113
        Me.ScanFillGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScanFillGrid.AutoSort = True
        Me.ScanFillGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ScanFillGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ScanFillGrid.CanPaste2Popup = False
        Me.ScanFillGrid.ChkMultiSelect = False
        Me.ScanFillGrid.ClickCellToChecked = True
        Me.ScanFillGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle114.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle114.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle114.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle114.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle114.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle114.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.ScanFillGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle114
        Me.ScanFillGrid.ColumnHeadersHeight = 30
        Me.ScanFillGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ScanFillGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle115.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle115.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle115.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle115.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle115.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle115.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle115.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ScanFillGrid.DefaultCellStyle = DataGridViewCellStyle115
        Me.ScanFillGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.ScanFillGrid.GridColor = System.Drawing.SystemColors.Control
        Me.ScanFillGrid.ImageValue = Nothing
        Me.ScanFillGrid.Location = New System.Drawing.Point(16, 88)
        Me.ScanFillGrid.MultiSelectChecked = False
        Me.ScanFillGrid.Name = "grdScanFill"
        DataGridViewCellStyle116.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle116.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle116.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle116.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle116.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.ScanFillGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle116
        Me.ScanFillGrid.RowHeadersWidth = 30
        DataGridViewCellStyle117.BackColor = System.Drawing.SystemColors.Window
        Me.ScanFillGrid.RowsDefaultCellStyle = DataGridViewCellStyle117
        Me.ScanFillGrid.RowTemplate.Height = 23
        Me.ScanFillGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ScanFillGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ScanFillGrid.Size = New System.Drawing.Size(590, 413)
        Me.ScanFillGrid.TabIndex = 17
        Me.ScanFillGrid.Value = Nothing
        Me.ScanFillGrid.ValueIsIcon = False
        '
        'SelectStdButton
        '
        Me.SelectStdButton.BackColor = System.Drawing.Color.Transparent
        Me.SelectStdButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectStdButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectStdButton.Location = New System.Drawing.Point(575, 72)
        Me.SelectStdButton.Name = "cmdSelStd"
        Me.SelectStdButton.Size = New System.Drawing.Size(23, 25)
        Me.SelectStdButton.TabIndex = 5
        Me.SelectStdButton.Tag = "25623"
        Me.SelectStdButton.Text = "... 25623"
        Me.SelectStdButton.UseSelectable = True
        '
        'ClearStdButton
        '
        Me.ClearStdButton.BackColor = System.Drawing.Color.Transparent
        Me.ClearStdButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClearStdButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ClearStdButton.Location = New System.Drawing.Point(601, 72)
        Me.ClearStdButton.Name = "cmdClearStd"
        Me.ClearStdButton.Size = New System.Drawing.Size(23, 25)
        Me.ClearStdButton.TabIndex = 4
        Me.ClearStdButton.Tag = "25624"
        Me.ClearStdButton.Text = "X 25624"
        Me.ClearStdButton.UseSelectable = True
        Me.ClearStdButton.Visible = False
        '
        'StdNameTextBox
        '
        '
        '
        '
        Me.StdNameTextBox.CustomButton.Image = Nothing
        Me.StdNameTextBox.CustomButton.Location = New System.Drawing.Point(445, 1)
        Me.StdNameTextBox.CustomButton.Name = ""
        Me.StdNameTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.StdNameTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.StdNameTextBox.CustomButton.TabIndex = 1
        Me.StdNameTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.StdNameTextBox.CustomButton.UseSelectable = True
        Me.StdNameTextBox.CustomButton.Visible = False
        Me.StdNameTextBox.Lines = New String(-1) {}
        Me.StdNameTextBox.Location = New System.Drawing.Point(103, 72)
        Me.StdNameTextBox.MaxLength = 32767
        Me.StdNameTextBox.Name = "txtStdName"
        Me.StdNameTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.StdNameTextBox.ReadOnly = True
        Me.StdNameTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.StdNameTextBox.SelectedText = ""
        Me.StdNameTextBox.SelectionLength = 0
        Me.StdNameTextBox.SelectionStart = 0
        Me.StdNameTextBox.ShortcutsEnabled = True
        Me.StdNameTextBox.Size = New System.Drawing.Size(469, 25)
        Me.StdNameTextBox.TabIndex = 3
        Me.StdNameTextBox.UseSelectable = True
        Me.StdNameTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.StdNameTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.StdNameTextBox.WordWrap = True
        '
        'FieldTextBox
        '
        '
        '
        '
        Me.FieldTextBox.CustomButton.Image = Nothing
        Me.FieldTextBox.CustomButton.Location = New System.Drawing.Point(445, 1)
        Me.FieldTextBox.CustomButton.Name = ""
        Me.FieldTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.FieldTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FieldTextBox.CustomButton.TabIndex = 1
        Me.FieldTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FieldTextBox.CustomButton.UseSelectable = True
        Me.FieldTextBox.CustomButton.Visible = False
        Me.FieldTextBox.Lines = New String(-1) {}
        Me.FieldTextBox.Location = New System.Drawing.Point(103, 41)
        Me.FieldTextBox.MaxLength = 32767
        Me.FieldTextBox.Name = "txtFld"
        Me.FieldTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FieldTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FieldTextBox.SelectedText = ""
        Me.FieldTextBox.SelectionLength = 0
        Me.FieldTextBox.SelectionStart = 0
        Me.FieldTextBox.ShortcutsEnabled = True
        Me.FieldTextBox.Size = New System.Drawing.Size(469, 25)
        Me.FieldTextBox.TabIndex = 2
        Me.FieldTextBox.UseSelectable = True
        Me.FieldTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FieldTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FieldTextBox.WordWrap = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(7, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "R25609"
        Me.Label1.Text = "字段名："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(7, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "R25621"
        Me.Label2.Text = "数据规范："
        '
        'ComboGridDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(745, 751)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DropDownMiaCheckBox)
        Me.Controls.Add(Me.RefreshCheckBox)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.SelectStdButton)
        Me.Controls.Add(Me.ClearStdButton)
        Me.Controls.Add(Me.StdNameTextBox)
        Me.Controls.Add(Me.FieldTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 40)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_FldStds"
        Me.Padding = New System.Windows.Forms.Padding(80, 120, 80, 80)
        Me.Tag = "25676"
        Me.Text = "字段数据规范设置"
        Me.MainTabControl.ResumeLayout(False)
        Me.BasicTabPage.ResumeLayout(False)
        Me.AutoIdPanel.ResumeLayout(False)
        Me.AutoIdGroupBox.ResumeLayout(False)
        Me.AutoIdGenPanel.ResumeLayout(False)
        Me.AutoIdFieldGroupBox.ResumeLayout(False)
        CType(Me.AutoIdGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FieldTabPage.ResumeLayout(False)
        Me.DynamicPanel.ResumeLayout(False)
        Me.DynamicSplitContainer.Panel1.ResumeLayout(False)
        Me.DynamicSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.DynamicSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DynamicSplitContainer.ResumeLayout(False)
        CType(Me.DynamicGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ListGroupBox.ResumeLayout(False)
        Me.ListGroupBox.PerformLayout()
        CType(Me.ListGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TreeGroupBox.ResumeLayout(False)
        Me.TreeGroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ReturnGroupBox.ResumeLayout(False)
        Me.ReturnGroupBox.PerformLayout()
        Me.BarcodeTabPage.ResumeLayout(False)
        Me.BarcodeGroupBox.ResumeLayout(False)
        CType(Me.BarcodeBindGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UseTypeGroupBox.ResumeLayout(False)
        Me.UseTypeGroupBox.PerformLayout()
        Me.AdvancedTabPage.ResumeLayout(False)
        Me.AdvancedTabPage.PerformLayout()
        Me.PageInfoCollection.ResumeLayout(False)
        CType(Me.InfoCollectionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageSignature.ResumeLayout(False)
        Me.PageSignature.PerformLayout()
        Me.PageOcr.ResumeLayout(False)
        Me.OcrTabControl.ResumeLayout(False)
        Me.OcrMainTabPage.ResumeLayout(False)
        Me.OcrMainTabPage.PerformLayout()
        CType(Me.OcrMainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OcrDetailTabPage.ResumeLayout(False)
        Me.OcrDetailTabPage.PerformLayout()
        CType(Me.OcrDetailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ScanFillTabPage.ResumeLayout(False)
        Me.ScanFillTabPage.PerformLayout()
        CType(Me.ScanFillGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
