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
        Me.SecondCheckBox = New MetroFramework.Controls.MetroCheckBox()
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
        Me.FirstTabPage = New System.Windows.Forms.TabPage()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer()
        Me.DataGrid = New ControlLibrary.MyGrid()
        Me.ThirdGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.FillDirectRightCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.SecondTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.ListDropdownCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.FourteenthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SixthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SeventhCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.NoEditComboBox = New ControlLibrary.MyNoEditCbo()
        Me.FourteenthLabel = New MetroFramework.Controls.MetroLabel()
        Me.TenthLabel = New MetroFramework.Controls.MetroLabel()
        Me.FifthButton = New MetroFramework.Controls.MetroButton()
        Me.EighthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SixteenthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.NinthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.KeyedPopupGrid = New ControlLibrary.MyGrid()
        Me.FourthGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.SeventeenthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SecondNoEditComboBox = New ControlLibrary.MyNoEditCbo()
        Me.EleventhLabel = New MetroFramework.Controls.MetroLabel()
        Me.TenthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.EleventhCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.TwelfthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FifthGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.ThirdRadioButton = New MetroFramework.Controls.MetroRadioButton()
        Me.FourthRadioButton = New MetroFramework.Controls.MetroRadioButton()
        Me.SixthGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.FifthRadioButton = New MetroFramework.Controls.MetroRadioButton()
        Me.SixthRadioButton = New MetroFramework.Controls.MetroRadioButton()
        Me.ThirteenthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SecondTabPage = New System.Windows.Forms.TabPage()
        Me.FirstGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.SecondButton = New MetroFramework.Controls.MetroButton()
        Me.PopupGrid = New ControlLibrary.MyGrid()
        Me.SecondGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.FifthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FirstCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FirstLabel = New MetroFramework.Controls.MetroLabel()
        Me.SecondLabel = New MetroFramework.Controls.MetroLabel()
        Me.FirstRadioButton = New MetroFramework.Controls.MetroRadioButton()
        Me.SecondRadioButton = New MetroFramework.Controls.MetroRadioButton()
        Me.ThirdTabPage = New System.Windows.Forms.TabPage()
        Me.ThirdLabel = New MetroFramework.Controls.MetroLabel()
        Me.FirstButton = New MetroFramework.Controls.MetroButton()
        Me.FourthTabPage = New System.Windows.Forms.TabPage()
        Me.FifthLabel = New MetroFramework.Controls.MetroLabel()
        Me.SelectionGrid = New ControlLibrary.MyGrid()
        Me.FifthTabPage = New System.Windows.Forms.TabPage()
        Me.FourthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ThirdCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FourthLabel = New MetroFramework.Controls.MetroLabel()
        Me.CheckTree = New ControlLibrary.MyTree()
        Me.SixthTabPage = New System.Windows.Forms.TabPage()
        Me.MainTabControl2 = New System.Windows.Forms.TabControl()
        Me.SeventhTabPage = New System.Windows.Forms.TabPage()
        Me.ThirdButton = New MetroFramework.Controls.MetroButton()
        Me.FirstComboBox = New MetroFramework.Controls.MetroComboBox()
        Me.EighthLabel = New MetroFramework.Controls.MetroLabel()
        Me.SecondGrid = New ControlLibrary.MyGrid()
        Me.EighthTabPage = New System.Windows.Forms.TabPage()
        Me.FourthButton = New MetroFramework.Controls.MetroButton()
        Me.SecondComboBox = New MetroFramework.Controls.MetroComboBox()
        Me.NinthLabel = New MetroFramework.Controls.MetroLabel()
        Me.ThirdGrid = New ControlLibrary.MyGrid()
        Me.NinthTabPage = New System.Windows.Forms.TabPage()
        Me.SixthButton = New MetroFramework.Controls.MetroButton()
        Me.SeventhButton = New MetroFramework.Controls.MetroButton()
        Me.EighthButton = New MetroFramework.Controls.MetroButton()
        Me.TwelfthLabel = New MetroFramework.Controls.MetroLabel()
        Me.FifteenthCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FirstTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.ThirteenthLabel = New MetroFramework.Controls.MetroLabel()
        Me.FilterPopupGrid = New ControlLibrary.MyGrid()
        Me.SelectStdButton = New MetroFramework.Controls.MetroButton()
        Me.ClearStdButton = New MetroFramework.Controls.MetroButton()
        Me.StdNameTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.FieldTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SixthLabel = New MetroFramework.Controls.MetroLabel()
        Me.SeventhLabel = New MetroFramework.Controls.MetroLabel()
        Me.MainTabControl.SuspendLayout()
        Me.BasicTabPage.SuspendLayout()
        Me.AutoIdPanel.SuspendLayout()
        Me.AutoIdGroupBox.SuspendLayout()
        Me.AutoIdGenPanel.SuspendLayout()
        Me.AutoIdFieldGroupBox.SuspendLayout()
        CType(Me.AutoIdGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FirstTabPage.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ThirdGroupBox.SuspendLayout()
        CType(Me.KeyedPopupGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FourthGroupBox.SuspendLayout()
        Me.FifthGroupBox.SuspendLayout()
        Me.SixthGroupBox.SuspendLayout()
        Me.SecondTabPage.SuspendLayout()
        Me.FirstGroupBox.SuspendLayout()
        CType(Me.PopupGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SecondGroupBox.SuspendLayout()
        Me.ThirdTabPage.SuspendLayout()
        Me.FourthTabPage.SuspendLayout()
        CType(Me.SelectionGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FifthTabPage.SuspendLayout()
        Me.SixthTabPage.SuspendLayout()
        Me.MainTabControl2.SuspendLayout()
        Me.SeventhTabPage.SuspendLayout()
        CType(Me.SecondGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EighthTabPage.SuspendLayout()
        CType(Me.ThirdGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NinthTabPage.SuspendLayout()
        CType(Me.FilterPopupGrid, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'SecondCheckBox
        '
        Me.SecondCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.SecondCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondCheckBox.Location = New System.Drawing.Point(103, 103)
        Me.SecondCheckBox.Name = "chkDropDownMia"
        Me.SecondCheckBox.Size = New System.Drawing.Size(289, 21)
        Me.SecondCheckBox.TabIndex = 28
        Me.SecondCheckBox.Tag = "R36132"
        Me.SecondCheckBox.Text = "填报时允许手工输入 36132"
        Me.SecondCheckBox.UseSelectable = True
        Me.SecondCheckBox.Visible = False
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
        Me.MainTabControl.Controls.Add(Me.FirstTabPage)
        Me.MainTabControl.Controls.Add(Me.SecondTabPage)
        Me.MainTabControl.Controls.Add(Me.ThirdTabPage)
        Me.MainTabControl.Controls.Add(Me.FourthTabPage)
        Me.MainTabControl.Controls.Add(Me.FifthTabPage)
        Me.MainTabControl.Controls.Add(Me.SixthTabPage)
        Me.MainTabControl.Controls.Add(Me.NinthTabPage)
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
        'FirstTabPage
        '
        Me.FirstTabPage.Controls.Add(Me.ContentPanel)
        Me.FirstTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FirstTabPage.Name = "P1"
        Me.FirstTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.FirstTabPage.Size = New System.Drawing.Size(718, 541)
        Me.FirstTabPage.TabIndex = 1
        Me.FirstTabPage.Text = "树形规范"
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.SystemColors.Window
        Me.ContentPanel.Controls.Add(Me.MainSplitContainer)
        Me.ContentPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ContentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContentPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ContentPanel.Location = New System.Drawing.Point(3, 3)
        Me.ContentPanel.Name = "picDynamic"
        Me.ContentPanel.Size = New System.Drawing.Size(712, 535)
        Me.ContentPanel.TabIndex = 17
        Me.ContentPanel.TabStop = True
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainSplitContainer.Location = New System.Drawing.Point(6, 6)
        Me.MainSplitContainer.Name = "SplitContainer1"
        Me.MainSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.DataGrid)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.ThirdGroupBox)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.FourthGroupBox)
        Me.MainSplitContainer.Size = New System.Drawing.Size(699, 526)
        Me.MainSplitContainer.SplitterDistance = 167
        Me.MainSplitContainer.TabIndex = 29
        '
        'DataGrid
        '
        Me.DataGrid.AllowUserToAddRows = False
        Me.DataGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle87.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle87
        Me.DataGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGrid.AutoSort = True
        Me.DataGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGrid.CanPaste2Popup = False
        Me.DataGrid.ChkMultiSelect = False
        Me.DataGrid.ClickCellToChecked = True
        Me.DataGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle88.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle88.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle88.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle88.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle88.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle88
        Me.DataGrid.ColumnHeadersHeight = 30
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle89.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle89.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle89.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle89.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle89.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle89.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGrid.DefaultCellStyle = DataGridViewCellStyle89
        Me.DataGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGrid.GridColor = System.Drawing.SystemColors.Control
        Me.DataGrid.ImageValue = Nothing
        Me.DataGrid.Location = New System.Drawing.Point(3, 3)
        Me.DataGrid.MultiSelectChecked = False
        Me.DataGrid.Name = "grdDynamic"
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.DataGrid.RowHeadersWidth = 30
        DataGridViewCellStyle90.BackColor = System.Drawing.SystemColors.Window
        Me.DataGrid.RowsDefaultCellStyle = DataGridViewCellStyle90
        Me.DataGrid.RowTemplate.Height = 23
        Me.DataGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid.Size = New System.Drawing.Size(693, 161)
        Me.DataGrid.TabIndex = 23
        Me.DataGrid.Value = Nothing
        Me.DataGrid.ValueIsIcon = False
        '
        'ThirdGroupBox
        '
        Me.ThirdGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.ThirdGroupBox.Controls.Add(Me.FillDirectRightCheck)
        Me.ThirdGroupBox.Controls.Add(Me.SecondTextBox)
        Me.ThirdGroupBox.Controls.Add(Me.ListDropdownCheck)
        Me.ThirdGroupBox.Controls.Add(Me.FourteenthCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.SixthCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.SeventhCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.NoEditComboBox)
        Me.ThirdGroupBox.Controls.Add(Me.FourteenthLabel)
        Me.ThirdGroupBox.Controls.Add(Me.TenthLabel)
        Me.ThirdGroupBox.Controls.Add(Me.FifthButton)
        Me.ThirdGroupBox.Controls.Add(Me.EighthCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.SixteenthCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.NinthCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.KeyedPopupGrid)
        Me.ThirdGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ThirdGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.ThirdGroupBox.Name = "frmList"
        Me.ThirdGroupBox.Size = New System.Drawing.Size(699, 355)
        Me.ThirdGroupBox.TabIndex = 18
        Me.ThirdGroupBox.TabStop = False
        Me.ThirdGroupBox.Tag = "25626"
        Me.ThirdGroupBox.Text = "填充方式----列表 25626"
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
        'SecondTextBox
        '
        Me.SecondTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.SecondTextBox.CustomButton.Image = Nothing
        Me.SecondTextBox.CustomButton.Location = New System.Drawing.Point(29, 1)
        Me.SecondTextBox.CustomButton.Name = ""
        Me.SecondTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.SecondTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SecondTextBox.CustomButton.TabIndex = 1
        Me.SecondTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SecondTextBox.CustomButton.UseSelectable = True
        Me.SecondTextBox.CustomButton.Visible = False
        Me.SecondTextBox.Enabled = False
        Me.SecondTextBox.Lines = New String() {","}
        Me.SecondTextBox.Location = New System.Drawing.Point(612, 110)
        Me.SecondTextBox.MaxLength = 50
        Me.SecondTextBox.Name = "txtSeparator"
        Me.SecondTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SecondTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SecondTextBox.SelectedText = ""
        Me.SecondTextBox.SelectionLength = 0
        Me.SecondTextBox.SelectionStart = 0
        Me.SecondTextBox.ShortcutsEnabled = True
        Me.SecondTextBox.Size = New System.Drawing.Size(53, 25)
        Me.SecondTextBox.TabIndex = 44
        Me.SecondTextBox.Text = ","
        Me.SecondTextBox.UseSelectable = True
        Me.SecondTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SecondTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.SecondTextBox.WordWrap = True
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
        'FourteenthCheckBox
        '
        Me.FourteenthCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourteenthCheckBox.Location = New System.Drawing.Point(501, 251)
        Me.FourteenthCheckBox.Name = "chkLimitExpand"
        Me.FourteenthCheckBox.Size = New System.Drawing.Size(196, 37)
        Me.FourteenthCheckBox.TabIndex = 23
        Me.FourteenthCheckBox.Tag = "29472"
        Me.FourteenthCheckBox.Text = "选择条数不能超出明细表范围"
        Me.FourteenthCheckBox.UseSelectable = True
        '
        'SixthCheckBox
        '
        Me.SixthCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SixthCheckBox.Location = New System.Drawing.Point(501, 208)
        Me.SixthCheckBox.Name = "chkDistinctFromSelf"
        Me.SixthCheckBox.Size = New System.Drawing.Size(196, 37)
        Me.SixthCheckBox.TabIndex = 22
        Me.SixthCheckBox.Tag = "39992"
        Me.SixthCheckBox.Text = "本报表明细表提数时过滤重复项39992"
        Me.SixthCheckBox.UseSelectable = True
        '
        'SeventhCheckBox
        '
        Me.SeventhCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeventhCheckBox.Location = New System.Drawing.Point(501, 165)
        Me.SeventhCheckBox.Name = "chkNoMatchList"
        Me.SeventhCheckBox.Size = New System.Drawing.Size(196, 37)
        Me.SeventhCheckBox.TabIndex = 21
        Me.SeventhCheckBox.Tag = "R25691"
        Me.SeventhCheckBox.Text = "动态筛选条件不做同行匹配R25691"
        Me.SeventhCheckBox.UseSelectable = True
        '
        'NoEditComboBox
        '
        Me.NoEditComboBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NoEditComboBox.DisplayMember = "text"
        Me.NoEditComboBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.NoEditComboBox.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.NoEditComboBox.ItemData = Nothing
        Me.NoEditComboBox.ItemHeight = 19
        Me.NoEditComboBox.Location = New System.Drawing.Point(593, 292)
        Me.NoEditComboBox.Name = "cboAutoPopup_List"
        Me.NoEditComboBox.Size = New System.Drawing.Size(72, 25)
        Me.NoEditComboBox.TabIndex = 43
        Me.NoEditComboBox.UseSelectable = True
        Me.NoEditComboBox.ValueMember = "item"
        '
        'FourteenthLabel
        '
        Me.FourteenthLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourteenthLabel.BackColor = System.Drawing.Color.Transparent
        Me.FourteenthLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.FourteenthLabel.Location = New System.Drawing.Point(545, 114)
        Me.FourteenthLabel.Name = "MetroLabel6"
        Me.FourteenthLabel.Size = New System.Drawing.Size(56, 17)
        Me.FourteenthLabel.TabIndex = 26
        Me.FourteenthLabel.Tag = "29477"
        Me.FourteenthLabel.Text = "分隔符："
        Me.FourteenthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TenthLabel
        '
        Me.TenthLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TenthLabel.AutoSize = True
        Me.TenthLabel.BackColor = System.Drawing.Color.Transparent
        Me.TenthLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.TenthLabel.Location = New System.Drawing.Point(501, 295)
        Me.TenthLabel.Name = "MetroLabel1"
        Me.TenthLabel.Size = New System.Drawing.Size(68, 17)
        Me.TenthLabel.TabIndex = 26
        Me.TenthLabel.Tag = "58819"
        Me.TenthLabel.Text = "自动弹出："
        Me.TenthLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FifthButton
        '
        Me.FifthButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FifthButton.Location = New System.Drawing.Point(501, 323)
        Me.FifthButton.Name = "btnMatch"
        Me.FifthButton.Size = New System.Drawing.Size(107, 23)
        Me.FifthButton.TabIndex = 24
        Me.FifthButton.Tag = "R36156"
        Me.FifthButton.Text = "快速匹配"
        Me.FifthButton.UseSelectable = True
        '
        'EighthCheckBox
        '
        Me.EighthCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EighthCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.EighthCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.EighthCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EighthCheckBox.Location = New System.Drawing.Point(501, 24)
        Me.EighthCheckBox.Name = "chkListMia"
        Me.EighthCheckBox.Size = New System.Drawing.Size(196, 17)
        Me.EighthCheckBox.TabIndex = 23
        Me.EighthCheckBox.Tag = "R36132"
        Me.EighthCheckBox.Text = "填报时允许手工输入 36132"
        Me.EighthCheckBox.UseSelectable = True
        '
        'SixteenthCheckBox
        '
        Me.SixteenthCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SixteenthCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.SixteenthCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SixteenthCheckBox.Enabled = False
        Me.SixteenthCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SixteenthCheckBox.Location = New System.Drawing.Point(522, 90)
        Me.SixteenthCheckBox.Name = "chkMergeFill"
        Me.SixteenthCheckBox.Size = New System.Drawing.Size(175, 17)
        Me.SixteenthCheckBox.TabIndex = 19
        Me.SixteenthCheckBox.Tag = "29476"
        Me.SixteenthCheckBox.Text = "合并内容返回值到一行"
        Me.SixteenthCheckBox.UseSelectable = True
        '
        'NinthCheckBox
        '
        Me.NinthCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NinthCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.NinthCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.NinthCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NinthCheckBox.Location = New System.Drawing.Point(501, 69)
        Me.NinthCheckBox.Name = "chkListMulti"
        Me.NinthCheckBox.Size = New System.Drawing.Size(196, 17)
        Me.NinthCheckBox.TabIndex = 19
        Me.NinthCheckBox.Tag = "25627"
        Me.NinthCheckBox.Text = "可多选 25627"
        Me.NinthCheckBox.UseSelectable = True
        '
        'KeyedPopupGrid
        '
        Me.KeyedPopupGrid.AllowUserToAddRows = False
        Me.KeyedPopupGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.KeyedPopupGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.KeyedPopupGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KeyedPopupGrid.AutoSort = True
        Me.KeyedPopupGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.KeyedPopupGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.KeyedPopupGrid.CanPaste2Popup = False
        Me.KeyedPopupGrid.ChkMultiSelect = False
        Me.KeyedPopupGrid.ClickCellToChecked = True
        Me.KeyedPopupGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle92.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle92.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle92.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle92.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.KeyedPopupGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle92
        Me.KeyedPopupGrid.ColumnHeadersHeight = 30
        Me.KeyedPopupGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.KeyedPopupGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle93.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle93.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle93.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle93.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KeyedPopupGrid.DefaultCellStyle = DataGridViewCellStyle93
        Me.KeyedPopupGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.KeyedPopupGrid.GridColor = System.Drawing.SystemColors.Control
        Me.KeyedPopupGrid.ImageValue = Nothing
        Me.KeyedPopupGrid.Location = New System.Drawing.Point(8, 25)
        Me.KeyedPopupGrid.MultiSelectChecked = False
        Me.KeyedPopupGrid.Name = "grdList"
        DataGridViewCellStyle94.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle94.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle94.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.KeyedPopupGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle94
        Me.KeyedPopupGrid.RowHeadersWidth = 30
        DataGridViewCellStyle95.BackColor = System.Drawing.SystemColors.Window
        Me.KeyedPopupGrid.RowsDefaultCellStyle = DataGridViewCellStyle95
        Me.KeyedPopupGrid.RowTemplate.Height = 23
        Me.KeyedPopupGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.KeyedPopupGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.KeyedPopupGrid.Size = New System.Drawing.Size(487, 321)
        Me.KeyedPopupGrid.TabIndex = 20
        Me.KeyedPopupGrid.Value = Nothing
        Me.KeyedPopupGrid.ValueIsIcon = False
        '
        'FourthGroupBox
        '
        Me.FourthGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.FourthGroupBox.Controls.Add(Me.SeventeenthCheckBox)
        Me.FourthGroupBox.Controls.Add(Me.SecondNoEditComboBox)
        Me.FourthGroupBox.Controls.Add(Me.EleventhLabel)
        Me.FourthGroupBox.Controls.Add(Me.TenthCheckBox)
        Me.FourthGroupBox.Controls.Add(Me.EleventhCheckBox)
        Me.FourthGroupBox.Controls.Add(Me.TwelfthCheckBox)
        Me.FourthGroupBox.Controls.Add(Me.FifthGroupBox)
        Me.FourthGroupBox.Controls.Add(Me.SixthGroupBox)
        Me.FourthGroupBox.Controls.Add(Me.ThirteenthCheckBox)
        Me.FourthGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FourthGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FourthGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FourthGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.FourthGroupBox.Name = "frmTree"
        Me.FourthGroupBox.Size = New System.Drawing.Size(699, 355)
        Me.FourthGroupBox.TabIndex = 21
        Me.FourthGroupBox.TabStop = False
        Me.FourthGroupBox.Tag = "25661"
        Me.FourthGroupBox.Text = "填充方式"
        '
        'SeventeenthCheckBox
        '
        Me.SeventeenthCheckBox.AccessibleDescription = ""
        Me.SeventeenthCheckBox.AutoSize = True
        Me.SeventeenthCheckBox.Location = New System.Drawing.Point(66, 88)
        Me.SeventeenthCheckBox.Name = "chkSortByNode"
        Me.SeventeenthCheckBox.Size = New System.Drawing.Size(156, 17)
        Me.SeventeenthCheckBox.TabIndex = 43
        Me.SeventeenthCheckBox.Tag = "R58831"
        Me.SeventeenthCheckBox.Text = "返回值按树节点顺序排序"
        Me.SeventeenthCheckBox.UseSelectable = True
        '
        'SecondNoEditComboBox
        '
        Me.SecondNoEditComboBox.DisplayMember = "text"
        Me.SecondNoEditComboBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SecondNoEditComboBox.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.SecondNoEditComboBox.ItemData = Nothing
        Me.SecondNoEditComboBox.ItemHeight = 19
        Me.SecondNoEditComboBox.Location = New System.Drawing.Point(398, 16)
        Me.SecondNoEditComboBox.Name = "cboAutoPopup_Tree"
        Me.SecondNoEditComboBox.Size = New System.Drawing.Size(72, 25)
        Me.SecondNoEditComboBox.TabIndex = 42
        Me.SecondNoEditComboBox.UseSelectable = True
        Me.SecondNoEditComboBox.ValueMember = "item"
        '
        'EleventhLabel
        '
        Me.EleventhLabel.AutoSize = True
        Me.EleventhLabel.BackColor = System.Drawing.Color.Transparent
        Me.EleventhLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.EleventhLabel.Location = New System.Drawing.Point(313, 20)
        Me.EleventhLabel.Name = "MetroLabel3"
        Me.EleventhLabel.Size = New System.Drawing.Size(68, 17)
        Me.EleventhLabel.TabIndex = 41
        Me.EleventhLabel.Tag = "58819"
        Me.EleventhLabel.Text = "自动弹出："
        Me.EleventhLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TenthCheckBox
        '
        Me.TenthCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.TenthCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TenthCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenthCheckBox.Location = New System.Drawing.Point(43, 20)
        Me.TenthCheckBox.Name = "chkTreeMia"
        Me.TenthCheckBox.Size = New System.Drawing.Size(257, 20)
        Me.TenthCheckBox.TabIndex = 39
        Me.TenthCheckBox.Tag = "R36132"
        Me.TenthCheckBox.Text = "填报时允许手工输入 36132"
        Me.TenthCheckBox.UseSelectable = True
        '
        'EleventhCheckBox
        '
        Me.EleventhCheckBox.AccessibleDescription = ""
        Me.EleventhCheckBox.AutoSize = True
        Me.EleventhCheckBox.Location = New System.Drawing.Point(66, 65)
        Me.EleventhCheckBox.Name = "chkCheckDescendant"
        Me.EleventhCheckBox.Size = New System.Drawing.Size(216, 17)
        Me.EleventhCheckBox.TabIndex = 38
        Me.EleventhCheckBox.Tag = "58804"
        Me.EleventhCheckBox.Text = "勾选父节点时，自动勾选所有子节点"
        Me.EleventhCheckBox.UseSelectable = True
        '
        'TwelfthCheckBox
        '
        Me.TwelfthCheckBox.AutoSize = True
        Me.TwelfthCheckBox.Location = New System.Drawing.Point(43, 44)
        Me.TwelfthCheckBox.Name = "chkTreeMultiSel"
        Me.TwelfthCheckBox.Size = New System.Drawing.Size(60, 17)
        Me.TwelfthCheckBox.TabIndex = 37
        Me.TwelfthCheckBox.Tag = "25627"
        Me.TwelfthCheckBox.Text = "可多选"
        Me.TwelfthCheckBox.UseSelectable = True
        '
        'FifthGroupBox
        '
        Me.FifthGroupBox.Controls.Add(Me.ThirdRadioButton)
        Me.FifthGroupBox.Controls.Add(Me.FourthRadioButton)
        Me.FifthGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FifthGroupBox.Location = New System.Drawing.Point(43, 115)
        Me.FifthGroupBox.Name = "GroupBox2"
        Me.FifthGroupBox.Size = New System.Drawing.Size(540, 55)
        Me.FifthGroupBox.TabIndex = 36
        Me.FifthGroupBox.TabStop = False
        Me.FifthGroupBox.Tag = "25662"
        Me.FifthGroupBox.Text = "当选择了树形中的多个选项时"
        '
        'ThirdRadioButton
        '
        Me.ThirdRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.ThirdRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThirdRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThirdRadioButton.Location = New System.Drawing.Point(21, 20)
        Me.ThirdRadioButton.Name = "_optTreeFill_0"
        Me.ThirdRadioButton.Size = New System.Drawing.Size(173, 20)
        Me.ThirdRadioButton.TabIndex = 33
        Me.ThirdRadioButton.TabStop = True
        Me.ThirdRadioButton.Tag = "25663"
        Me.ThirdRadioButton.Text = "填充到同一单元格"
        Me.ThirdRadioButton.UseSelectable = True
        '
        'FourthRadioButton
        '
        Me.FourthRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.FourthRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.FourthRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FourthRadioButton.Location = New System.Drawing.Point(270, 21)
        Me.FourthRadioButton.Name = "_optTreeFill_1"
        Me.FourthRadioButton.Size = New System.Drawing.Size(264, 19)
        Me.FourthRadioButton.TabIndex = 32
        Me.FourthRadioButton.TabStop = True
        Me.FourthRadioButton.Tag = "25664"
        Me.FourthRadioButton.Text = "分别填充到多行（列）"
        Me.FourthRadioButton.UseSelectable = True
        '
        'SixthGroupBox
        '
        Me.SixthGroupBox.Controls.Add(Me.FifthRadioButton)
        Me.SixthGroupBox.Controls.Add(Me.SixthRadioButton)
        Me.SixthGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SixthGroupBox.Location = New System.Drawing.Point(43, 176)
        Me.SixthGroupBox.Name = "grpRtn"
        Me.SixthGroupBox.Size = New System.Drawing.Size(540, 56)
        Me.SixthGroupBox.TabIndex = 35
        Me.SixthGroupBox.TabStop = False
        Me.SixthGroupBox.Tag = "29432"
        Me.SixthGroupBox.Text = "树形返回类型"
        '
        'FifthRadioButton
        '
        Me.FifthRadioButton.AutoSize = True
        Me.FifthRadioButton.Location = New System.Drawing.Point(270, 22)
        Me.FifthRadioButton.Name = "Radio_key"
        Me.FifthRadioButton.Size = New System.Drawing.Size(48, 17)
        Me.FifthRadioButton.TabIndex = 1
        Me.FifthRadioButton.Tag = "29433"
        Me.FifthRadioButton.Text = "键值"
        Me.FifthRadioButton.UseSelectable = True
        '
        'SixthRadioButton
        '
        Me.SixthRadioButton.AutoSize = True
        Me.SixthRadioButton.Checked = True
        Me.SixthRadioButton.Location = New System.Drawing.Point(21, 22)
        Me.SixthRadioButton.Name = "Radio_text"
        Me.SixthRadioButton.Size = New System.Drawing.Size(72, 17)
        Me.SixthRadioButton.TabIndex = 0
        Me.SixthRadioButton.TabStop = True
        Me.SixthRadioButton.Tag = "R54361"
        Me.SixthRadioButton.Text = "显示字段"
        Me.SixthRadioButton.UseSelectable = True
        '
        'ThirteenthCheckBox
        '
        Me.ThirteenthCheckBox.Location = New System.Drawing.Point(43, 238)
        Me.ThirteenthCheckBox.Name = "chkNoMatchTree"
        Me.ThirteenthCheckBox.Size = New System.Drawing.Size(400, 24)
        Me.ThirteenthCheckBox.TabIndex = 34
        Me.ThirteenthCheckBox.Tag = "R25691"
        Me.ThirteenthCheckBox.Text = "动态筛选条件不做同行匹配R25691"
        Me.ThirteenthCheckBox.UseSelectable = True
        '
        'SecondTabPage
        '
        Me.SecondTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.SecondTabPage.Controls.Add(Me.FirstGroupBox)
        Me.SecondTabPage.Controls.Add(Me.SecondGroupBox)
        Me.SecondTabPage.Location = New System.Drawing.Point(4, 22)
        Me.SecondTabPage.Name = "Page2dBarcode"
        Me.SecondTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.SecondTabPage.Size = New System.Drawing.Size(718, 541)
        Me.SecondTabPage.TabIndex = 2
        Me.SecondTabPage.Tag = "R29435"
        Me.SecondTabPage.Text = "Page2dBarcode"
        '
        'FirstGroupBox
        '
        Me.FirstGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.FirstGroupBox.Controls.Add(Me.SecondButton)
        Me.FirstGroupBox.Controls.Add(Me.PopupGrid)
        Me.FirstGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FirstGroupBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstGroupBox.Location = New System.Drawing.Point(5, 166)
        Me.FirstGroupBox.Name = "GroupBox3"
        Me.FirstGroupBox.Size = New System.Drawing.Size(705, 347)
        Me.FirstGroupBox.TabIndex = 38
        Me.FirstGroupBox.TabStop = False
        Me.FirstGroupBox.Tag = "R29441"
        Me.FirstGroupBox.Text = "表单字段绑定"
        '
        'SecondButton
        '
        Me.SecondButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondButton.Location = New System.Drawing.Point(604, 25)
        Me.SecondButton.Name = "btnMatchBarcode"
        Me.SecondButton.Size = New System.Drawing.Size(98, 23)
        Me.SecondButton.TabIndex = 25
        Me.SecondButton.Tag = "R36156"
        Me.SecondButton.Text = "Fast matching"
        Me.SecondButton.UseSelectable = True
        '
        'PopupGrid
        '
        Me.PopupGrid.AllowUserToAddRows = False
        Me.PopupGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle97.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PopupGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle97
        Me.PopupGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PopupGrid.AutoSort = True
        Me.PopupGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.PopupGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PopupGrid.CanPaste2Popup = False
        Me.PopupGrid.ChkMultiSelect = False
        Me.PopupGrid.ClickCellToChecked = True
        Me.PopupGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle54.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle54.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.PopupGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle54
        Me.PopupGrid.ColumnHeadersHeight = 30
        Me.PopupGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.PopupGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle98.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle98.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle98.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle98.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle98.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle98.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PopupGrid.DefaultCellStyle = DataGridViewCellStyle98
        Me.PopupGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.PopupGrid.GridColor = System.Drawing.SystemColors.Control
        Me.PopupGrid.ImageValue = Nothing
        Me.PopupGrid.Location = New System.Drawing.Point(8, 25)
        Me.PopupGrid.MultiSelectChecked = False
        Me.PopupGrid.Name = "grd2dBarcodeBind"
        DataGridViewCellStyle99.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle99.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle99.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle99.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle99.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.PopupGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle99
        Me.PopupGrid.RowHeadersWidth = 30
        DataGridViewCellStyle100.BackColor = System.Drawing.SystemColors.Window
        Me.PopupGrid.RowsDefaultCellStyle = DataGridViewCellStyle100
        Me.PopupGrid.RowTemplate.Height = 23
        Me.PopupGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PopupGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PopupGrid.Size = New System.Drawing.Size(590, 311)
        Me.PopupGrid.TabIndex = 16
        Me.PopupGrid.Value = Nothing
        Me.PopupGrid.ValueIsIcon = False
        '
        'SecondGroupBox
        '
        Me.SecondGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondGroupBox.Controls.Add(Me.FifthCheckBox)
        Me.SecondGroupBox.Controls.Add(Me.FirstCheckBox)
        Me.SecondGroupBox.Controls.Add(Me.FirstLabel)
        Me.SecondGroupBox.Controls.Add(Me.SecondLabel)
        Me.SecondGroupBox.Controls.Add(Me.FirstRadioButton)
        Me.SecondGroupBox.Controls.Add(Me.SecondRadioButton)
        Me.SecondGroupBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SecondGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.SecondGroupBox.Name = "GrpUseType"
        Me.SecondGroupBox.Size = New System.Drawing.Size(705, 154)
        Me.SecondGroupBox.TabIndex = 37
        Me.SecondGroupBox.TabStop = False
        Me.SecondGroupBox.Tag = "R29436"
        Me.SecondGroupBox.Text = "作用类别"
        '
        'FifthCheckBox
        '
        Me.FifthCheckBox.AutoSize = True
        Me.FifthCheckBox.Location = New System.Drawing.Point(39, 63)
        Me.FifthCheckBox.Name = "chkContainFldName"
        Me.FifthCheckBox.Size = New System.Drawing.Size(84, 17)
        Me.FifthCheckBox.TabIndex = 39
        Me.FifthCheckBox.Tag = "58811"
        Me.FifthCheckBox.Text = "包含字段名"
        Me.FifthCheckBox.UseSelectable = True
        '
        'FirstCheckBox
        '
        Me.FirstCheckBox.AutoSize = True
        Me.FirstCheckBox.Location = New System.Drawing.Point(39, 128)
        Me.FirstCheckBox.Name = "chkInputStr"
        Me.FirstCheckBox.Size = New System.Drawing.Size(336, 17)
        Me.FirstCheckBox.TabIndex = 39
        Me.FirstCheckBox.Text = "使用扫码器录入，将扫码器回传的字符串填充到绑定字段中"
        Me.FirstCheckBox.UseSelectable = True
        '
        'FirstLabel
        '
        Me.FirstLabel.AutoSize = True
        Me.FirstLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.FirstLabel.Location = New System.Drawing.Point(37, 108)
        Me.FirstLabel.Name = "Label4"
        Me.FirstLabel.Size = New System.Drawing.Size(410, 17)
        Me.FirstLabel.TabIndex = 35
        Me.FirstLabel.Tag = "R29440"
        Me.FirstLabel.Text = "扫描其它介质上已存在的二维码,获得输入,并解析为本表单上其它字段的内容"
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.SecondLabel.Location = New System.Drawing.Point(37, 43)
        Me.SecondLabel.Name = "Label3"
        Me.SecondLabel.Size = New System.Drawing.Size(350, 17)
        Me.SecondLabel.TabIndex = 34
        Me.SecondLabel.Tag = "R29438"
        Me.SecondLabel.Text = "不可输入,根据本表单其他字段内容自动生成,显示在表单上供扫描"
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.FirstRadioButton.Checked = True
        Me.FirstRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.FirstRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FirstRadioButton.Location = New System.Drawing.Point(21, 20)
        Me.FirstRadioButton.Name = "optUseType1"
        Me.FirstRadioButton.Size = New System.Drawing.Size(532, 20)
        Me.FirstRadioButton.TabIndex = 33
        Me.FirstRadioButton.TabStop = True
        Me.FirstRadioButton.Tag = "R29437"
        Me.FirstRadioButton.Text = "生成显示"
        Me.FirstRadioButton.UseSelectable = True
        '
        'SecondRadioButton
        '
        Me.SecondRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.SecondRadioButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SecondRadioButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SecondRadioButton.Location = New System.Drawing.Point(21, 86)
        Me.SecondRadioButton.Name = "optUseType2"
        Me.SecondRadioButton.Size = New System.Drawing.Size(532, 19)
        Me.SecondRadioButton.TabIndex = 32
        Me.SecondRadioButton.Tag = "R29439"
        Me.SecondRadioButton.Text = "扫描录入"
        Me.SecondRadioButton.UseSelectable = True
        '
        'ThirdTabPage
        '
        Me.ThirdTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.ThirdTabPage.Controls.Add(Me.ThirdLabel)
        Me.ThirdTabPage.Controls.Add(Me.FirstButton)
        Me.ThirdTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ThirdTabPage.Name = "P3"
        Me.ThirdTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ThirdTabPage.Size = New System.Drawing.Size(718, 541)
        Me.ThirdTabPage.TabIndex = 3
        Me.ThirdTabPage.Tag = "47204"
        Me.ThirdTabPage.Text = "高级"
        '
        'ThirdLabel
        '
        Me.ThirdLabel.AutoSize = True
        Me.ThirdLabel.Location = New System.Drawing.Point(96, 25)
        Me.ThirdLabel.Name = "Label5"
        Me.ThirdLabel.Size = New System.Drawing.Size(191, 20)
        Me.ThirdLabel.TabIndex = 1
        Me.ThirdLabel.Tag = "58802"
        Me.ThirdLabel.Text = "（按现有数据设置起始编号）"
        '
        'FirstButton
        '
        Me.FirstButton.Location = New System.Drawing.Point(15, 25)
        Me.FirstButton.Name = "btnInitAutoId"
        Me.FirstButton.Size = New System.Drawing.Size(75, 25)
        Me.FirstButton.TabIndex = 0
        Me.FirstButton.Tag = "58801"
        Me.FirstButton.Text = "初始化"
        Me.FirstButton.UseSelectable = True
        '
        'FourthTabPage
        '
        Me.FourthTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.FourthTabPage.Controls.Add(Me.FifthLabel)
        Me.FourthTabPage.Controls.Add(Me.SelectionGrid)
        Me.FourthTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FourthTabPage.Name = "pageInfoCollection"
        Me.FourthTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.FourthTabPage.Size = New System.Drawing.Size(718, 541)
        Me.FourthTabPage.TabIndex = 4
        Me.FourthTabPage.Text = "信息采集设备"
        '
        'FifthLabel
        '
        Me.FifthLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FifthLabel.Location = New System.Drawing.Point(7, 13)
        Me.FifthLabel.Name = "Label7"
        Me.FifthLabel.Size = New System.Drawing.Size(599, 42)
        Me.FifthLabel.TabIndex = 6
        Me.FifthLabel.Tag = "58810"
        Me.FifthLabel.Text = "系统设置当中通过设置云服务的密钥，可以在移动端当中通过相机或者上传图片的方式" &
    "识别身份证，可以填充的字段见下方标注。"
        Me.FifthLabel.WrapToLine = True
        '
        'SelectionGrid
        '
        Me.SelectionGrid.AllowUserToAddRows = False
        Me.SelectionGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle101.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SelectionGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle101
        Me.SelectionGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectionGrid.AutoSort = True
        Me.SelectionGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.SelectionGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SelectionGrid.CanPaste2Popup = False
        Me.SelectionGrid.ChkMultiSelect = False
        Me.SelectionGrid.ClickCellToChecked = True
        Me.SelectionGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle102.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle102.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle102.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle102.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle102.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.SelectionGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle102
        Me.SelectionGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SelectionGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle103.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle103.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle103.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle103.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle103.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle103.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SelectionGrid.DefaultCellStyle = DataGridViewCellStyle103
        Me.SelectionGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.SelectionGrid.GridColor = System.Drawing.SystemColors.Control
        Me.SelectionGrid.ImageValue = Nothing
        Me.SelectionGrid.Location = New System.Drawing.Point(6, 58)
        Me.SelectionGrid.MultiSelectChecked = False
        Me.SelectionGrid.Name = "grdInfoCollection"
        DataGridViewCellStyle104.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle104.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle104.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle104.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle104.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.SelectionGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle104
        Me.SelectionGrid.RowHeadersWidth = 30
        DataGridViewCellStyle105.BackColor = System.Drawing.SystemColors.Window
        Me.SelectionGrid.RowsDefaultCellStyle = DataGridViewCellStyle105
        Me.SelectionGrid.RowTemplate.Height = 23
        Me.SelectionGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SelectionGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SelectionGrid.Size = New System.Drawing.Size(688, 412)
        Me.SelectionGrid.TabIndex = 3
        Me.SelectionGrid.Value = Nothing
        Me.SelectionGrid.ValueIsIcon = False
        '
        'FifthTabPage
        '
        Me.FifthTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.FifthTabPage.Controls.Add(Me.FourthCheckBox)
        Me.FifthTabPage.Controls.Add(Me.ThirdCheckBox)
        Me.FifthTabPage.Controls.Add(Me.FourthLabel)
        Me.FifthTabPage.Controls.Add(Me.CheckTree)
        Me.FifthTabPage.Location = New System.Drawing.Point(4, 22)
        Me.FifthTabPage.Name = "pageSignature"
        Me.FifthTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.FifthTabPage.Size = New System.Drawing.Size(718, 541)
        Me.FifthTabPage.TabIndex = 5
        Me.FifthTabPage.Tag = "R58805"
        Me.FifthTabPage.Text = "R58805电子签名"
        '
        'FourthCheckBox
        '
        Me.FourthCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FourthCheckBox.AutoSize = True
        Me.FourthCheckBox.Location = New System.Drawing.Point(39, 405)
        Me.FourthCheckBox.Name = "chkHW"
        Me.FourthCheckBox.Size = New System.Drawing.Size(174, 17)
        Me.FourthCheckBox.TabIndex = 8
        Me.FourthCheckBox.Tag = "R58818"
        Me.FourthCheckBox.Text = "使用汉王签名板（ESP370）"
        Me.FourthCheckBox.UseSelectable = True
        '
        'ThirdCheckBox
        '
        Me.ThirdCheckBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ThirdCheckBox.AutoSize = True
        Me.ThirdCheckBox.Location = New System.Drawing.Point(24, 383)
        Me.ThirdCheckBox.Name = "chkSignPad"
        Me.ThirdCheckBox.Size = New System.Drawing.Size(139, 17)
        Me.ThirdCheckBox.TabIndex = 7
        Me.ThirdCheckBox.Tag = "R58807"
        Me.ThirdCheckBox.Text = "R58807使用手写签名"
        Me.ThirdCheckBox.UseSelectable = True
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = True
        Me.FourthLabel.Location = New System.Drawing.Point(24, 18)
        Me.FourthLabel.Name = "Label6"
        Me.FourthLabel.Size = New System.Drawing.Size(534, 20)
        Me.FourthLabel.TabIndex = 6
        Me.FourthLabel.Tag = "R58806"
        Me.FourthLabel.Text = "R58806选择被签名保护的字段，如果签名之后修改被选择的字段，会导致签名失效。"
        '
        'CheckTree
        '
        Me.CheckTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckTree.CheckBoxes = True
        Me.CheckTree.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CheckTree.FullRowSelect = True
        Me.CheckTree.HideSelection = False
        Me.CheckTree.HotTracking = True
        Me.CheckTree.ItemHeight = 23
        Me.CheckTree.LeafOnly = False
        Me.CheckTree.Location = New System.Drawing.Point(24, 42)
        Me.CheckTree.MultiSelect = True
        Me.CheckTree.Name = "tvSign"
        Me.CheckTree.NeedDrawNodeCustom = False
        Me.CheckTree.ShowLines = False
        Me.CheckTree.Size = New System.Drawing.Size(649, 332)
        Me.CheckTree.TabIndex = 5
        '
        'SixthTabPage
        '
        Me.SixthTabPage.Controls.Add(Me.MainTabControl2)
        Me.SixthTabPage.Location = New System.Drawing.Point(4, 22)
        Me.SixthTabPage.Margin = New System.Windows.Forms.Padding(2)
        Me.SixthTabPage.Name = "pageOCR"
        Me.SixthTabPage.Padding = New System.Windows.Forms.Padding(2)
        Me.SixthTabPage.Size = New System.Drawing.Size(718, 541)
        Me.SixthTabPage.TabIndex = 6
        Me.SixthTabPage.Text = "文字识别"
        Me.SixthTabPage.UseVisualStyleBackColor = True
        '
        'MainTabControl2
        '
        Me.MainTabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabControl2.Controls.Add(Me.SeventhTabPage)
        Me.MainTabControl2.Controls.Add(Me.EighthTabPage)
        Me.MainTabControl2.Location = New System.Drawing.Point(3, 3)
        Me.MainTabControl2.Name = "tab"
        Me.MainTabControl2.SelectedIndex = 0
        Me.MainTabControl2.Size = New System.Drawing.Size(694, 513)
        Me.MainTabControl2.TabIndex = 9
        '
        'SeventhTabPage
        '
        Me.SeventhTabPage.Controls.Add(Me.ThirdButton)
        Me.SeventhTabPage.Controls.Add(Me.FirstComboBox)
        Me.SeventhTabPage.Controls.Add(Me.EighthLabel)
        Me.SeventhTabPage.Controls.Add(Me.SecondGrid)
        Me.SeventhTabPage.Location = New System.Drawing.Point(4, 26)
        Me.SeventhTabPage.Margin = New System.Windows.Forms.Padding(2)
        Me.SeventhTabPage.Name = "tabOCRMain"
        Me.SeventhTabPage.Padding = New System.Windows.Forms.Padding(2)
        Me.SeventhTabPage.Size = New System.Drawing.Size(686, 483)
        Me.SeventhTabPage.TabIndex = 0
        Me.SeventhTabPage.Text = "单项返回内容"
        Me.SeventhTabPage.UseVisualStyleBackColor = True
        '
        'ThirdButton
        '
        Me.ThirdButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdButton.Location = New System.Drawing.Point(588, 8)
        Me.ThirdButton.Name = "btnMatchOCRMain"
        Me.ThirdButton.Size = New System.Drawing.Size(98, 23)
        Me.ThirdButton.TabIndex = 26
        Me.ThirdButton.Tag = "R36156"
        Me.ThirdButton.Text = "Fast matching"
        Me.ThirdButton.UseSelectable = True
        '
        'FirstComboBox
        '
        Me.FirstComboBox.FormattingEnabled = True
        Me.FirstComboBox.ItemHeight = 22
        Me.FirstComboBox.Location = New System.Drawing.Point(98, 8)
        Me.FirstComboBox.Margin = New System.Windows.Forms.Padding(2)
        Me.FirstComboBox.Name = "cboOCRMain"
        Me.FirstComboBox.Size = New System.Drawing.Size(148, 28)
        Me.FirstComboBox.TabIndex = 2
        Me.FirstComboBox.UseSelectable = True
        '
        'EighthLabel
        '
        Me.EighthLabel.AutoSize = True
        Me.EighthLabel.Location = New System.Drawing.Point(3, 12)
        Me.EighthLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.EighthLabel.Name = "lbOCRMain"
        Me.EighthLabel.Size = New System.Drawing.Size(93, 20)
        Me.EighthLabel.TabIndex = 1
        Me.EighthLabel.Text = "可填充数据表"
        '
        'SecondGrid
        '
        Me.SecondGrid.AllowUserToAddRows = False
        Me.SecondGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle106.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.SecondGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle106
        Me.SecondGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondGrid.AutoSort = True
        Me.SecondGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.SecondGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SecondGrid.CanPaste2Popup = False
        Me.SecondGrid.ChkMultiSelect = False
        Me.SecondGrid.ClickCellToChecked = True
        Me.SecondGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.SecondGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.SecondGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SecondGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle107.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle107.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle107.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle107.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle107.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle107.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SecondGrid.DefaultCellStyle = DataGridViewCellStyle107
        Me.SecondGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.SecondGrid.GridColor = System.Drawing.SystemColors.Control
        Me.SecondGrid.ImageValue = Nothing
        Me.SecondGrid.Location = New System.Drawing.Point(3, 38)
        Me.SecondGrid.MultiSelectChecked = False
        Me.SecondGrid.Name = "grdOCRMain"
        DataGridViewCellStyle108.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle108.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle108.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle108.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle108.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.SecondGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle108
        Me.SecondGrid.RowHeadersWidth = 30
        Me.SecondGrid.RowTemplate.Height = 23
        Me.SecondGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SecondGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SecondGrid.Size = New System.Drawing.Size(684, 442)
        Me.SecondGrid.TabIndex = 0
        Me.SecondGrid.Value = Nothing
        Me.SecondGrid.ValueIsIcon = False
        '
        'EighthTabPage
        '
        Me.EighthTabPage.Controls.Add(Me.FourthButton)
        Me.EighthTabPage.Controls.Add(Me.SecondComboBox)
        Me.EighthTabPage.Controls.Add(Me.NinthLabel)
        Me.EighthTabPage.Controls.Add(Me.ThirdGrid)
        Me.EighthTabPage.Location = New System.Drawing.Point(4, 26)
        Me.EighthTabPage.Margin = New System.Windows.Forms.Padding(2)
        Me.EighthTabPage.Name = "tabOCRDetail"
        Me.EighthTabPage.Padding = New System.Windows.Forms.Padding(2)
        Me.EighthTabPage.Size = New System.Drawing.Size(686, 483)
        Me.EighthTabPage.TabIndex = 1
        Me.EighthTabPage.Text = "明细返回内容"
        Me.EighthTabPage.UseVisualStyleBackColor = True
        '
        'FourthButton
        '
        Me.FourthButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FourthButton.Location = New System.Drawing.Point(588, 8)
        Me.FourthButton.Name = "btnMatchOCRDetail"
        Me.FourthButton.Size = New System.Drawing.Size(98, 23)
        Me.FourthButton.TabIndex = 26
        Me.FourthButton.Tag = "R36156"
        Me.FourthButton.Text = "Fast matching"
        Me.FourthButton.UseSelectable = True
        '
        'SecondComboBox
        '
        Me.SecondComboBox.FormattingEnabled = True
        Me.SecondComboBox.ItemHeight = 22
        Me.SecondComboBox.Location = New System.Drawing.Point(98, 8)
        Me.SecondComboBox.Margin = New System.Windows.Forms.Padding(2)
        Me.SecondComboBox.Name = "cboOCRDetail"
        Me.SecondComboBox.Size = New System.Drawing.Size(148, 28)
        Me.SecondComboBox.TabIndex = 4
        Me.SecondComboBox.UseSelectable = True
        '
        'NinthLabel
        '
        Me.NinthLabel.AutoSize = True
        Me.NinthLabel.Location = New System.Drawing.Point(3, 12)
        Me.NinthLabel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.NinthLabel.Name = "MetroLabel2"
        Me.NinthLabel.Size = New System.Drawing.Size(93, 20)
        Me.NinthLabel.TabIndex = 3
        Me.NinthLabel.Text = "可填充数据表"
        '
        'ThirdGrid
        '
        Me.ThirdGrid.AllowUserToAddRows = False
        Me.ThirdGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle109.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ThirdGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle109
        Me.ThirdGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdGrid.AutoSort = True
        Me.ThirdGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ThirdGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ThirdGrid.CanPaste2Popup = False
        Me.ThirdGrid.ChkMultiSelect = False
        Me.ThirdGrid.ClickCellToChecked = True
        Me.ThirdGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle110.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle110.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle110.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle110.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle110.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.ThirdGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle110
        Me.ThirdGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ThirdGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle111.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle111.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle111.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle111.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle111.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle111.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ThirdGrid.DefaultCellStyle = DataGridViewCellStyle111
        Me.ThirdGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.ThirdGrid.GridColor = System.Drawing.SystemColors.Control
        Me.ThirdGrid.ImageValue = Nothing
        Me.ThirdGrid.Location = New System.Drawing.Point(3, 38)
        Me.ThirdGrid.MultiSelectChecked = False
        Me.ThirdGrid.Name = "grdOCRDetail"
        DataGridViewCellStyle112.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle112.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle112.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle112.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle112.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.ThirdGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle112
        Me.ThirdGrid.RowHeadersWidth = 30
        Me.ThirdGrid.RowTemplate.Height = 23
        Me.ThirdGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ThirdGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ThirdGrid.Size = New System.Drawing.Size(684, 442)
        Me.ThirdGrid.TabIndex = 0
        Me.ThirdGrid.Value = Nothing
        Me.ThirdGrid.ValueIsIcon = False
        '
        'NinthTabPage
        '
        Me.NinthTabPage.Controls.Add(Me.SixthButton)
        Me.NinthTabPage.Controls.Add(Me.SeventhButton)
        Me.NinthTabPage.Controls.Add(Me.EighthButton)
        Me.NinthTabPage.Controls.Add(Me.TwelfthLabel)
        Me.NinthTabPage.Controls.Add(Me.FifteenthCheckBox)
        Me.NinthTabPage.Controls.Add(Me.FirstTextBox)
        Me.NinthTabPage.Controls.Add(Me.ThirteenthLabel)
        Me.NinthTabPage.Controls.Add(Me.FilterPopupGrid)
        Me.NinthTabPage.Location = New System.Drawing.Point(4, 22)
        Me.NinthTabPage.Name = "ScanFill"
        Me.NinthTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.NinthTabPage.Size = New System.Drawing.Size(718, 541)
        Me.NinthTabPage.TabIndex = 7
        Me.NinthTabPage.Text = "二维码填报属性"
        Me.NinthTabPage.UseVisualStyleBackColor = True
        '
        'SixthButton
        '
        Me.SixthButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SixthButton.Location = New System.Drawing.Point(612, 121)
        Me.SixthButton.Name = "btnDel"
        Me.SixthButton.Size = New System.Drawing.Size(98, 23)
        Me.SixthButton.TabIndex = 41
        Me.SixthButton.Tag = "24019"
        Me.SixthButton.Text = "删除"
        Me.SixthButton.UseSelectable = True
        '
        'SeventhButton
        '
        Me.SeventhButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeventhButton.Location = New System.Drawing.Point(612, 88)
        Me.SeventhButton.Name = "btnAdd"
        Me.SeventhButton.Size = New System.Drawing.Size(98, 23)
        Me.SeventhButton.TabIndex = 40
        Me.SeventhButton.Tag = "24018"
        Me.SeventhButton.Text = "添加"
        Me.SeventhButton.UseSelectable = True
        '
        'EighthButton
        '
        Me.EighthButton.Location = New System.Drawing.Point(524, 14)
        Me.EighthButton.Name = "btnLinkTmp"
        Me.EighthButton.Size = New System.Drawing.Size(37, 23)
        Me.EighthButton.TabIndex = 40
        Me.EighthButton.Tag = "R0"
        Me.EighthButton.Text = "..."
        Me.EighthButton.UseSelectable = True
        '
        'TwelfthLabel
        '
        Me.TwelfthLabel.AutoSize = True
        Me.TwelfthLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.TwelfthLabel.Location = New System.Drawing.Point(16, 68)
        Me.TwelfthLabel.Name = "MetroLabel5"
        Me.TwelfthLabel.Size = New System.Drawing.Size(378, 17)
        Me.TwelfthLabel.TabIndex = 39
        Me.TwelfthLabel.Tag = "58830"
        Me.TwelfthLabel.Text = "将以下本模板的数据包含在二维码中, 作为传递到被填报模板的输入项:"
        '
        'FifteenthCheckBox
        '
        Me.FifteenthCheckBox.AutoSize = True
        Me.FifteenthCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.FifteenthCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.FifteenthCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FifteenthCheckBox.Location = New System.Drawing.Point(20, 42)
        Me.FifteenthCheckBox.Name = "chkOuterLink"
        Me.FifteenthCheckBox.Size = New System.Drawing.Size(72, 17)
        Me.FifteenthCheckBox.TabIndex = 38
        Me.FifteenthCheckBox.Tag = "58827"
        Me.FifteenthCheckBox.Text = "匿名填报"
        Me.FifteenthCheckBox.UseSelectable = True
        '
        'FirstTextBox
        '
        '
        '
        '
        Me.FirstTextBox.CustomButton.Image = Nothing
        Me.FirstTextBox.CustomButton.Location = New System.Drawing.Point(337, 1)
        Me.FirstTextBox.CustomButton.Name = ""
        Me.FirstTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.FirstTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FirstTextBox.CustomButton.TabIndex = 1
        Me.FirstTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FirstTextBox.CustomButton.UseSelectable = True
        Me.FirstTextBox.CustomButton.Visible = False
        Me.FirstTextBox.Lines = New String(-1) {}
        Me.FirstTextBox.Location = New System.Drawing.Point(157, 13)
        Me.FirstTextBox.MaxLength = 32767
        Me.FirstTextBox.Name = "txtLinkTmp"
        Me.FirstTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FirstTextBox.ReadOnly = True
        Me.FirstTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FirstTextBox.SelectedText = ""
        Me.FirstTextBox.SelectionLength = 0
        Me.FirstTextBox.SelectionStart = 0
        Me.FirstTextBox.ShortcutsEnabled = True
        Me.FirstTextBox.Size = New System.Drawing.Size(361, 25)
        Me.FirstTextBox.TabIndex = 37
        Me.FirstTextBox.UseSelectable = True
        Me.FirstTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FirstTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FirstTextBox.WordWrap = True
        '
        'ThirteenthLabel
        '
        Me.ThirteenthLabel.AutoSize = True
        Me.ThirteenthLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.ThirteenthLabel.Location = New System.Drawing.Point(16, 16)
        Me.ThirteenthLabel.Name = "MetroLabel4"
        Me.ThirteenthLabel.Size = New System.Drawing.Size(128, 17)
        Me.ThirteenthLabel.TabIndex = 36
        Me.ThirteenthLabel.Tag = "58829"
        Me.ThirteenthLabel.Text = "指定扫码后填报的模板"
        '
        'FilterPopupGrid
        '
        Me.FilterPopupGrid.AllowUserToAddRows = False
        Me.FilterPopupGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle113.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.FilterPopupGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle113
        Me.FilterPopupGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FilterPopupGrid.AutoSort = True
        Me.FilterPopupGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.FilterPopupGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FilterPopupGrid.CanPaste2Popup = False
        Me.FilterPopupGrid.ChkMultiSelect = False
        Me.FilterPopupGrid.ClickCellToChecked = True
        Me.FilterPopupGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle114.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle114.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle114.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle114.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle114.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle114.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.FilterPopupGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle114
        Me.FilterPopupGrid.ColumnHeadersHeight = 30
        Me.FilterPopupGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.FilterPopupGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle115.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle115.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle115.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle115.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle115.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle115.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle115.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FilterPopupGrid.DefaultCellStyle = DataGridViewCellStyle115
        Me.FilterPopupGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.FilterPopupGrid.GridColor = System.Drawing.SystemColors.Control
        Me.FilterPopupGrid.ImageValue = Nothing
        Me.FilterPopupGrid.Location = New System.Drawing.Point(16, 88)
        Me.FilterPopupGrid.MultiSelectChecked = False
        Me.FilterPopupGrid.Name = "grdScanFill"
        DataGridViewCellStyle116.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle116.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle116.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle116.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle116.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.FilterPopupGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle116
        Me.FilterPopupGrid.RowHeadersWidth = 30
        DataGridViewCellStyle117.BackColor = System.Drawing.SystemColors.Window
        Me.FilterPopupGrid.RowsDefaultCellStyle = DataGridViewCellStyle117
        Me.FilterPopupGrid.RowTemplate.Height = 23
        Me.FilterPopupGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FilterPopupGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FilterPopupGrid.Size = New System.Drawing.Size(590, 413)
        Me.FilterPopupGrid.TabIndex = 17
        Me.FilterPopupGrid.Value = Nothing
        Me.FilterPopupGrid.ValueIsIcon = False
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
        'SixthLabel
        '
        Me.SixthLabel.AutoSize = True
        Me.SixthLabel.BackColor = System.Drawing.Color.Transparent
        Me.SixthLabel.Location = New System.Drawing.Point(7, 43)
        Me.SixthLabel.Name = "Label1"
        Me.SixthLabel.Size = New System.Drawing.Size(65, 20)
        Me.SixthLabel.TabIndex = 0
        Me.SixthLabel.Tag = "R25609"
        Me.SixthLabel.Text = "字段名："
        '
        'SeventhLabel
        '
        Me.SeventhLabel.AutoSize = True
        Me.SeventhLabel.BackColor = System.Drawing.Color.Transparent
        Me.SeventhLabel.Location = New System.Drawing.Point(7, 74)
        Me.SeventhLabel.Name = "Label2"
        Me.SeventhLabel.Size = New System.Drawing.Size(79, 20)
        Me.SeventhLabel.TabIndex = 1
        Me.SeventhLabel.Tag = "R25621"
        Me.SeventhLabel.Text = "数据规范："
        '
        'ComboGridDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 21.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(745, 751)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.SecondCheckBox)
        Me.Controls.Add(Me.RefreshCheckBox)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.SelectStdButton)
        Me.Controls.Add(Me.ClearStdButton)
        Me.Controls.Add(Me.StdNameTextBox)
        Me.Controls.Add(Me.FieldTextBox)
        Me.Controls.Add(Me.SixthLabel)
        Me.Controls.Add(Me.SeventhLabel)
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
        Me.FirstTabPage.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        CType(Me.MainSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitContainer.ResumeLayout(False)
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ThirdGroupBox.ResumeLayout(False)
        Me.ThirdGroupBox.PerformLayout()
        CType(Me.KeyedPopupGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FourthGroupBox.ResumeLayout(False)
        Me.FourthGroupBox.PerformLayout()
        Me.FifthGroupBox.ResumeLayout(False)
        Me.SixthGroupBox.ResumeLayout(False)
        Me.SixthGroupBox.PerformLayout()
        Me.SecondTabPage.ResumeLayout(False)
        Me.FirstGroupBox.ResumeLayout(False)
        CType(Me.PopupGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SecondGroupBox.ResumeLayout(False)
        Me.SecondGroupBox.PerformLayout()
        Me.ThirdTabPage.ResumeLayout(False)
        Me.ThirdTabPage.PerformLayout()
        Me.FourthTabPage.ResumeLayout(False)
        CType(Me.SelectionGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FifthTabPage.ResumeLayout(False)
        Me.FifthTabPage.PerformLayout()
        Me.SixthTabPage.ResumeLayout(False)
        Me.MainTabControl2.ResumeLayout(False)
        Me.SeventhTabPage.ResumeLayout(False)
        Me.SeventhTabPage.PerformLayout()
        CType(Me.SecondGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EighthTabPage.ResumeLayout(False)
        Me.EighthTabPage.PerformLayout()
        CType(Me.ThirdGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NinthTabPage.ResumeLayout(False)
        Me.NinthTabPage.PerformLayout()
        CType(Me.FilterPopupGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
