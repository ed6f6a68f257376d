Namespace ObtaTor
Partial Class frmDgn_TmpProp
    Inherits BaseDialogForm

    'NOTE: 以下是 Windows 窗体设计器所必需的
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SecondaryButton = New MetroFramework.Controls.MetroButton()
        Me.PrimaryButton = New MetroFramework.Controls.MetroButton()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me._tabPage4 = New System.Windows.Forms.TabPage()
        Me.FourthActionButton = New MetroFramework.Controls.MetroButton()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.ThirdActionButton = New MetroFramework.Controls.MetroButton()
        Me.ThirteenthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox18 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox19 = New MetroFramework.Controls.MetroCheckBox()
        Me.ActionButton01 = New MetroFramework.Controls.MetroButton()
        Me.PrimaryLabel = New MetroFramework.Controls.MetroLabel()
        Me.SecondaryLabel = New MetroFramework.Controls.MetroLabel()
        Me.TertiaryLabel = New MetroFramework.Controls.MetroLabel()
        Me.QuaternaryLabel = New MetroFramework.Controls.MetroLabel()
        Me._label4 = New MetroFramework.Controls.MetroLabel()
        Me._label5 = New MetroFramework.Controls.MetroLabel()
        Me._label6 = New MetroFramework.Controls.MetroLabel()
        Me._label7 = New MetroFramework.Controls.MetroLabel()
        Me.PrimaryTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.FilteredTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SecondaryFilteredTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SeventhCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.lblMarkTmpClassic = New MetroFramework.Controls.MetroLabel()
        Me._label2 = New MetroFramework.Controls.MetroLabel()
        Me._label3 = New MetroFramework.Controls.MetroLabel()
        Me._tabPage1 = New System.Windows.Forms.TabPage()
        Me.ToggleCheckBox20 = New MetroFramework.Controls.MetroCheckBox()
        Me._docMatchGroup = New ControlLibrary.MyGroupBox(Me._components)
        Me.ChoiceRadioButton11 = New MetroFramework.Controls.MetroRadioButton()
        Me.PrimaryRadioButton = New MetroFramework.Controls.MetroRadioButton()
        Me._bindDocTypeGroup = New ControlLibrary.MyGroupBox(Me._components)
        Me.StatusLabel = New MetroFramework.Controls.MetroLabel()
        Me.PrimaryCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SecondaryCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.TertiaryCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me._roleTab = New System.Windows.Forms.TabPage()
        Me.FirstActionButton = New MetroFramework.Controls.MetroButton()
        Me.DataGrid = New ControlLibrary.MyGrid()
        Me.TertiaryButton = New MetroFramework.Controls.MetroButton()
        Me.QuaternaryButton = New MetroFramework.Controls.MetroButton()
        Me.QuinaryButton = New MetroFramework.Controls.MetroButton()
        Me.SenaryButton = New MetroFramework.Controls.MetroButton()
        Me.SeptenaryButton = New MetroFramework.Controls.MetroButton()
        Me.OctonaryButton = New MetroFramework.Controls.MetroButton()
        Me._label8 = New MetroFramework.Controls.MetroLabel()
        Me._promptPrintTab = New System.Windows.Forms.TabPage()
        Me.FirstGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.SecondCountSpinner = New System.Windows.Forms.NumericUpDown()
        Me.FourthCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.ThirdCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.NoEditComboBox = New ControlLibrary.MyNoEditCbo()
        Me.TwelfthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SecondOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ThirdOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me._groupBox4 = New ControlLibrary.MyGroupBox(Me._components)
        Me.SixthPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.EighteenthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.EleventhOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SecondCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.FirstCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.CountSpinner = New System.Windows.Forms.NumericUpDown()
        Me.SecondComboBox = New ControlLibrary.MyNoEditCbo()
        Me.TenthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox22 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox21 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox14 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox08 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox09 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox10 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox11 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox12 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox13 = New MetroFramework.Controls.MetroCheckBox()
        Me._groupBox5 = New ControlLibrary.MyGroupBox(Me._components)
        Me.NinthPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.TwentiethOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FifthPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.NineteenthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FifthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.VirtualCheckBox01 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox06 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox07 = New MetroFramework.Controls.MetroCheckBox()
        Me._groupBox3 = New ControlLibrary.MyGroupBox(Me._components)
        Me.NinthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.EighthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FourthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ActionButton03 = New MetroFramework.Controls.MetroButton()
        Me.ToggleCheckBox02 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox03 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox04 = New MetroFramework.Controls.MetroCheckBox()
        Me.NoteTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.ToggleCheckBox05 = New MetroFramework.Controls.MetroCheckBox()
        Me.ChoiceRadioButton01 = New MetroFramework.Controls.MetroRadioButton()
        Me.ChoiceRadioButton02 = New MetroFramework.Controls.MetroRadioButton()
        Me.ChoiceRadioButton03 = New MetroFramework.Controls.MetroRadioButton()
        Me._featureTab = New System.Windows.Forms.TabPage()
        Me.SeventeenthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox15 = New MetroFramework.Controls.MetroCheckBox()
        Me.ToggleCheckBox16 = New MetroFramework.Controls.MetroCheckBox()
        Me._lockExpTab = New System.Windows.Forms.TabPage()
        Me.SecondNotesBox = New System.Windows.Forms.RichTextBox()
        Me.FirstNotesBox = New System.Windows.Forms.RichTextBox()
        Me.VirtualButton = New MetroFramework.Controls.MetroButton()
        Me.VirtualLabel = New MetroFramework.Controls.MetroLabel()
        Me.FirstOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ActionButton02 = New MetroFramework.Controls.MetroButton()
        Me._label10 = New MetroFramework.Controls.MetroLabel()
        Me.ToggleCheckBox17 = New MetroFramework.Controls.MetroCheckBox()
        Me.NotesTab = New System.Windows.Forms.TabPage()
        Me.ThirdNotesBox = New System.Windows.Forms.RichTextBox()
        Me.SecondActionButton = New MetroFramework.Controls.MetroButton()
        Me.SixthCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.FourteenthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me._queryTab = New System.Windows.Forms.TabPage()
        Me._label12 = New MetroFramework.Controls.MetroLabel()
        Me._groupBox6 = New ControlLibrary.MyGroupBox(Me._components)
        Me.SecondaryNoteTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.ChoiceRadioButton04 = New MetroFramework.Controls.MetroRadioButton()
        Me.ChoiceRadioButton05 = New MetroFramework.Controls.MetroRadioButton()
        Me.TreeView = New ControlLibrary.MyTree()
        Me._label9 = New MetroFramework.Controls.MetroLabel()
        Me._tabPage8 = New System.Windows.Forms.TabPage()
        Me._groupBox7 = New ControlLibrary.MyGroupBox(Me._components)
        Me.ChoiceRadioButton09 = New MetroFramework.Controls.MetroRadioButton()
        Me.ChoiceRadioButton10 = New MetroFramework.Controls.MetroRadioButton()
        Me.ComboBox = New ControlLibrary.MyNoEditCbo()
        Me._groupBox8 = New ControlLibrary.MyGroupBox(Me._components)
        Me.ChoiceRadioButton06 = New MetroFramework.Controls.MetroRadioButton()
        Me.ChoiceRadioButton07 = New MetroFramework.Controls.MetroRadioButton()
        Me.ChoiceRadioButton08 = New MetroFramework.Controls.MetroRadioButton()
        Me._label11 = New MetroFramework.Controls.MetroLabel()
        Me.DetailsTab = New System.Windows.Forms.TabPage()
        Me.FourthGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.TenthPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ThirdPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FourthPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ThirdGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.SeventhPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.EighthPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SixthActionButton = New MetroFramework.Controls.MetroButton()
        Me.NinthCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.SecondChoiceRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.FourthNotesBox = New System.Windows.Forms.RichTextBox()
        Me.FifteenthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SixteenthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ThirdChoiceRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.FirstChoiceRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.SecondGroupBox = New ControlLibrary.MyGroupBox(Me._components)
        Me.FourthChoiceRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.FifthChoiceRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.SixthChoiceRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.FifthActionButton = New MetroFramework.Controls.MetroButton()
        Me.SecondPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.FirstPlainCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.EighthCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.FifthCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.SixthOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SeventhOptionCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.MainTabControl.SuspendLayout()
        Me._tabPage4.SuspendLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabPage1.SuspendLayout()
        Me._docMatchGroup.SuspendLayout()
        Me._bindDocTypeGroup.SuspendLayout()
        Me._roleTab.SuspendLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._promptPrintTab.SuspendLayout()
        Me.FirstGroupBox.SuspendLayout()
        CType(Me.SecondCountSpinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._groupBox4.SuspendLayout()
        CType(Me.CountSpinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._groupBox5.SuspendLayout()
        Me._groupBox3.SuspendLayout()
        Me._featureTab.SuspendLayout()
        Me._lockExpTab.SuspendLayout()
        Me.NotesTab.SuspendLayout()
        Me._queryTab.SuspendLayout()
        Me._groupBox6.SuspendLayout()
        Me._tabPage8.SuspendLayout()
        Me._groupBox7.SuspendLayout()
        Me._groupBox8.SuspendLayout()
        Me.DetailsTab.SuspendLayout()
        Me.FourthGroupBox.SuspendLayout()
        Me.ThirdGroupBox.SuspendLayout()
        Me.SecondGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'SecondaryButton
        '
        Me.SecondaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondaryButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SecondaryButton.Location = New System.Drawing.Point(523, 647)
        Me.SecondaryButton.Name = "btnCancel"
        Me.SecondaryButton.Size = New System.Drawing.Size(75, 25)
        Me.SecondaryButton.TabIndex = 1
        Me.SecondaryButton.Tag = "R2"
        Me.SecondaryButton.Text = "取消R2"
        Me.SecondaryButton.UseSelectable = True
        '
        'PrimaryButton
        '
        Me.PrimaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrimaryButton.Location = New System.Drawing.Point(442, 647)
        Me.PrimaryButton.Name = "btnOK"
        Me.PrimaryButton.Size = New System.Drawing.Size(75, 25)
        Me.PrimaryButton.TabIndex = 0
        Me.PrimaryButton.Tag = "R1"
        Me.PrimaryButton.Text = "确定R1"
        Me.PrimaryButton.UseSelectable = True
        '
        'MainTabControl
        '
        Me.MainTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabControl.Controls.Add(Me._tabPage4)
        Me.MainTabControl.Controls.Add(Me._tabPage1)
        Me.MainTabControl.Controls.Add(Me._roleTab)
        Me.MainTabControl.Controls.Add(Me._promptPrintTab)
        Me.MainTabControl.Controls.Add(Me._featureTab)
        Me.MainTabControl.Controls.Add(Me._lockExpTab)
        Me.MainTabControl.Controls.Add(Me.NotesTab)
        Me.MainTabControl.Controls.Add(Me._queryTab)
        Me.MainTabControl.Controls.Add(Me._tabPage8)
        Me.MainTabControl.Controls.Add(Me.DetailsTab)
        Me.MainTabControl.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.MainTabControl.Location = New System.Drawing.Point(11, 42)
        Me.MainTabControl.Name = "TabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(587, 599)
        Me.MainTabControl.TabIndex = 1
        Me.MainTabControl.Tag = "48700"
        '
        '_tabPage4
        '
        Me._tabPage4.BackColor = System.Drawing.Color.White
        Me._tabPage4.Controls.Add(Me.FourthActionButton)
        Me._tabPage4.Controls.Add(Me.LogoPicture)
        Me._tabPage4.Controls.Add(Me.ThirdActionButton)
        Me._tabPage4.Controls.Add(Me.ThirteenthOptionCheckBox)
        Me._tabPage4.Controls.Add(Me.ToggleCheckBox18)
        Me._tabPage4.Controls.Add(Me.ToggleCheckBox19)
        Me._tabPage4.Controls.Add(Me.ActionButton01)
        Me._tabPage4.Controls.Add(Me.PrimaryLabel)
        Me._tabPage4.Controls.Add(Me.SecondaryLabel)
        Me._tabPage4.Controls.Add(Me.TertiaryLabel)
        Me._tabPage4.Controls.Add(Me.QuaternaryLabel)
        Me._tabPage4.Controls.Add(Me._label4)
        Me._tabPage4.Controls.Add(Me._label5)
        Me._tabPage4.Controls.Add(Me._label6)
        Me._tabPage4.Controls.Add(Me._label7)
        Me._tabPage4.Controls.Add(Me.PrimaryTextBox)
        Me._tabPage4.Controls.Add(Me.FilteredTextBox)
        Me._tabPage4.Controls.Add(Me.SecondaryFilteredTextBox)
        Me._tabPage4.Controls.Add(Me.SeventhCaptionLabel)
        Me._tabPage4.Controls.Add(Me.lblMarkTmpClassic)
        Me._tabPage4.Controls.Add(Me._label2)
        Me._tabPage4.Controls.Add(Me._label3)
        Me._tabPage4.Location = New System.Drawing.Point(4, 26)
        Me._tabPage4.Name = "tpgBaseAttr"
        Me._tabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me._tabPage4.Size = New System.Drawing.Size(579, 569)
        Me._tabPage4.TabIndex = 0
        Me._tabPage4.Tag = "48701"
        Me._tabPage4.Text = "基本信息R48701"
        '
        'FourthActionButton
        '
        Me.FourthActionButton.Location = New System.Drawing.Point(214, 160)
        Me.FourthActionButton.Name = "btnClearLogo"
        Me.FourthActionButton.Size = New System.Drawing.Size(32, 25)
        Me.FourthActionButton.TabIndex = 88
        Me.FourthActionButton.Text = "x"
        Me.FourthActionButton.UseSelectable = True
        '
        'LogoPicture
        '
        Me.LogoPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LogoPicture.Location = New System.Drawing.Point(114, 129)
        Me.LogoPicture.Name = "picLogo"
        Me.LogoPicture.Size = New System.Drawing.Size(56, 56)
        Me.LogoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoPicture.TabIndex = 40
        Me.LogoPicture.TabStop = False
        '
        'ThirdActionButton
        '
        Me.ThirdActionButton.Location = New System.Drawing.Point(176, 160)
        Me.ThirdActionButton.Name = "btnSelFile"
        Me.ThirdActionButton.Size = New System.Drawing.Size(32, 25)
        Me.ThirdActionButton.TabIndex = 39
        Me.ThirdActionButton.Text = "..."
        Me.ThirdActionButton.UseSelectable = True
        '
        'ThirteenthOptionCheckBox
        '
        Me.ThirteenthOptionCheckBox.AutoSize = True
        Me.ThirteenthOptionCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.ThirteenthOptionCheckBox.Location = New System.Drawing.Point(152, 252)
        Me.ThirteenthOptionCheckBox.Name = "chkQryClosePromptSave"
        Me.ThirteenthOptionCheckBox.Size = New System.Drawing.Size(108, 17)
        Me.ThirteenthOptionCheckBox.TabIndex = 19
        Me.ThirteenthOptionCheckBox.Tag = "48848"
        Me.ThirteenthOptionCheckBox.Text = "关闭时提示保存"
        Me.ThirteenthOptionCheckBox.UseSelectable = True
        '
        'ToggleCheckBox18
        '
        Me.ToggleCheckBox18.AutoSize = True
        Me.ToggleCheckBox18.BackColor = System.Drawing.Color.Transparent
        Me.ToggleCheckBox18.Location = New System.Drawing.Point(132, 229)
        Me.ToggleCheckBox18.Name = "rboSaveToLocal"
        Me.ToggleCheckBox18.Size = New System.Drawing.Size(219, 17)
        Me.ToggleCheckBox18.TabIndex = 18
        Me.ToggleCheckBox18.Tag = "48715"
        Me.ToggleCheckBox18.Text = "允许保存为本地文件(未实现)R48715"
        Me.ToggleCheckBox18.UseSelectable = True
        '
        'ToggleCheckBox19
        '
        Me.ToggleCheckBox19.AutoSize = True
        Me.ToggleCheckBox19.BackColor = System.Drawing.Color.Transparent
        Me.ToggleCheckBox19.Location = New System.Drawing.Point(114, 204)
        Me.ToggleCheckBox19.Name = "rboQryOnly"
        Me.ToggleCheckBox19.Size = New System.Drawing.Size(235, 17)
        Me.ToggleCheckBox19.TabIndex = 17
        Me.ToggleCheckBox19.Tag = "48714"
        Me.ToggleCheckBox19.Text = "本模板只用做查询，不保存数据R48714"
        Me.ToggleCheckBox19.UseSelectable = True
        '
        'ActionButton01
        '
        Me.ActionButton01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ActionButton01.Location = New System.Drawing.Point(479, 98)
        Me.ActionButton01.Name = "btnClass"
        Me.ActionButton01.Size = New System.Drawing.Size(31, 25)
        Me.ActionButton01.TabIndex = 16
        Me.ActionButton01.Text = "..."
        Me.ActionButton01.UseSelectable = True
        '
        'PrimaryLabel
        '
        Me.PrimaryLabel.BackColor = System.Drawing.Color.Transparent
        Me.PrimaryLabel.Location = New System.Drawing.Point(114, 371)
        Me.PrimaryLabel.Name = "lblCrtTime"
        Me.PrimaryLabel.Size = New System.Drawing.Size(308, 20)
        Me.PrimaryLabel.TabIndex = 15
        '
        'SecondaryLabel
        '
        Me.SecondaryLabel.BackColor = System.Drawing.Color.Transparent
        Me.SecondaryLabel.Location = New System.Drawing.Point(114, 341)
        Me.SecondaryLabel.Name = "lblCreator"
        Me.SecondaryLabel.Size = New System.Drawing.Size(308, 20)
        Me.SecondaryLabel.TabIndex = 14
        '
        'TertiaryLabel
        '
        Me.TertiaryLabel.BackColor = System.Drawing.Color.Transparent
        Me.TertiaryLabel.Location = New System.Drawing.Point(114, 311)
        Me.TertiaryLabel.Name = "lblLstUptTime"
        Me.TertiaryLabel.Size = New System.Drawing.Size(308, 20)
        Me.TertiaryLabel.TabIndex = 13
        '
        'QuaternaryLabel
        '
        Me.QuaternaryLabel.BackColor = System.Drawing.Color.Transparent
        Me.QuaternaryLabel.Location = New System.Drawing.Point(114, 281)
        Me.QuaternaryLabel.Name = "lblLstUpt"
        Me.QuaternaryLabel.Size = New System.Drawing.Size(308, 20)
        Me.QuaternaryLabel.TabIndex = 12
        '
        '_label4
        '
        Me._label4.AutoSize = True
        Me._label4.BackColor = System.Drawing.Color.Transparent
        Me._label4.Location = New System.Drawing.Point(30, 371)
        Me._label4.Name = "lblMarkCreateTime"
        Me._label4.Size = New System.Drawing.Size(128, 20)
        Me._label4.TabIndex = 11
        Me._label4.Tag = "48719"
        Me._label4.Text = "创建时间：R48719"
        '
        '_label5
        '
        Me._label5.AutoSize = True
        Me._label5.BackColor = System.Drawing.Color.Transparent
        Me._label5.Location = New System.Drawing.Point(30, 341)
        Me._label5.Name = "lblMarkCreator"
        Me._label5.Size = New System.Drawing.Size(114, 20)
        Me._label5.TabIndex = 10
        Me._label5.Tag = "48718"
        Me._label5.Text = "创建人：R48718"
        '
        '_label6
        '
        Me._label6.AutoSize = True
        Me._label6.BackColor = System.Drawing.Color.Transparent
        Me._label6.Location = New System.Drawing.Point(30, 311)
        Me._label6.Name = "lblMarkLstUptTime"
        Me._label6.Size = New System.Drawing.Size(128, 20)
        Me._label6.TabIndex = 9
        Me._label6.Tag = "48717"
        Me._label6.Text = "修改时间：R48717"
        '
        '_label7
        '
        Me._label7.AutoSize = True
        Me._label7.BackColor = System.Drawing.Color.Transparent
        Me._label7.Location = New System.Drawing.Point(30, 281)
        Me._label7.Name = "lblMarkLstUpt"
        Me._label7.Size = New System.Drawing.Size(128, 20)
        Me._label7.TabIndex = 8
        Me._label7.Tag = "48716"
        Me._label7.Text = "上次修改：R48716"
        '
        'PrimaryTextBox
        '
        Me.PrimaryTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.PrimaryTextBox.CustomButton.Image = Nothing
        Me.PrimaryTextBox.CustomButton.Location = New System.Drawing.Point(335, 1)
        Me.PrimaryTextBox.CustomButton.Name = ""
        Me.PrimaryTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.PrimaryTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.PrimaryTextBox.CustomButton.TabIndex = 1
        Me.PrimaryTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.PrimaryTextBox.CustomButton.UseSelectable = True
        Me.PrimaryTextBox.CustomButton.Visible = False
        Me.PrimaryTextBox.Lines = New String(-1) {}
        Me.PrimaryTextBox.Location = New System.Drawing.Point(114, 98)
        Me.PrimaryTextBox.MaxLength = 32767
        Me.PrimaryTextBox.Name = "txtSort"
        Me.PrimaryTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PrimaryTextBox.ReadOnly = True
        Me.PrimaryTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.PrimaryTextBox.SelectedText = ""
        Me.PrimaryTextBox.SelectionLength = 0
        Me.PrimaryTextBox.SelectionStart = 0
        Me.PrimaryTextBox.ShortcutsEnabled = True
        Me.PrimaryTextBox.Size = New System.Drawing.Size(359, 25)
        Me.PrimaryTextBox.TabIndex = 5
        Me.PrimaryTextBox.UseSelectable = True
        Me.PrimaryTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.PrimaryTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.PrimaryTextBox.WordWrap = True
        '
        'FilteredTextBox
        '
        Me.FilteredTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.FilteredTextBox.CustomButton.Image = Nothing
        Me.FilteredTextBox.CustomButton.Location = New System.Drawing.Point(335, 1)
        Me.FilteredTextBox.CustomButton.Name = ""
        Me.FilteredTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.FilteredTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FilteredTextBox.CustomButton.TabIndex = 1
        Me.FilteredTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FilteredTextBox.CustomButton.UseSelectable = True
        Me.FilteredTextBox.CustomButton.Visible = False
        Me.FilteredTextBox.Lines = New String(-1) {}
        Me.FilteredTextBox.Location = New System.Drawing.Point(114, 64)
        Me.FilteredTextBox.MaxLength = 32767
        Me.FilteredTextBox.Name = "txtName"
        Me.FilteredTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FilteredTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FilteredTextBox.SelectedText = ""
        Me.FilteredTextBox.SelectionLength = 0
        Me.FilteredTextBox.SelectionStart = 0
        Me.FilteredTextBox.ShortcutsEnabled = True
        Me.FilteredTextBox.Size = New System.Drawing.Size(359, 25)
        Me.FilteredTextBox.TabIndex = 4
        Me.FilteredTextBox.UseSelectable = True
        Me.FilteredTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FilteredTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FilteredTextBox.WordWrap = True
        '
        'SecondaryFilteredTextBox
        '
        Me.SecondaryFilteredTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.SecondaryFilteredTextBox.CustomButton.Image = Nothing
        Me.SecondaryFilteredTextBox.CustomButton.Location = New System.Drawing.Point(335, 1)
        Me.SecondaryFilteredTextBox.CustomButton.Name = ""
        Me.SecondaryFilteredTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.SecondaryFilteredTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SecondaryFilteredTextBox.CustomButton.TabIndex = 1
        Me.SecondaryFilteredTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SecondaryFilteredTextBox.CustomButton.UseSelectable = True
        Me.SecondaryFilteredTextBox.CustomButton.Visible = False
        Me.SecondaryFilteredTextBox.Lines = New String(-1) {}
        Me.SecondaryFilteredTextBox.Location = New System.Drawing.Point(114, 34)
        Me.SecondaryFilteredTextBox.MaxLength = 32767
        Me.SecondaryFilteredTextBox.Name = "txtNum"
        Me.SecondaryFilteredTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SecondaryFilteredTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SecondaryFilteredTextBox.SelectedText = ""
        Me.SecondaryFilteredTextBox.SelectionLength = 0
        Me.SecondaryFilteredTextBox.SelectionStart = 0
        Me.SecondaryFilteredTextBox.ShortcutsEnabled = True
        Me.SecondaryFilteredTextBox.Size = New System.Drawing.Size(359, 25)
        Me.SecondaryFilteredTextBox.TabIndex = 3
        Me.SecondaryFilteredTextBox.UseSelectable = True
        Me.SecondaryFilteredTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SecondaryFilteredTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.SecondaryFilteredTextBox.WordWrap = True
        '
        'SeventhCaptionLabel
        '
        Me.SeventhCaptionLabel.AutoSize = True
        Me.SeventhCaptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.SeventhCaptionLabel.Location = New System.Drawing.Point(30, 129)
        Me.SeventhCaptionLabel.Name = "MetroLabel5"
        Me.SeventhCaptionLabel.Size = New System.Drawing.Size(51, 20)
        Me.SeventhCaptionLabel.TabIndex = 2
        Me.SeventhCaptionLabel.Tag = "59114"
        Me.SeventhCaptionLabel.Text = "图标："
        '
        'lblMarkTmpClassic
        '
        Me.lblMarkTmpClassic.AutoSize = True
        Me.lblMarkTmpClassic.BackColor = System.Drawing.Color.Transparent
        Me.lblMarkTmpClassic.Location = New System.Drawing.Point(30, 100)
        Me.lblMarkTmpClassic.Name = "lblMarkTmpClassic"
        Me.lblMarkTmpClassic.Size = New System.Drawing.Size(128, 20)
        Me.lblMarkTmpClassic.TabIndex = 2
        Me.lblMarkTmpClassic.Tag = "48712"
        Me.lblMarkTmpClassic.Text = "模板分类：R48712"
        '
        '_label2
        '
        Me._label2.AutoSize = True
        Me._label2.BackColor = System.Drawing.Color.Transparent
        Me._label2.Location = New System.Drawing.Point(30, 66)
        Me._label2.Name = "lblMarkTmpName"
        Me._label2.Size = New System.Drawing.Size(128, 20)
        Me._label2.TabIndex = 1
        Me._label2.Tag = "48711"
        Me._label2.Text = "模板名称：R48711"
        '
        '_label3
        '
        Me._label3.AutoSize = True
        Me._label3.BackColor = System.Drawing.Color.Transparent
        Me._label3.Location = New System.Drawing.Point(30, 36)
        Me._label3.Name = "lblMarkTmpNum"
        Me._label3.Size = New System.Drawing.Size(128, 20)
        Me._label3.TabIndex = 0
        Me._label3.Tag = "48710"
        Me._label3.Text = "模板编号：R48710"
        '
        '_tabPage1
        '
        Me._tabPage1.BackColor = System.Drawing.Color.White
        Me._tabPage1.Controls.Add(Me.ToggleCheckBox20)
        Me._tabPage1.Controls.Add(Me._docMatchGroup)
        Me._tabPage1.Controls.Add(Me._bindDocTypeGroup)
        Me._tabPage1.Location = New System.Drawing.Point(4, 26)
        Me._tabPage1.Name = "tpgFormAttr"
        Me._tabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me._tabPage1.Size = New System.Drawing.Size(579, 569)
        Me._tabPage1.TabIndex = 1
        Me._tabPage1.Tag = "48702"
        Me._tabPage1.Text = "CAD表单属性R48702"
        '
        'ToggleCheckBox20
        '
        Me.ToggleCheckBox20.AutoSize = True
        Me.ToggleCheckBox20.Location = New System.Drawing.Point(18, 21)
        Me.ToggleCheckBox20.Name = "rboIsCAX"
        Me.ToggleCheckBox20.Size = New System.Drawing.Size(128, 17)
        Me.ToggleCheckBox20.TabIndex = 3
        Me.ToggleCheckBox20.Tag = "48713"
        Me.ToggleCheckBox20.Text = "是CAD表单R48713"
        Me.ToggleCheckBox20.UseSelectable = True
        '
        '_docMatchGroup
        '
        Me._docMatchGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._docMatchGroup.Controls.Add(Me.ChoiceRadioButton11)
        Me._docMatchGroup.Controls.Add(Me.PrimaryRadioButton)
        Me._docMatchGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._docMatchGroup.Location = New System.Drawing.Point(18, 226)
        Me._docMatchGroup.Name = "grpFormDocMatch"
        Me._docMatchGroup.Size = New System.Drawing.Size(541, 107)
        Me._docMatchGroup.TabIndex = 2
        Me._docMatchGroup.TabStop = False
        Me._docMatchGroup.Tag = "48736"
        Me._docMatchGroup.Text = "表单和文档如何匹配R48736"
        '
        'ChoiceRadioButton11
        '
        Me.ChoiceRadioButton11.AutoSize = True
        Me.ChoiceRadioButton11.Location = New System.Drawing.Point(29, 60)
        Me.ChoiceRadioButton11.Name = "rboVer"
        Me.ChoiceRadioButton11.Size = New System.Drawing.Size(163, 17)
        Me.ChoiceRadioButton11.TabIndex = 1
        Me.ChoiceRadioButton11.TabStop = True
        Me.ChoiceRadioButton11.Tag = "48738"
        Me.ChoiceRadioButton11.Text = "每个版本一份表单R48738"
        Me.ChoiceRadioButton11.UseSelectable = True
        '
        'PrimaryRadioButton
        '
        Me.PrimaryRadioButton.AutoSize = True
        Me.PrimaryRadioButton.Location = New System.Drawing.Point(29, 37)
        Me.PrimaryRadioButton.Name = "rboDoc"
        Me.PrimaryRadioButton.Size = New System.Drawing.Size(271, 17)
        Me.PrimaryRadioButton.TabIndex = 0
        Me.PrimaryRadioButton.TabStop = True
        Me.PrimaryRadioButton.Tag = "48737"
        Me.PrimaryRadioButton.Text = "每个文档一份表单，始终对应最新版本R48737"
        Me.PrimaryRadioButton.UseSelectable = True
        '
        '_bindDocTypeGroup
        '
        Me._bindDocTypeGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._bindDocTypeGroup.Controls.Add(Me.StatusLabel)
        Me._bindDocTypeGroup.Controls.Add(Me.PrimaryCheckBox)
        Me._bindDocTypeGroup.Controls.Add(Me.SecondaryCheckBox)
        Me._bindDocTypeGroup.Controls.Add(Me.TertiaryCheckBox)
        Me._bindDocTypeGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._bindDocTypeGroup.Location = New System.Drawing.Point(18, 58)
        Me._bindDocTypeGroup.Name = "grpCaxTypes"
        Me._bindDocTypeGroup.Size = New System.Drawing.Size(541, 152)
        Me._bindDocTypeGroup.TabIndex = 0
        Me._bindDocTypeGroup.TabStop = False
        Me._bindDocTypeGroup.Tag = "48720"
        Me._bindDocTypeGroup.Text = "挂钩CAD软件R48720"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Location = New System.Drawing.Point(27, 29)
        Me.StatusLabel.Name = "Label1"
        Me.StatusLabel.Size = New System.Drawing.Size(333, 20)
        Me.StatusLabel.TabIndex = 3
        Me.StatusLabel.Tag = "48838"
        Me.StatusLabel.Text = "以下打勾的CAD文档提交时，需同步填报本模板表单"
        '
        'PrimaryCheckBox
        '
        Me.PrimaryCheckBox.AutoSize = True
        Me.PrimaryCheckBox.Location = New System.Drawing.Point(29, 100)
        Me.PrimaryCheckBox.Name = "chkSolidWork"
        Me.PrimaryCheckBox.Size = New System.Drawing.Size(91, 17)
        Me.PrimaryCheckBox.TabIndex = 2
        Me.PrimaryCheckBox.Tag = "R48835"
        Me.PrimaryCheckBox.Text = "SolidWorks"
        Me.PrimaryCheckBox.UseSelectable = True
        '
        'SecondaryCheckBox
        '
        Me.SecondaryCheckBox.AutoSize = True
        Me.SecondaryCheckBox.Location = New System.Drawing.Point(29, 77)
        Me.SecondaryCheckBox.Name = "chkProE"
        Me.SecondaryCheckBox.Size = New System.Drawing.Size(100, 17)
        Me.SecondaryCheckBox.TabIndex = 1
        Me.SecondaryCheckBox.Tag = "R48834"
        Me.SecondaryCheckBox.Text = "Pro/Engineer"
        Me.SecondaryCheckBox.UseSelectable = True
        '
        'TertiaryCheckBox
        '
        Me.TertiaryCheckBox.AutoSize = True
        Me.TertiaryCheckBox.Location = New System.Drawing.Point(29, 54)
        Me.TertiaryCheckBox.Name = "chkAutoCAD"
        Me.TertiaryCheckBox.Size = New System.Drawing.Size(76, 17)
        Me.TertiaryCheckBox.TabIndex = 0
        Me.TertiaryCheckBox.Tag = "R48721"
        Me.TertiaryCheckBox.Text = "AutoCAD"
        Me.TertiaryCheckBox.UseSelectable = True
        '
        '_roleTab
        '
        Me._roleTab.BackColor = System.Drawing.Color.White
        Me._roleTab.Controls.Add(Me.FirstActionButton)
        Me._roleTab.Controls.Add(Me.DataGrid)
        Me._roleTab.Controls.Add(Me.TertiaryButton)
        Me._roleTab.Controls.Add(Me.QuaternaryButton)
        Me._roleTab.Controls.Add(Me.QuinaryButton)
        Me._roleTab.Controls.Add(Me.SenaryButton)
        Me._roleTab.Controls.Add(Me.SeptenaryButton)
        Me._roleTab.Controls.Add(Me.OctonaryButton)
        Me._roleTab.Controls.Add(Me._label8)
        Me._roleTab.Location = New System.Drawing.Point(4, 26)
        Me._roleTab.Name = "tpgTMPAuth"
        Me._roleTab.Padding = New System.Windows.Forms.Padding(3)
        Me._roleTab.Size = New System.Drawing.Size(579, 569)
        Me._roleTab.TabIndex = 2
        Me._roleTab.Tag = "48703"
        Me._roleTab.Text = "模板权限R48703"
        '
        'FirstActionButton
        '
        Me.FirstActionButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FirstActionButton.Location = New System.Drawing.Point(184, 522)
        Me.FirstActionButton.Name = "btnCpyAuthToOther"
        Me.FirstActionButton.Size = New System.Drawing.Size(162, 25)
        Me.FirstActionButton.TabIndex = 11
        Me.FirstActionButton.Tag = "59101"
        Me.FirstActionButton.Text = "将权限复制到其他模板..."
        Me.FirstActionButton.UseSelectable = True
        '
        'DataGrid
        '
        Me.DataGrid.AllowUserToAddRows = False
        Me.DataGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DataGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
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
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid.CtrlShiftSelectMode = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGrid.GridColor = System.Drawing.SystemColors.Control
        Me.DataGrid.ImageValue = Nothing
        Me.DataGrid.Location = New System.Drawing.Point(16, 31)
        Me.DataGrid.MultiSelect = False
        Me.DataGrid.MultiSelectChecked = False
        Me.DataGrid.Name = "GrdAuth"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DataGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGrid.RowHeadersVisible = False
        Me.DataGrid.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.DataGrid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGrid.RowTemplate.Height = 23
        Me.DataGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid.Size = New System.Drawing.Size(458, 485)
        Me.DataGrid.TabIndex = 10
        Me.DataGrid.Value = Nothing
        Me.DataGrid.ValueIsIcon = False
        '
        'TertiaryButton
        '
        Me.TertiaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TertiaryButton.Location = New System.Drawing.Point(16, 522)
        Me.TertiaryButton.Name = "btnCpyAuth"
        Me.TertiaryButton.Size = New System.Drawing.Size(162, 25)
        Me.TertiaryButton.TabIndex = 9
        Me.TertiaryButton.Tag = "48742"
        Me.TertiaryButton.Text = "从其它模板复制权限...R48742"
        Me.TertiaryButton.UseSelectable = True
        '
        'QuaternaryButton
        '
        Me.QuaternaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QuaternaryButton.Location = New System.Drawing.Point(480, 460)
        Me.QuaternaryButton.Name = "btnDsnAuth"
        Me.QuaternaryButton.Size = New System.Drawing.Size(84, 25)
        Me.QuaternaryButton.TabIndex = 8
        Me.QuaternaryButton.Tag = "48503"
        Me.QuaternaryButton.Text = "设计权限R48503"
        Me.QuaternaryButton.UseSelectable = True
        '
        'QuinaryButton
        '
        Me.QuinaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.QuinaryButton.Location = New System.Drawing.Point(480, 491)
        Me.QuinaryButton.Name = "btnAdvAuth"
        Me.QuinaryButton.Size = New System.Drawing.Size(84, 25)
        Me.QuinaryButton.TabIndex = 7
        Me.QuinaryButton.Tag = "48741"
        Me.QuinaryButton.Text = "高级权限R48741"
        Me.QuinaryButton.UseSelectable = True
        '
        'SenaryButton
        '
        Me.SenaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SenaryButton.Location = New System.Drawing.Point(480, 89)
        Me.SenaryButton.Name = "btnDelItem"
        Me.SenaryButton.Size = New System.Drawing.Size(84, 25)
        Me.SenaryButton.TabIndex = 6
        Me.SenaryButton.Tag = "52923"
        Me.SenaryButton.Text = "删除项目R52923"
        Me.SenaryButton.UseSelectable = True
        '
        'SeptenaryButton
        '
        Me.SeptenaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeptenaryButton.Location = New System.Drawing.Point(480, 60)
        Me.SeptenaryButton.Name = "btnAddUser"
        Me.SeptenaryButton.Size = New System.Drawing.Size(84, 25)
        Me.SeptenaryButton.TabIndex = 5
        Me.SeptenaryButton.Tag = "52992"
        Me.SeptenaryButton.Text = "添加用户R52992"
        Me.SeptenaryButton.UseSelectable = True
        '
        'OctonaryButton
        '
        Me.OctonaryButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OctonaryButton.Location = New System.Drawing.Point(480, 31)
        Me.OctonaryButton.Name = "btnAddRole"
        Me.OctonaryButton.Size = New System.Drawing.Size(84, 25)
        Me.OctonaryButton.TabIndex = 4
        Me.OctonaryButton.Tag = "52922"
        Me.OctonaryButton.Text = "添加角色R52922"
        Me.OctonaryButton.UseSelectable = True
        '
        '_label8
        '
        Me._label8.AutoSize = True
        Me._label8.Location = New System.Drawing.Point(16, 8)
        Me._label8.Name = "lblMarkAuthUsrOrRole"
        Me._label8.Size = New System.Drawing.Size(296, 20)
        Me._label8.TabIndex = 0
        Me._label8.Tag = "48740"
        Me._label8.Text = "以下为有权填报此模板的用户或角色：R48740"
        '
        '_promptPrintTab
        '
        Me._promptPrintTab.BackColor = System.Drawing.Color.White
        Me._promptPrintTab.Controls.Add(Me.FirstGroupBox)
        Me._promptPrintTab.Controls.Add(Me._groupBox4)
        Me._promptPrintTab.Controls.Add(Me._groupBox5)
        Me._promptPrintTab.Controls.Add(Me._groupBox3)
        Me._promptPrintTab.Location = New System.Drawing.Point(4, 26)
        Me._promptPrintTab.Name = "tpgPushAuth"
        Me._promptPrintTab.Size = New System.Drawing.Size(579, 569)
        Me._promptPrintTab.TabIndex = 3
        Me._promptPrintTab.Tag = "48704"
        Me._promptPrintTab.Text = "填报设置R48704"
        '
        'FirstGroupBox
        '
        Me.FirstGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.FirstGroupBox.Controls.Add(Me.SecondCountSpinner)
        Me.FirstGroupBox.Controls.Add(Me.FourthCaptionLabel)
        Me.FirstGroupBox.Controls.Add(Me.ThirdCaptionLabel)
        Me.FirstGroupBox.Controls.Add(Me.NoEditComboBox)
        Me.FirstGroupBox.Controls.Add(Me.TwelfthOptionCheckBox)
        Me.FirstGroupBox.Controls.Add(Me.SecondOptionCheckBox)
        Me.FirstGroupBox.Controls.Add(Me.ThirdOptionCheckBox)
        Me.FirstGroupBox.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FirstGroupBox.Location = New System.Drawing.Point(263, 356)
        Me.FirstGroupBox.Name = "grpPrint"
        Me.FirstGroupBox.Size = New System.Drawing.Size(304, 206)
        Me.FirstGroupBox.TabIndex = 3
        Me.FirstGroupBox.TabStop = False
        Me.FirstGroupBox.Tag = "R48774"
        Me.FirstGroupBox.Text = "打印设置"
        '
        'SecondCountSpinner
        '
        Me.SecondCountSpinner.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SecondCountSpinner.Location = New System.Drawing.Point(94, 111)
        Me.SecondCountSpinner.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.SecondCountSpinner.Name = "txtPrintTimes"
        Me.SecondCountSpinner.Size = New System.Drawing.Size(54, 23)
        Me.SecondCountSpinner.TabIndex = 54
        '
        'FourthCaptionLabel
        '
        Me.FourthCaptionLabel.AutoSize = True
        Me.FourthCaptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.FourthCaptionLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.FourthCaptionLabel.Location = New System.Drawing.Point(157, 114)
        Me.FourthCaptionLabel.Name = "MetroLabel2"
        Me.FourthCaptionLabel.Size = New System.Drawing.Size(127, 17)
        Me.FourthCaptionLabel.TabIndex = 14
        Me.FourthCaptionLabel.Tag = "48847"
        Me.FourthCaptionLabel.Text = "次 （0表示不作限制）"
        '
        'ThirdCaptionLabel
        '
        Me.ThirdCaptionLabel.AutoSize = True
        Me.ThirdCaptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.ThirdCaptionLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.ThirdCaptionLabel.Location = New System.Drawing.Point(17, 114)
        Me.ThirdCaptionLabel.Name = "MetroLabel1"
        Me.ThirdCaptionLabel.Size = New System.Drawing.Size(56, 17)
        Me.ThirdCaptionLabel.TabIndex = 12
        Me.ThirdCaptionLabel.Tag = "48846"
        Me.ThirdCaptionLabel.Text = "最多打印"
        '
        'NoEditComboBox
        '
        Me.NoEditComboBox.DisplayMember = "text"
        Me.NoEditComboBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.NoEditComboBox.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.NoEditComboBox.FormattingEnabled = True
        Me.NoEditComboBox.ItemData = Nothing
        Me.NoEditComboBox.ItemHeight = 19
        Me.NoEditComboBox.Location = New System.Drawing.Point(40, 37)
        Me.NoEditComboBox.Name = "cboPntItem"
        Me.NoEditComboBox.Size = New System.Drawing.Size(258, 25)
        Me.NoEditComboBox.TabIndex = 11
        Me.NoEditComboBox.UseSelectable = True
        Me.NoEditComboBox.ValueMember = "item"
        '
        'TwelfthOptionCheckBox
        '
        Me.TwelfthOptionCheckBox.AutoSize = True
        Me.TwelfthOptionCheckBox.Location = New System.Drawing.Point(21, 86)
        Me.TwelfthOptionCheckBox.Name = "chkUseWfPrintRead"
        Me.TwelfthOptionCheckBox.Size = New System.Drawing.Size(192, 17)
        Me.TwelfthOptionCheckBox.TabIndex = 10
        Me.TwelfthOptionCheckBox.Tag = "48845"
        Me.TwelfthOptionCheckBox.Text = "查看时使用工作流任务打印权限"
        Me.TwelfthOptionCheckBox.UseSelectable = True
        '
        'SecondOptionCheckBox
        '
        Me.SecondOptionCheckBox.AutoSize = True
        Me.SecondOptionCheckBox.Location = New System.Drawing.Point(21, 65)
        Me.SecondOptionCheckBox.Name = "chkFbnPntBfSv"
        Me.SecondOptionCheckBox.Size = New System.Drawing.Size(151, 17)
        Me.SecondOptionCheckBox.TabIndex = 10
        Me.SecondOptionCheckBox.Tag = "48772"
        Me.SecondOptionCheckBox.Text = "未保存禁止打印R48772"
        Me.SecondOptionCheckBox.UseSelectable = True
        '
        'ThirdOptionCheckBox
        '
        Me.ThirdOptionCheckBox.AutoSize = True
        Me.ThirdOptionCheckBox.Checked = True
        Me.ThirdOptionCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ThirdOptionCheckBox.Location = New System.Drawing.Point(21, 19)
        Me.ThirdOptionCheckBox.Name = "chkSuccSvPntTip"
        Me.ThirdOptionCheckBox.Size = New System.Drawing.Size(175, 17)
        Me.ThirdOptionCheckBox.TabIndex = 9
        Me.ThirdOptionCheckBox.Tag = "48771"
        Me.ThirdOptionCheckBox.Text = "保存成功后提示打印R48771"
        Me.ThirdOptionCheckBox.UseSelectable = True
        '
        '_groupBox4
        '
        Me._groupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._groupBox4.BackColor = System.Drawing.Color.Transparent
        Me._groupBox4.Controls.Add(Me.SixthPlainCheckBox)
        Me._groupBox4.Controls.Add(Me.EighteenthOptionCheckBox)
        Me._groupBox4.Controls.Add(Me.EleventhOptionCheckBox)
        Me._groupBox4.Controls.Add(Me.SecondCaptionLabel)
        Me._groupBox4.Controls.Add(Me.FirstCaptionLabel)
        Me._groupBox4.Controls.Add(Me.CountSpinner)
        Me._groupBox4.Controls.Add(Me.SecondComboBox)
        Me._groupBox4.Controls.Add(Me.TenthOptionCheckBox)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox22)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox21)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox14)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox08)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox09)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox10)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox11)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox12)
        Me._groupBox4.Controls.Add(Me.ToggleCheckBox13)
        Me._groupBox4.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox4.Location = New System.Drawing.Point(263, 11)
        Me._groupBox4.Name = "grpSetSave"
        Me._groupBox4.Size = New System.Drawing.Size(304, 346)
        Me._groupBox4.TabIndex = 2
        Me._groupBox4.TabStop = False
        Me._groupBox4.Tag = "48763"
        Me._groupBox4.Text = "保存设置R48763"
        '
        'SixthPlainCheckBox
        '
        Me.SixthPlainCheckBox.AutoSize = True
        Me.SixthPlainCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.SixthPlainCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SixthPlainCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SixthPlainCheckBox.Location = New System.Drawing.Point(40, 316)
        Me.SixthPlainCheckBox.Name = "chkLockSyncData"
        Me.SixthPlainCheckBox.Size = New System.Drawing.Size(180, 17)
        Me.SixthPlainCheckBox.TabIndex = 64
        Me.SixthPlainCheckBox.Tag = "48858"
        Me.SixthPlainCheckBox.Text = "其他人填写的数据同步时锁定"
        Me.SixthPlainCheckBox.UseSelectable = True
        '
        'EighteenthOptionCheckBox
        '
        Me.EighteenthOptionCheckBox.AutoSize = True
        Me.EighteenthOptionCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.EighteenthOptionCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.EighteenthOptionCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EighteenthOptionCheckBox.Location = New System.Drawing.Point(21, 293)
        Me.EighteenthOptionCheckBox.Name = "chkEnableShareDoc"
        Me.EighteenthOptionCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.EighteenthOptionCheckBox.TabIndex = 64
        Me.EighteenthOptionCheckBox.Tag = "48857"
        Me.EighteenthOptionCheckBox.Text = "允许多人共同修改"
        Me.EighteenthOptionCheckBox.UseSelectable = True
        '
        'EleventhOptionCheckBox
        '
        Me.EleventhOptionCheckBox.AutoSize = True
        Me.EleventhOptionCheckBox.Location = New System.Drawing.Point(40, 152)
        Me.EleventhOptionCheckBox.Name = "chkPromptNextSilent"
        Me.EleventhOptionCheckBox.Size = New System.Drawing.Size(108, 17)
        Me.EleventhOptionCheckBox.TabIndex = 10
        Me.EleventhOptionCheckBox.Tag = "48844"
        Me.EleventhOptionCheckBox.Text = "不提示直接填报"
        Me.EleventhOptionCheckBox.UseSelectable = True
        '
        'SecondCaptionLabel
        '
        Me.SecondCaptionLabel.AutoSize = True
        Me.SecondCaptionLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.SecondCaptionLabel.Location = New System.Drawing.Point(266, 265)
        Me.SecondCaptionLabel.Name = "Label2"
        Me.SecondCaptionLabel.Size = New System.Drawing.Size(32, 17)
        Me.SecondCaptionLabel.TabIndex = 55
        Me.SecondCaptionLabel.Tag = "R59105"
        Me.SecondCaptionLabel.Text = "一次"
        '
        'FirstCaptionLabel
        '
        Me.FirstCaptionLabel.AutoSize = True
        Me.FirstCaptionLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.FirstCaptionLabel.Location = New System.Drawing.Point(38, 265)
        Me.FirstCaptionLabel.Name = "Label4"
        Me.FirstCaptionLabel.Size = New System.Drawing.Size(80, 17)
        Me.FirstCaptionLabel.TabIndex = 54
        Me.FirstCaptionLabel.Tag = "R59104"
        Me.FirstCaptionLabel.Text = "执行频率：每"
        '
        'CountSpinner
        '
        Me.CountSpinner.Enabled = False
        Me.CountSpinner.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CountSpinner.Location = New System.Drawing.Point(134, 264)
        Me.CountSpinner.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.CountSpinner.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CountSpinner.Name = "txtInterval"
        Me.CountSpinner.Size = New System.Drawing.Size(54, 23)
        Me.CountSpinner.TabIndex = 53
        Me.CountSpinner.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'SecondComboBox
        '
        Me.SecondComboBox.DisplayMember = "text"
        Me.SecondComboBox.Enabled = False
        Me.SecondComboBox.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SecondComboBox.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.SecondComboBox.FormattingEnabled = True
        Me.SecondComboBox.ItemData = Nothing
        Me.SecondComboBox.ItemHeight = 19
        Me.SecondComboBox.Location = New System.Drawing.Point(194, 263)
        Me.SecondComboBox.Name = "cboInterval"
        Me.SecondComboBox.Size = New System.Drawing.Size(62, 25)
        Me.SecondComboBox.TabIndex = 52
        Me.SecondComboBox.UseSelectable = True
        Me.SecondComboBox.ValueMember = "item"
        '
        'TenthOptionCheckBox
        '
        Me.TenthOptionCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.TenthOptionCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TenthOptionCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenthOptionCheckBox.Location = New System.Drawing.Point(21, 243)
        Me.TenthOptionCheckBox.Name = "chkTimingSave"
        Me.TenthOptionCheckBox.Size = New System.Drawing.Size(243, 19)
        Me.TenthOptionCheckBox.TabIndex = 51
        Me.TenthOptionCheckBox.Tag = "R59108"
        Me.TenthOptionCheckBox.Text = "定时保存"
        Me.TenthOptionCheckBox.UseSelectable = True
        '
        'ToggleCheckBox22
        '
        Me.ToggleCheckBox22.AutoSize = True
        Me.ToggleCheckBox22.Enabled = False
        Me.ToggleCheckBox22.Location = New System.Drawing.Point(40, 86)
        Me.ToggleCheckBox22.Name = "chkIgnoreFile"
        Me.ToggleCheckBox22.Size = New System.Drawing.Size(233, 17)
        Me.ToggleCheckBox22.TabIndex = 11
        Me.ToggleCheckBox22.Tag = "25852"
        Me.ToggleCheckBox22.Text = "打开时，忽略服务器中的Excel文件副本"
        Me.ToggleCheckBox22.UseSelectable = True
        '
        'ToggleCheckBox21
        '
        Me.ToggleCheckBox21.AutoSize = True
        Me.ToggleCheckBox21.Location = New System.Drawing.Point(21, 221)
        Me.ToggleCheckBox21.Name = "chkNoPrompSave"
        Me.ToggleCheckBox21.Size = New System.Drawing.Size(163, 17)
        Me.ToggleCheckBox21.TabIndex = 10
        Me.ToggleCheckBox21.Tag = "R48836"
        Me.ToggleCheckBox21.Text = "保存成功后不提示R48836"
        Me.ToggleCheckBox21.UseSelectable = True
        '
        'ToggleCheckBox14
        '
        Me.ToggleCheckBox14.AutoSize = True
        Me.ToggleCheckBox14.Checked = True
        Me.ToggleCheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToggleCheckBox14.Location = New System.Drawing.Point(21, 130)
        Me.ToggleCheckBox14.Name = "chkPromptNext"
        Me.ToggleCheckBox14.Size = New System.Drawing.Size(175, 17)
        Me.ToggleCheckBox14.TabIndex = 9
        Me.ToggleCheckBox14.Tag = "48769"
        Me.ToggleCheckBox14.Text = "填报保存后是否继续R48769"
        Me.ToggleCheckBox14.UseSelectable = True
        '
        'ToggleCheckBox08
        '
        Me.ToggleCheckBox08.AutoSize = True
        Me.ToggleCheckBox08.Location = New System.Drawing.Point(21, 199)
        Me.ToggleCheckBox08.Name = "chkSvCpy"
        Me.ToggleCheckBox08.Size = New System.Drawing.Size(235, 17)
        Me.ToggleCheckBox08.TabIndex = 7
        Me.ToggleCheckBox08.Tag = "48773"
        Me.ToggleCheckBox08.Text = "保存本地副本时去除工作表保护R48773"
        Me.ToggleCheckBox08.UseSelectable = True
        '
        'ToggleCheckBox09
        '
        Me.ToggleCheckBox09.AutoSize = True
        Me.ToggleCheckBox09.Location = New System.Drawing.Point(21, 177)
        Me.ToggleCheckBox09.Name = "chkAftSvAutoClose"
        Me.ToggleCheckBox09.Size = New System.Drawing.Size(163, 17)
        Me.ToggleCheckBox09.TabIndex = 4
        Me.ToggleCheckBox09.Tag = "48770"
        Me.ToggleCheckBox09.Text = "保存后，自动关闭R48770"
        Me.ToggleCheckBox09.UseSelectable = True
        '
        'ToggleCheckBox10
        '
        Me.ToggleCheckBox10.AutoSize = True
        Me.ToggleCheckBox10.Location = New System.Drawing.Point(21, 108)
        Me.ToggleCheckBox10.Name = "chkOnSvPopWin"
        Me.ToggleCheckBox10.Size = New System.Drawing.Size(187, 17)
        Me.ToggleCheckBox10.TabIndex = 3
        Me.ToggleCheckBox10.Tag = "48768"
        Me.ToggleCheckBox10.Text = "保存时，弹出确认窗口R48768"
        Me.ToggleCheckBox10.UseSelectable = True
        '
        'ToggleCheckBox11
        '
        Me.ToggleCheckBox11.AutoSize = True
        Me.ToggleCheckBox11.Location = New System.Drawing.Point(21, 64)
        Me.ToggleCheckBox11.Name = "chkPreSvSvxls"
        Me.ToggleCheckBox11.Size = New System.Drawing.Size(240, 17)
        Me.ToggleCheckBox11.TabIndex = 2
        Me.ToggleCheckBox11.Tag = "48767"
        Me.ToggleCheckBox11.Text = "保存时，同时保存一份Excel文件R48767"
        Me.ToggleCheckBox11.UseSelectable = True
        '
        'ToggleCheckBox12
        '
        Me.ToggleCheckBox12.AutoSize = True
        Me.ToggleCheckBox12.Location = New System.Drawing.Point(21, 42)
        Me.ToggleCheckBox12.Name = "chkPreSvChkDttp"
        Me.ToggleCheckBox12.Size = New System.Drawing.Size(187, 17)
        Me.ToggleCheckBox12.TabIndex = 1
        Me.ToggleCheckBox12.Tag = "48766"
        Me.ToggleCheckBox12.Text = "保存前，检查数据类型R48766"
        Me.ToggleCheckBox12.UseSelectable = True
        '
        'ToggleCheckBox13
        '
        Me.ToggleCheckBox13.AutoSize = True
        Me.ToggleCheckBox13.Location = New System.Drawing.Point(21, 20)
        Me.ToggleCheckBox13.Name = "chkPreSvChkCell"
        Me.ToggleCheckBox13.Size = New System.Drawing.Size(211, 17)
        Me.ToggleCheckBox13.TabIndex = 0
        Me.ToggleCheckBox13.Tag = "48764"
        Me.ToggleCheckBox13.Text = "保存前，检查单元格有效性R48764"
        Me.ToggleCheckBox13.UseSelectable = True
        '
        '_groupBox5
        '
        Me._groupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._groupBox5.BackColor = System.Drawing.Color.Transparent
        Me._groupBox5.Controls.Add(Me.NinthPlainCheckBox)
        Me._groupBox5.Controls.Add(Me.TwentiethOptionCheckBox)
        Me._groupBox5.Controls.Add(Me.FifthPlainCheckBox)
        Me._groupBox5.Controls.Add(Me.NineteenthOptionCheckBox)
        Me._groupBox5.Controls.Add(Me.FifthOptionCheckBox)
        Me._groupBox5.Controls.Add(Me.VirtualCheckBox01)
        Me._groupBox5.Controls.Add(Me.ToggleCheckBox06)
        Me._groupBox5.Controls.Add(Me.ToggleCheckBox07)
        Me._groupBox5.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox5.Location = New System.Drawing.Point(13, 356)
        Me._groupBox5.Name = "grpFillOp"
        Me._groupBox5.Size = New System.Drawing.Size(244, 206)
        Me._groupBox5.TabIndex = 1
        Me._groupBox5.TabStop = False
        Me._groupBox5.Tag = "48760"
        Me._groupBox5.Text = "填报行为R48760"
        '
        'NinthPlainCheckBox
        '
        Me.NinthPlainCheckBox.AutoSize = True
        Me.NinthPlainCheckBox.Location = New System.Drawing.Point(19, 64)
        Me.NinthPlainCheckBox.Name = "chkPasteKeepFormula"
        Me.NinthPlainCheckBox.Size = New System.Drawing.Size(197, 17)
        Me.NinthPlainCheckBox.TabIndex = 64
        Me.NinthPlainCheckBox.Tag = "48860"
        Me.NinthPlainCheckBox.Text = "模板不保护时仍然保护excel公式"
        Me.NinthPlainCheckBox.UseSelectable = True
        '
        'TwentiethOptionCheckBox
        '
        Me.TwentiethOptionCheckBox.AutoSize = True
        Me.TwentiethOptionCheckBox.Location = New System.Drawing.Point(19, 179)
        Me.TwentiethOptionCheckBox.Name = "chkForbiddenCopyNew"
        Me.TwentiethOptionCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.TwentiethOptionCheckBox.TabIndex = 63
        Me.TwentiethOptionCheckBox.Tag = "48856"
        Me.TwentiethOptionCheckBox.Text = "禁用复制新增功能"
        Me.TwentiethOptionCheckBox.UseSelectable = True
        '
        'FifthPlainCheckBox
        '
        Me.FifthPlainCheckBox.AutoSize = True
        Me.FifthPlainCheckBox.Enabled = False
        Me.FifthPlainCheckBox.Location = New System.Drawing.Point(62, 133)
        Me.FifthPlainCheckBox.Name = "chkMouseEnterShowPic"
        Me.FifthPlainCheckBox.Size = New System.Drawing.Size(156, 17)
        Me.FifthPlainCheckBox.TabIndex = 4
        Me.FifthPlainCheckBox.Tag = "59120"
        Me.FifthPlainCheckBox.Text = "鼠标滑进单元格显示原图"
        Me.FifthPlainCheckBox.UseSelectable = True
        '
        'NineteenthOptionCheckBox
        '
        Me.NineteenthOptionCheckBox.AutoSize = True
        Me.NineteenthOptionCheckBox.Enabled = False
        Me.NineteenthOptionCheckBox.Location = New System.Drawing.Point(40, 110)
        Me.NineteenthOptionCheckBox.Name = "chkThumbShowInGrid"
        Me.NineteenthOptionCheckBox.Size = New System.Drawing.Size(156, 17)
        Me.NineteenthOptionCheckBox.TabIndex = 3
        Me.NineteenthOptionCheckBox.Tag = "59119"
        Me.NineteenthOptionCheckBox.Text = "缩略图显示到我的工作台"
        Me.NineteenthOptionCheckBox.UseSelectable = True
        '
        'FifthOptionCheckBox
        '
        Me.FifthOptionCheckBox.AutoSize = True
        Me.FifthOptionCheckBox.Location = New System.Drawing.Point(19, 156)
        Me.FifthOptionCheckBox.Name = "chkDisableExlEventWhenGetFinger"
        Me.FifthOptionCheckBox.Size = New System.Drawing.Size(161, 17)
        Me.FifthOptionCheckBox.TabIndex = 2
        Me.FifthOptionCheckBox.Tag = "48841"
        Me.FifthOptionCheckBox.Text = "指纹录入时屏蔽Excel事件"
        Me.FifthOptionCheckBox.UseSelectable = True
        '
        'VirtualCheckBox01
        '
        Me.VirtualCheckBox01.AutoSize = True
        Me.VirtualCheckBox01.Location = New System.Drawing.Point(19, 87)
        Me.VirtualCheckBox01.Name = "ChkMakeThumbnail"
        Me.VirtualCheckBox01.Size = New System.Drawing.Size(144, 17)
        Me.VirtualCheckBox01.TabIndex = 2
        Me.VirtualCheckBox01.Tag = "48837"
        Me.VirtualCheckBox01.Text = "填报时图片生成缩略图"
        Me.VirtualCheckBox01.UseSelectable = True
        '
        'ToggleCheckBox06
        '
        Me.ToggleCheckBox06.AutoSize = True
        Me.ToggleCheckBox06.Location = New System.Drawing.Point(19, 42)
        Me.ToggleCheckBox06.Name = "chkFlActpstCtt"
        Me.ToggleCheckBox06.Size = New System.Drawing.Size(247, 17)
        Me.ToggleCheckBox06.TabIndex = 1
        Me.ToggleCheckBox06.Tag = "48762"
        Me.ToggleCheckBox06.Text = "拷贝粘贴只粘贴内容，不粘帖格式R48762"
        Me.ToggleCheckBox06.UseSelectable = True
        '
        'ToggleCheckBox07
        '
        Me.ToggleCheckBox07.AutoSize = True
        Me.ToggleCheckBox07.Location = New System.Drawing.Point(19, 20)
        Me.ToggleCheckBox07.Name = "chkFlActFbnPst"
        Me.ToggleCheckBox07.Size = New System.Drawing.Size(151, 17)
        Me.ToggleCheckBox07.TabIndex = 0
        Me.ToggleCheckBox07.Tag = "48761"
        Me.ToggleCheckBox07.Text = "填报时禁止粘贴R48761"
        Me.ToggleCheckBox07.UseSelectable = True
        '
        '_groupBox3
        '
        Me._groupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._groupBox3.BackColor = System.Drawing.Color.Transparent
        Me._groupBox3.Controls.Add(Me.NinthOptionCheckBox)
        Me._groupBox3.Controls.Add(Me.EighthOptionCheckBox)
        Me._groupBox3.Controls.Add(Me.FourthOptionCheckBox)
        Me._groupBox3.Controls.Add(Me.ActionButton03)
        Me._groupBox3.Controls.Add(Me.ToggleCheckBox02)
        Me._groupBox3.Controls.Add(Me.ToggleCheckBox03)
        Me._groupBox3.Controls.Add(Me.ToggleCheckBox04)
        Me._groupBox3.Controls.Add(Me.NoteTextBox)
        Me._groupBox3.Controls.Add(Me.ToggleCheckBox05)
        Me._groupBox3.Controls.Add(Me.ChoiceRadioButton01)
        Me._groupBox3.Controls.Add(Me.ChoiceRadioButton02)
        Me._groupBox3.Controls.Add(Me.ChoiceRadioButton03)
        Me._groupBox3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox3.Location = New System.Drawing.Point(13, 11)
        Me._groupBox3.Name = "grpFillPro"
        Me._groupBox3.Size = New System.Drawing.Size(244, 346)
        Me._groupBox3.TabIndex = 0
        Me._groupBox3.TabStop = False
        Me._groupBox3.Tag = "48750"
        Me._groupBox3.Text = "填报保护R48750"
        '
        'NinthOptionCheckBox
        '
        Me.NinthOptionCheckBox.AutoSize = True
        Me.NinthOptionCheckBox.Location = New System.Drawing.Point(40, 236)
        Me.NinthOptionCheckBox.Name = "chkOnProCalculationFmlUpd"
        Me.NinthOptionCheckBox.Size = New System.Drawing.Size(161, 17)
        Me.NinthOptionCheckBox.TabIndex = 2
        Me.NinthOptionCheckBox.Tag = "R48843"
        Me.NinthOptionCheckBox.Text = "修改时重新计算Excel公式"
        Me.NinthOptionCheckBox.UseSelectable = True
        '
        'EighthOptionCheckBox
        '
        Me.EighthOptionCheckBox.AutoSize = True
        Me.EighthOptionCheckBox.Location = New System.Drawing.Point(40, 214)
        Me.EighthOptionCheckBox.Name = "chkOnProCalculationFml"
        Me.EighthOptionCheckBox.Size = New System.Drawing.Size(161, 17)
        Me.EighthOptionCheckBox.TabIndex = 2
        Me.EighthOptionCheckBox.Tag = "R48842"
        Me.EighthOptionCheckBox.Text = "查看时重新计算Excel公式"
        Me.EighthOptionCheckBox.UseSelectable = True
        '
        'FourthOptionCheckBox
        '
        Me.FourthOptionCheckBox.AutoSize = True
        Me.FourthOptionCheckBox.Location = New System.Drawing.Point(19, 280)
        Me.FourthOptionCheckBox.Name = "chkProOnOpen"
        Me.FourthOptionCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.FourthOptionCheckBox.TabIndex = 2
        Me.FourthOptionCheckBox.Tag = "48840"
        Me.FourthOptionCheckBox.Text = "查看时保护工作簿"
        Me.FourthOptionCheckBox.UseSelectable = True
        '
        'ActionButton03
        '
        Me.ActionButton03.Location = New System.Drawing.Point(37, 90)
        Me.ActionButton03.Name = "btnProtect"
        Me.ActionButton03.Size = New System.Drawing.Size(168, 23)
        Me.ActionButton03.TabIndex = 8
        Me.ActionButton03.Tag = "48839"
        Me.ActionButton03.Text = "设置需要保护的工作表"
        Me.ActionButton03.UseSelectable = True
        '
        'ToggleCheckBox02
        '
        Me.ToggleCheckBox02.AutoSize = True
        Me.ToggleCheckBox02.Location = New System.Drawing.Point(19, 258)
        Me.ToggleCheckBox02.Name = "chkOnProChnCell"
        Me.ToggleCheckBox02.Size = New System.Drawing.Size(199, 17)
        Me.ToggleCheckBox02.TabIndex = 7
        Me.ToggleCheckBox02.Tag = "48757"
        Me.ToggleCheckBox02.Text = "保护时，单元格格式可调R48757"
        Me.ToggleCheckBox02.UseSelectable = True
        '
        'ToggleCheckBox03
        '
        Me.ToggleCheckBox03.AutoSize = True
        Me.ToggleCheckBox03.Location = New System.Drawing.Point(19, 190)
        Me.ToggleCheckBox03.Name = "chkOnProExcelFml"
        Me.ToggleCheckBox03.Size = New System.Drawing.Size(192, 17)
        Me.ToggleCheckBox03.TabIndex = 6
        Me.ToggleCheckBox03.Tag = "48756"
        Me.ToggleCheckBox03.Text = "保护时，锁定Excel公式R48756"
        Me.ToggleCheckBox03.UseSelectable = True
        '
        'ToggleCheckBox04
        '
        Me.ToggleCheckBox04.AutoSize = True
        Me.ToggleCheckBox04.Location = New System.Drawing.Point(19, 168)
        Me.ToggleCheckBox04.Name = "chkOnProSltCell"
        Me.ToggleCheckBox04.Size = New System.Drawing.Size(211, 17)
        Me.ToggleCheckBox04.TabIndex = 5
        Me.ToggleCheckBox04.Tag = "48755"
        Me.ToggleCheckBox04.Text = "保护时，可选定锁定单元格R48755"
        Me.ToggleCheckBox04.UseSelectable = True
        '
        'NoteTextBox
        '
        '
        '
        '
        Me.NoteTextBox.CustomButton.Image = Nothing
        Me.NoteTextBox.CustomButton.Location = New System.Drawing.Point(144, 1)
        Me.NoteTextBox.CustomButton.Name = ""
        Me.NoteTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.NoteTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.NoteTextBox.CustomButton.TabIndex = 1
        Me.NoteTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.NoteTextBox.CustomButton.UseSelectable = True
        Me.NoteTextBox.CustomButton.Visible = False
        Me.NoteTextBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.NoteTextBox.Lines = New String(-1) {}
        Me.NoteTextBox.Location = New System.Drawing.Point(37, 141)
        Me.NoteTextBox.MaxLength = 32767
        Me.NoteTextBox.Name = "txtProCode"
        Me.NoteTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.NoteTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NoteTextBox.SelectedText = ""
        Me.NoteTextBox.SelectionLength = 0
        Me.NoteTextBox.SelectionStart = 0
        Me.NoteTextBox.ShortcutsEnabled = True
        Me.NoteTextBox.Size = New System.Drawing.Size(168, 25)
        Me.NoteTextBox.TabIndex = 4
        Me.NoteTextBox.UseSelectable = True
        Me.NoteTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NoteTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.NoteTextBox.WordWrap = True
        '
        'ToggleCheckBox05
        '
        Me.ToggleCheckBox05.AutoSize = True
        Me.ToggleCheckBox05.Location = New System.Drawing.Point(19, 119)
        Me.ToggleCheckBox05.Name = "chkProCode"
        Me.ToggleCheckBox05.Size = New System.Drawing.Size(139, 17)
        Me.ToggleCheckBox05.TabIndex = 3
        Me.ToggleCheckBox05.Tag = "48754"
        Me.ToggleCheckBox05.Text = "自设保护密码R48754"
        Me.ToggleCheckBox05.UseSelectable = True
        '
        'ChoiceRadioButton01
        '
        Me.ChoiceRadioButton01.AutoSize = True
        Me.ChoiceRadioButton01.Location = New System.Drawing.Point(19, 68)
        Me.ChoiceRadioButton01.Name = "rboProSome"
        Me.ChoiceRadioButton01.Size = New System.Drawing.Size(151, 17)
        Me.ChoiceRadioButton01.TabIndex = 2
        Me.ChoiceRadioButton01.TabStop = True
        Me.ChoiceRadioButton01.Tag = "48753"
        Me.ChoiceRadioButton01.Text = "保护部分工作表R48753"
        Me.ChoiceRadioButton01.UseSelectable = True
        '
        'ChoiceRadioButton02
        '
        Me.ChoiceRadioButton02.AutoSize = True
        Me.ChoiceRadioButton02.Location = New System.Drawing.Point(19, 45)
        Me.ChoiceRadioButton02.Name = "rboProAll"
        Me.ChoiceRadioButton02.Size = New System.Drawing.Size(151, 17)
        Me.ChoiceRadioButton02.TabIndex = 1
        Me.ChoiceRadioButton02.TabStop = True
        Me.ChoiceRadioButton02.Tag = "48752"
        Me.ChoiceRadioButton02.Text = "保护全部工作表R48752"
        Me.ChoiceRadioButton02.UseSelectable = True
        '
        'ChoiceRadioButton03
        '
        Me.ChoiceRadioButton03.AutoSize = True
        Me.ChoiceRadioButton03.Location = New System.Drawing.Point(19, 22)
        Me.ChoiceRadioButton03.Name = "rboNoPro"
        Me.ChoiceRadioButton03.Size = New System.Drawing.Size(103, 17)
        Me.ChoiceRadioButton03.TabIndex = 0
        Me.ChoiceRadioButton03.TabStop = True
        Me.ChoiceRadioButton03.Tag = "48751"
        Me.ChoiceRadioButton03.Text = "不保护R48751"
        Me.ChoiceRadioButton03.UseSelectable = True
        '
        '_featureTab
        '
        Me._featureTab.BackColor = System.Drawing.Color.White
        Me._featureTab.Controls.Add(Me.SeventeenthOptionCheckBox)
        Me._featureTab.Controls.Add(Me.ToggleCheckBox15)
        Me._featureTab.Controls.Add(Me.ToggleCheckBox16)
        Me._featureTab.Location = New System.Drawing.Point(4, 26)
        Me._featureTab.Name = "tpgWeb"
        Me._featureTab.Padding = New System.Windows.Forms.Padding(3)
        Me._featureTab.Size = New System.Drawing.Size(579, 569)
        Me._featureTab.TabIndex = 5
        Me._featureTab.Tag = "48705"
        Me._featureTab.Text = "web填报R48705"
        '
        'SeventeenthOptionCheckBox
        '
        Me.SeventeenthOptionCheckBox.AutoSize = True
        Me.SeventeenthOptionCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.SeventeenthOptionCheckBox.Location = New System.Drawing.Point(43, 87)
        Me.SeventeenthOptionCheckBox.Name = "chkMbEnable"
        Me.SeventeenthOptionCheckBox.Size = New System.Drawing.Size(96, 17)
        Me.SeventeenthOptionCheckBox.TabIndex = 2
        Me.SeventeenthOptionCheckBox.Tag = "59118"
        Me.SeventeenthOptionCheckBox.Text = "允许手机填报"
        Me.SeventeenthOptionCheckBox.UseSelectable = True
        '
        'ToggleCheckBox15
        '
        Me.ToggleCheckBox15.AutoSize = True
        Me.ToggleCheckBox15.BackColor = System.Drawing.Color.Transparent
        Me.ToggleCheckBox15.Location = New System.Drawing.Point(43, 64)
        Me.ToggleCheckBox15.Name = "chkCanDownload"
        Me.ToggleCheckBox15.Size = New System.Drawing.Size(187, 17)
        Me.ToggleCheckBox15.TabIndex = 1
        Me.ToggleCheckBox15.Tag = "48781"
        Me.ToggleCheckBox15.Text = "允许通过web下载模板R48781"
        Me.ToggleCheckBox15.UseSelectable = True
        '
        'ToggleCheckBox16
        '
        Me.ToggleCheckBox16.AutoSize = True
        Me.ToggleCheckBox16.BackColor = System.Drawing.Color.Transparent
        Me.ToggleCheckBox16.Location = New System.Drawing.Point(43, 41)
        Me.ToggleCheckBox16.Name = "chkWebFillable"
        Me.ToggleCheckBox16.Size = New System.Drawing.Size(163, 17)
        Me.ToggleCheckBox16.TabIndex = 0
        Me.ToggleCheckBox16.Tag = "48780"
        Me.ToggleCheckBox16.Text = "允许通过web填报R48780"
        Me.ToggleCheckBox16.UseSelectable = True
        '
        '_lockExpTab
        '
        Me._lockExpTab.BackColor = System.Drawing.Color.White
        Me._lockExpTab.Controls.Add(Me.SecondNotesBox)
        Me._lockExpTab.Controls.Add(Me.FirstNotesBox)
        Me._lockExpTab.Controls.Add(Me.VirtualButton)
        Me._lockExpTab.Controls.Add(Me.VirtualLabel)
        Me._lockExpTab.Controls.Add(Me.FirstOptionCheckBox)
        Me._lockExpTab.Controls.Add(Me.ActionButton02)
        Me._lockExpTab.Controls.Add(Me._label10)
        Me._lockExpTab.Controls.Add(Me.ToggleCheckBox17)
        Me._lockExpTab.Location = New System.Drawing.Point(4, 26)
        Me._lockExpTab.Name = "tpglock"
        Me._lockExpTab.Padding = New System.Windows.Forms.Padding(3)
        Me._lockExpTab.Size = New System.Drawing.Size(579, 569)
        Me._lockExpTab.TabIndex = 6
        Me._lockExpTab.Tag = "48706"
        Me._lockExpTab.Text = "锁定条件R48706"
        '
        'SecondNotesBox
        '
        Me.SecondNotesBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondNotesBox.Location = New System.Drawing.Point(50, 325)
        Me.SecondNotesBox.Name = "txtLockDeleteExp"
        Me.SecondNotesBox.ReadOnly = True
        Me.SecondNotesBox.Size = New System.Drawing.Size(500, 231)
        Me.SecondNotesBox.TabIndex = 7
        Me.SecondNotesBox.Text = ""
        '
        'FirstNotesBox
        '
        Me.FirstNotesBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirstNotesBox.Location = New System.Drawing.Point(50, 93)
        Me.FirstNotesBox.Name = "txtLockExp"
        Me.FirstNotesBox.ReadOnly = True
        Me.FirstNotesBox.Size = New System.Drawing.Size(500, 157)
        Me.FirstNotesBox.TabIndex = 3
        Me.FirstNotesBox.Text = ""
        '
        'VirtualButton
        '
        Me.VirtualButton.Location = New System.Drawing.Point(50, 296)
        Me.VirtualButton.Name = "cmdLockDeleteExp"
        Me.VirtualButton.Size = New System.Drawing.Size(109, 23)
        Me.VirtualButton.TabIndex = 6
        Me.VirtualButton.Tag = "48792"
        Me.VirtualButton.Text = "表达式R48792"
        Me.VirtualButton.UseSelectable = True
        '
        'VirtualLabel
        '
        Me.VirtualLabel.AutoSize = True
        Me.VirtualLabel.BackColor = System.Drawing.Color.Transparent
        Me.VirtualLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.VirtualLabel.Location = New System.Drawing.Point(47, 275)
        Me.VirtualLabel.Name = "lblDeleteMarkExpTip"
        Me.VirtualLabel.Size = New System.Drawing.Size(323, 17)
        Me.VirtualLabel.TabIndex = 5
        Me.VirtualLabel.Tag = "48791"
        Me.VirtualLabel.Text = "可单击下方的[表达式]按钮，输入锁定条件表达式。R48791"
        '
        'FirstOptionCheckBox
        '
        Me.FirstOptionCheckBox.AutoSize = True
        Me.FirstOptionCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.FirstOptionCheckBox.Location = New System.Drawing.Point(26, 256)
        Me.FirstOptionCheckBox.Name = "ChkLockDeleteExp"
        Me.FirstOptionCheckBox.Size = New System.Drawing.Size(312, 17)
        Me.FirstOptionCheckBox.TabIndex = 4
        Me.FirstOptionCheckBox.Tag = "25853"
        Me.FirstOptionCheckBox.Text = "满足下列条件的表单将被锁定，可以修改，但不能删除"
        Me.FirstOptionCheckBox.UseSelectable = True
        '
        'ActionButton02
        '
        Me.ActionButton02.Location = New System.Drawing.Point(50, 64)
        Me.ActionButton02.Name = "btnExp"
        Me.ActionButton02.Size = New System.Drawing.Size(108, 23)
        Me.ActionButton02.TabIndex = 2
        Me.ActionButton02.Tag = "48792"
        Me.ActionButton02.Text = "表达式R48792"
        Me.ActionButton02.UseSelectable = True
        '
        '_label10
        '
        Me._label10.AutoSize = True
        Me._label10.BackColor = System.Drawing.Color.Transparent
        Me._label10.FontSize = MetroFramework.MetroLabelSize.Small
        Me._label10.Location = New System.Drawing.Point(47, 39)
        Me._label10.Name = "lblMarkExpTip"
        Me._label10.Size = New System.Drawing.Size(323, 17)
        Me._label10.TabIndex = 1
        Me._label10.Tag = "48791"
        Me._label10.Text = "可单击下方的[表达式]按钮，输入锁定条件表达式。R48791"
        '
        'ToggleCheckBox17
        '
        Me.ToggleCheckBox17.AutoSize = True
        Me.ToggleCheckBox17.BackColor = System.Drawing.Color.Transparent
        Me.ToggleCheckBox17.Location = New System.Drawing.Point(26, 19)
        Me.ToggleCheckBox17.Name = "chkLockExp"
        Me.ToggleCheckBox17.Size = New System.Drawing.Size(319, 17)
        Me.ToggleCheckBox17.TabIndex = 0
        Me.ToggleCheckBox17.Tag = "48790"
        Me.ToggleCheckBox17.Text = "满足下面条件的表单将锁定，不能修改和删除。R48790"
        Me.ToggleCheckBox17.UseSelectable = True
        '
        'NotesTab
        '
        Me.NotesTab.Controls.Add(Me.ThirdNotesBox)
        Me.NotesTab.Controls.Add(Me.SecondActionButton)
        Me.NotesTab.Controls.Add(Me.SixthCaptionLabel)
        Me.NotesTab.Controls.Add(Me.FourteenthOptionCheckBox)
        Me.NotesTab.Location = New System.Drawing.Point(4, 26)
        Me.NotesTab.Name = "tpgHid"
        Me.NotesTab.Padding = New System.Windows.Forms.Padding(3)
        Me.NotesTab.Size = New System.Drawing.Size(579, 569)
        Me.NotesTab.TabIndex = 9
        Me.NotesTab.Tag = "48849"
        Me.NotesTab.Text = "隐藏条件"
        Me.NotesTab.UseVisualStyleBackColor = True
        '
        'ThirdNotesBox
        '
        Me.ThirdNotesBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdNotesBox.Location = New System.Drawing.Point(50, 93)
        Me.ThirdNotesBox.Name = "txtHidExp"
        Me.ThirdNotesBox.ReadOnly = True
        Me.ThirdNotesBox.Size = New System.Drawing.Size(500, 157)
        Me.ThirdNotesBox.TabIndex = 7
        Me.ThirdNotesBox.Text = ""
        '
        'SecondActionButton
        '
        Me.SecondActionButton.Location = New System.Drawing.Point(50, 64)
        Me.SecondActionButton.Name = "btnHidExp"
        Me.SecondActionButton.Size = New System.Drawing.Size(108, 23)
        Me.SecondActionButton.TabIndex = 6
        Me.SecondActionButton.Tag = "48792"
        Me.SecondActionButton.Text = "表达式R48792"
        Me.SecondActionButton.UseSelectable = True
        '
        'SixthCaptionLabel
        '
        Me.SixthCaptionLabel.AutoSize = True
        Me.SixthCaptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.SixthCaptionLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.SixthCaptionLabel.Location = New System.Drawing.Point(47, 39)
        Me.SixthCaptionLabel.Name = "MetroLabel4"
        Me.SixthCaptionLabel.Size = New System.Drawing.Size(268, 17)
        Me.SixthCaptionLabel.TabIndex = 5
        Me.SixthCaptionLabel.Tag = "48851"
        Me.SixthCaptionLabel.Text = "可单击下方的[表达式]按钮，输入隐藏条件表达式"
        '
        'FourteenthOptionCheckBox
        '
        Me.FourteenthOptionCheckBox.AutoSize = True
        Me.FourteenthOptionCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.FourteenthOptionCheckBox.Location = New System.Drawing.Point(26, 19)
        Me.FourteenthOptionCheckBox.Name = "chkHidExp"
        Me.FourteenthOptionCheckBox.Size = New System.Drawing.Size(312, 17)
        Me.FourteenthOptionCheckBox.TabIndex = 4
        Me.FourteenthOptionCheckBox.Tag = "48850"
        Me.FourteenthOptionCheckBox.Text = "满足下面条件的表单将隐藏，在我的工作台中不可见。"
        Me.FourteenthOptionCheckBox.UseSelectable = True
        '
        '_queryTab
        '
        Me._queryTab.BackColor = System.Drawing.Color.White
        Me._queryTab.Controls.Add(Me._label12)
        Me._queryTab.Controls.Add(Me._groupBox6)
        Me._queryTab.Location = New System.Drawing.Point(4, 26)
        Me._queryTab.Name = "tpgDigest"
        Me._queryTab.Size = New System.Drawing.Size(579, 569)
        Me._queryTab.TabIndex = 4
        Me._queryTab.Tag = "48707"
        Me._queryTab.Text = "摘要R48707"
        '
        '_label12
        '
        Me._label12.BackColor = System.Drawing.Color.Transparent
        Me._label12.FontSize = MetroFramework.MetroLabelSize.Small
        Me._label12.Location = New System.Drawing.Point(15, 11)
        Me._label12.Name = "lblMarkDigestInfo"
        Me._label12.Size = New System.Drawing.Size(557, 67)
        Me._label12.TabIndex = 1
        Me._label12.Tag = "R48800"
        Me._label12.Text = "摘要信息是对表单内容的简要说明，它可以根据表单中的某些数据项的内容自动生成，摘要信息用于以下场合：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 1) 在工作流中的待办事宜的说明部分" & Global.Microsoft.VisualBasic.ChrW(12288) & "                                                     " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 2) 系统操作日志中的说明部分R48800"
        Me._label12.WrapToLine = True
        '
        '_groupBox6
        '
        Me._groupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._groupBox6.BackColor = System.Drawing.Color.Transparent
        Me._groupBox6.Controls.Add(Me.SecondaryNoteTextBox)
        Me._groupBox6.Controls.Add(Me.ChoiceRadioButton04)
        Me._groupBox6.Controls.Add(Me.ChoiceRadioButton05)
        Me._groupBox6.Controls.Add(Me.TreeView)
        Me._groupBox6.Controls.Add(Me._label9)
        Me._groupBox6.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox6.Location = New System.Drawing.Point(15, 81)
        Me._groupBox6.Name = "grpDigestItem"
        Me._groupBox6.Size = New System.Drawing.Size(557, 485)
        Me._groupBox6.TabIndex = 0
        Me._groupBox6.TabStop = False
        Me._groupBox6.Tag = "48801"
        Me._groupBox6.Text = "定义摘要信息的构成R48801"
        '
        'SecondaryNoteTextBox
        '
        Me.SecondaryNoteTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.SecondaryNoteTextBox.CustomButton.Image = Nothing
        Me.SecondaryNoteTextBox.CustomButton.Location = New System.Drawing.Point(-132, 1)
        Me.SecondaryNoteTextBox.CustomButton.Name = ""
        Me.SecondaryNoteTextBox.CustomButton.Size = New System.Drawing.Size(377, 377)
        Me.SecondaryNoteTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SecondaryNoteTextBox.CustomButton.TabIndex = 1
        Me.SecondaryNoteTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SecondaryNoteTextBox.CustomButton.UseSelectable = True
        Me.SecondaryNoteTextBox.CustomButton.Visible = False
        Me.SecondaryNoteTextBox.Lines = New String(-1) {}
        Me.SecondaryNoteTextBox.Location = New System.Drawing.Point(295, 89)
        Me.SecondaryNoteTextBox.MaxLength = 32767
        Me.SecondaryNoteTextBox.Multiline = True
        Me.SecondaryNoteTextBox.Name = "txtFormat"
        Me.SecondaryNoteTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SecondaryNoteTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SecondaryNoteTextBox.SelectedText = ""
        Me.SecondaryNoteTextBox.SelectionLength = 0
        Me.SecondaryNoteTextBox.SelectionStart = 0
        Me.SecondaryNoteTextBox.ShortcutsEnabled = True
        Me.SecondaryNoteTextBox.Size = New System.Drawing.Size(246, 379)
        Me.SecondaryNoteTextBox.TabIndex = 4
        Me.SecondaryNoteTextBox.UseSelectable = True
        Me.SecondaryNoteTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SecondaryNoteTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.SecondaryNoteTextBox.WordWrap = True
        '
        'ChoiceRadioButton04
        '
        Me.ChoiceRadioButton04.AutoSize = True
        Me.ChoiceRadioButton04.BackColor = System.Drawing.Color.Transparent
        Me.ChoiceRadioButton04.Location = New System.Drawing.Point(295, 66)
        Me.ChoiceRadioButton04.Name = "rboCustomer"
        Me.ChoiceRadioButton04.Size = New System.Drawing.Size(127, 17)
        Me.ChoiceRadioButton04.TabIndex = 3
        Me.ChoiceRadioButton04.TabStop = True
        Me.ChoiceRadioButton04.Tag = "48811"
        Me.ChoiceRadioButton04.Text = "自定义格式R48811"
        Me.ChoiceRadioButton04.UseSelectable = True
        '
        'ChoiceRadioButton05
        '
        Me.ChoiceRadioButton05.AutoSize = True
        Me.ChoiceRadioButton05.BackColor = System.Drawing.Color.Transparent
        Me.ChoiceRadioButton05.Location = New System.Drawing.Point(295, 43)
        Me.ChoiceRadioButton05.Name = "rboDefault"
        Me.ChoiceRadioButton05.Size = New System.Drawing.Size(115, 17)
        Me.ChoiceRadioButton05.TabIndex = 2
        Me.ChoiceRadioButton05.TabStop = True
        Me.ChoiceRadioButton05.Tag = "48810"
        Me.ChoiceRadioButton05.Text = "默认格式R48810"
        Me.ChoiceRadioButton05.UseSelectable = True
        '
        'TreeView
        '
        Me.TreeView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TreeView.CheckBoxes = True
        Me.TreeView.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TreeView.FullRowSelect = True
        Me.TreeView.HideSelection = False
        Me.TreeView.HotTracking = True
        Me.TreeView.Indent = 21
        Me.TreeView.ItemHeight = 23
        Me.TreeView.LeafOnly = False
        Me.TreeView.Location = New System.Drawing.Point(10, 43)
        Me.TreeView.MultiSelect = True
        Me.TreeView.Name = "tvDigestitem"
        Me.TreeView.NeedDrawNodeCustom = False
        Me.TreeView.ShowLines = False
        Me.TreeView.Size = New System.Drawing.Size(269, 425)
        Me.TreeView.TabIndex = 1
        '
        '_label9
        '
        Me._label9.AutoSize = True
        Me._label9.BackColor = System.Drawing.Color.Transparent
        Me._label9.Location = New System.Drawing.Point(10, 22)
        Me._label9.Name = "lblMarkDigestDataItem"
        Me._label9.Size = New System.Drawing.Size(226, 20)
        Me._label9.TabIndex = 0
        Me._label9.Tag = "48802"
        Me._label9.Text = "选择摘要中出现的数据项：R48802"
        '
        '_tabPage8
        '
        Me._tabPage8.BackColor = System.Drawing.Color.White
        Me._tabPage8.Controls.Add(Me._groupBox7)
        Me._tabPage8.Controls.Add(Me._groupBox8)
        Me._tabPage8.Controls.Add(Me._label11)
        Me._tabPage8.Location = New System.Drawing.Point(4, 26)
        Me._tabPage8.Name = "tpgOld"
        Me._tabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me._tabPage8.Size = New System.Drawing.Size(579, 569)
        Me._tabPage8.TabIndex = 7
        Me._tabPage8.Tag = "48708"
        Me._tabPage8.Text = "旧版属性R48708"
        '
        '_groupBox7
        '
        Me._groupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._groupBox7.Controls.Add(Me.ChoiceRadioButton09)
        Me._groupBox7.Controls.Add(Me.ChoiceRadioButton10)
        Me._groupBox7.Controls.Add(Me.ComboBox)
        Me._groupBox7.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox7.Location = New System.Drawing.Point(220, 199)
        Me._groupBox7.Name = "grpCycle"
        Me._groupBox7.Size = New System.Drawing.Size(333, 161)
        Me._groupBox7.TabIndex = 2
        Me._groupBox7.TabStop = False
        Me._groupBox7.Tag = "48830"
        Me._groupBox7.Text = "统计周期R48830"
        '
        'ChoiceRadioButton09
        '
        Me.ChoiceRadioButton09.AutoSize = True
        Me.ChoiceRadioButton09.Location = New System.Drawing.Point(24, 113)
        Me.ChoiceRadioButton09.Name = "rboAccountMonth"
        Me.ChoiceRadioButton09.Size = New System.Drawing.Size(219, 17)
        Me.ChoiceRadioButton09.TabIndex = 2
        Me.ChoiceRadioButton09.TabStop = True
        Me.ChoiceRadioButton09.Tag = "48832"
        Me.ChoiceRadioButton09.Text = "按财务月(从上月结帐日开始)R48832"
        Me.ChoiceRadioButton09.UseSelectable = True
        '
        'ChoiceRadioButton10
        '
        Me.ChoiceRadioButton10.AutoSize = True
        Me.ChoiceRadioButton10.Location = New System.Drawing.Point(24, 79)
        Me.ChoiceRadioButton10.Name = "rboNaturlyMonth"
        Me.ChoiceRadioButton10.Size = New System.Drawing.Size(178, 17)
        Me.ChoiceRadioButton10.TabIndex = 1
        Me.ChoiceRadioButton10.TabStop = True
        Me.ChoiceRadioButton10.Tag = "48831"
        Me.ChoiceRadioButton10.Text = "按自然月(从1号开始)R48831"
        Me.ChoiceRadioButton10.UseSelectable = True
        '
        'ComboBox
        '
        Me.ComboBox.DisplayMember = "text"
        Me.ComboBox.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ComboBox.FormattingEnabled = True
        Me.ComboBox.ItemData = Nothing
        Me.ComboBox.ItemHeight = 22
        Me.ComboBox.Location = New System.Drawing.Point(24, 38)
        Me.ComboBox.Name = "cboCycle"
        Me.ComboBox.Size = New System.Drawing.Size(241, 28)
        Me.ComboBox.TabIndex = 0
        Me.ComboBox.UseSelectable = True
        Me.ComboBox.ValueMember = "item"
        '
        '_groupBox8
        '
        Me._groupBox8.Controls.Add(Me.ChoiceRadioButton06)
        Me._groupBox8.Controls.Add(Me.ChoiceRadioButton07)
        Me._groupBox8.Controls.Add(Me.ChoiceRadioButton08)
        Me._groupBox8.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox8.Location = New System.Drawing.Point(19, 199)
        Me._groupBox8.Name = "grpOldAttrSort"
        Me._groupBox8.Size = New System.Drawing.Size(172, 161)
        Me._groupBox8.TabIndex = 1
        Me._groupBox8.TabStop = False
        Me._groupBox8.Tag = "48821"
        Me._groupBox8.Text = "类别R48821"
        '
        'ChoiceRadioButton06
        '
        Me.ChoiceRadioButton06.AutoSize = True
        Me.ChoiceRadioButton06.Location = New System.Drawing.Point(22, 113)
        Me.ChoiceRadioButton06.Name = "rboStaticReport"
        Me.ChoiceRadioButton06.Size = New System.Drawing.Size(115, 17)
        Me.ChoiceRadioButton06.TabIndex = 2
        Me.ChoiceRadioButton06.TabStop = True
        Me.ChoiceRadioButton06.Tag = "48824"
        Me.ChoiceRadioButton06.Text = "统计报表R48824"
        Me.ChoiceRadioButton06.UseSelectable = True
        '
        'ChoiceRadioButton07
        '
        Me.ChoiceRadioButton07.AutoSize = True
        Me.ChoiceRadioButton07.Location = New System.Drawing.Point(22, 79)
        Me.ChoiceRadioButton07.Name = "rboAccount"
        Me.ChoiceRadioButton07.Size = New System.Drawing.Size(91, 17)
        Me.ChoiceRadioButton07.TabIndex = 1
        Me.ChoiceRadioButton07.TabStop = True
        Me.ChoiceRadioButton07.Tag = "48823"
        Me.ChoiceRadioButton07.Text = "台帐R48823"
        Me.ChoiceRadioButton07.UseSelectable = True
        '
        'ChoiceRadioButton08
        '
        Me.ChoiceRadioButton08.AutoSize = True
        Me.ChoiceRadioButton08.Location = New System.Drawing.Point(22, 42)
        Me.ChoiceRadioButton08.Name = "rboForm"
        Me.ChoiceRadioButton08.Size = New System.Drawing.Size(91, 17)
        Me.ChoiceRadioButton08.TabIndex = 0
        Me.ChoiceRadioButton08.TabStop = True
        Me.ChoiceRadioButton08.Tag = "48822"
        Me.ChoiceRadioButton08.Text = "表单R48822"
        Me.ChoiceRadioButton08.UseSelectable = True
        '
        '_label11
        '
        Me._label11.Location = New System.Drawing.Point(27, 30)
        Me._label11.Name = "lblMarkOldAttr"
        Me._label11.Size = New System.Drawing.Size(511, 64)
        Me._label11.TabIndex = 0
        Me._label11.Tag = "48820"
        Me._label11.Text = "以下为旧版本(2008年以前)，Excel服务器模板属性，从2009版以后就不再使用，为保持兼容性而保留。R48820"
        Me._label11.WrapToLine = True
        '
        'DetailsTab
        '
        Me.DetailsTab.BackColor = System.Drawing.Color.White
        Me.DetailsTab.Controls.Add(Me.FourthGroupBox)
        Me.DetailsTab.Controls.Add(Me.ThirdGroupBox)
        Me.DetailsTab.Controls.Add(Me.SecondGroupBox)
        Me.DetailsTab.Location = New System.Drawing.Point(4, 26)
        Me.DetailsTab.Name = "tpgAdvanced"
        Me.DetailsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DetailsTab.Size = New System.Drawing.Size(579, 569)
        Me.DetailsTab.TabIndex = 8
        Me.DetailsTab.Tag = "R61600"
        Me.DetailsTab.Text = "高级"
        '
        'FourthGroupBox
        '
        Me.FourthGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.FourthGroupBox.Controls.Add(Me.TenthPlainCheckBox)
        Me.FourthGroupBox.Controls.Add(Me.ThirdPlainCheckBox)
        Me.FourthGroupBox.Controls.Add(Me.FourthPlainCheckBox)
        Me.FourthGroupBox.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FourthGroupBox.Location = New System.Drawing.Point(6, 431)
        Me.FourthGroupBox.Name = "MyGroupBox5"
        Me.FourthGroupBox.Size = New System.Drawing.Size(566, 105)
        Me.FourthGroupBox.TabIndex = 65
        Me.FourthGroupBox.TabStop = False
        Me.FourthGroupBox.Tag = "23008"
        Me.FourthGroupBox.Text = "其他"
        '
        'TenthPlainCheckBox
        '
        Me.TenthPlainCheckBox.AutoSize = True
        Me.TenthPlainCheckBox.Location = New System.Drawing.Point(25, 71)
        Me.TenthPlainCheckBox.Name = "chkShowRelDocMark"
        Me.TenthPlainCheckBox.Size = New System.Drawing.Size(156, 17)
        Me.TenthPlainCheckBox.TabIndex = 10
        Me.TenthPlainCheckBox.Tag = "59127"
        Me.TenthPlainCheckBox.Text = "工作台显示相关文档图标"
        Me.TenthPlainCheckBox.UseSelectable = True
        '
        'ThirdPlainCheckBox
        '
        Me.ThirdPlainCheckBox.AutoSize = True
        Me.ThirdPlainCheckBox.Location = New System.Drawing.Point(25, 48)
        Me.ThirdPlainCheckBox.Name = "chkAllowSysCol"
        Me.ThirdPlainCheckBox.Size = New System.Drawing.Size(132, 17)
        Me.ThirdPlainCheckBox.TabIndex = 10
        Me.ThirdPlainCheckBox.Tag = "48854"
        Me.ThirdPlainCheckBox.Text = "允许用户设置系统列"
        Me.ThirdPlainCheckBox.UseSelectable = True
        '
        'FourthPlainCheckBox
        '
        Me.FourthPlainCheckBox.AutoSize = True
        Me.FourthPlainCheckBox.Location = New System.Drawing.Point(25, 25)
        Me.FourthPlainCheckBox.Name = "chkExportSysCol"
        Me.FourthPlainCheckBox.Size = New System.Drawing.Size(288, 17)
        Me.FourthPlainCheckBox.TabIndex = 10
        Me.FourthPlainCheckBox.Tag = "59117"
        Me.FourthPlainCheckBox.Text = "导出数据清单时允许导出时选择是否导出系统字段"
        Me.FourthPlainCheckBox.UseSelectable = True
        '
        'ThirdGroupBox
        '
        Me.ThirdGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.ThirdGroupBox.Controls.Add(Me.SeventhPlainCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.EighthPlainCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.SixthActionButton)
        Me.ThirdGroupBox.Controls.Add(Me.NinthCaptionLabel)
        Me.ThirdGroupBox.Controls.Add(Me.SecondChoiceRadio)
        Me.ThirdGroupBox.Controls.Add(Me.FourthNotesBox)
        Me.ThirdGroupBox.Controls.Add(Me.FifteenthOptionCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.SixteenthOptionCheckBox)
        Me.ThirdGroupBox.Controls.Add(Me.ThirdChoiceRadio)
        Me.ThirdGroupBox.Controls.Add(Me.FirstChoiceRadio)
        Me.ThirdGroupBox.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ThirdGroupBox.Location = New System.Drawing.Point(6, 144)
        Me.ThirdGroupBox.Name = "MyGroupBox3"
        Me.ThirdGroupBox.Size = New System.Drawing.Size(566, 281)
        Me.ThirdGroupBox.TabIndex = 64
        Me.ThirdGroupBox.TabStop = False
        Me.ThirdGroupBox.Tag = "52974"
        Me.ThirdGroupBox.Text = "填报"
        '
        'SeventhPlainCheckBox
        '
        Me.SeventhPlainCheckBox.AutoSize = True
        Me.SeventhPlainCheckBox.Location = New System.Drawing.Point(24, 221)
        Me.SeventhPlainCheckBox.Name = "chkRelDocAdminDel"
        Me.SeventhPlainCheckBox.Size = New System.Drawing.Size(252, 17)
        Me.SeventhPlainCheckBox.TabIndex = 63
        Me.SeventhPlainCheckBox.Tag = "59122"
        Me.SeventhPlainCheckBox.Text = "相关文档仅系统管理员和文档管理员可取消"
        Me.SeventhPlainCheckBox.UseSelectable = True
        '
        'EighthPlainCheckBox
        '
        Me.EighthPlainCheckBox.AutoSize = True
        Me.EighthPlainCheckBox.Location = New System.Drawing.Point(24, 198)
        Me.EighthPlainCheckBox.Name = "chkRelDocSelfDel"
        Me.EighthPlainCheckBox.Size = New System.Drawing.Size(144, 17)
        Me.EighthPlainCheckBox.TabIndex = 63
        Me.EighthPlainCheckBox.Tag = "59121"
        Me.EighthPlainCheckBox.Text = "相关文档仅本人可取消"
        Me.EighthPlainCheckBox.UseSelectable = True
        '
        'SixthActionButton
        '
        Me.SixthActionButton.Enabled = False
        Me.SixthActionButton.Location = New System.Drawing.Point(474, 127)
        Me.SixthActionButton.Name = "btnAutoSaveFillRtf"
        Me.SixthActionButton.Size = New System.Drawing.Size(31, 25)
        Me.SixthActionButton.TabIndex = 61
        Me.SixthActionButton.Text = "..."
        Me.SixthActionButton.UseSelectable = True
        '
        'NinthCaptionLabel
        '
        Me.NinthCaptionLabel.AutoSize = True
        Me.NinthCaptionLabel.Location = New System.Drawing.Point(20, 22)
        Me.NinthCaptionLabel.Name = "MetroLabel7"
        Me.NinthCaptionLabel.Size = New System.Drawing.Size(121, 20)
        Me.NinthCaptionLabel.TabIndex = 60
        Me.NinthCaptionLabel.Tag = "R61607"
        Me.NinthCaptionLabel.Text = "图片附件保存至："
        Me.NinthCaptionLabel.WrapToLine = True
        '
        'SecondChoiceRadio
        '
        Me.SecondChoiceRadio.AutoSize = True
        Me.SecondChoiceRadio.Location = New System.Drawing.Point(41, 53)
        Me.SecondChoiceRadio.Name = "rdoInheritNFS"
        Me.SecondChoiceRadio.Size = New System.Drawing.Size(96, 17)
        Me.SecondChoiceRadio.TabIndex = 58
        Me.SecondChoiceRadio.TabStop = True
        Me.SecondChoiceRadio.Tag = "61608"
        Me.SecondChoiceRadio.Text = "继承系统设置"
        Me.SecondChoiceRadio.UseSelectable = True
        '
        'FourthNotesBox
        '
        Me.FourthNotesBox.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FourthNotesBox.Location = New System.Drawing.Point(41, 127)
        Me.FourthNotesBox.Name = "txtAutoSaveFillRtfIds"
        Me.FourthNotesBox.ReadOnly = True
        Me.FourthNotesBox.Size = New System.Drawing.Size(427, 56)
        Me.FourthNotesBox.TabIndex = 60
        Me.FourthNotesBox.Text = ""
        '
        'FifteenthOptionCheckBox
        '
        Me.FifteenthOptionCheckBox.AutoSize = True
        Me.FifteenthOptionCheckBox.Location = New System.Drawing.Point(24, 79)
        Me.FifteenthOptionCheckBox.Name = "chkNotMergeLink"
        Me.FifteenthOptionCheckBox.Size = New System.Drawing.Size(428, 17)
        Me.FifteenthOptionCheckBox.TabIndex = 62
        Me.FifteenthOptionCheckBox.Tag = "48855"
        Me.FifteenthOptionCheckBox.Text = "明细表超链不做合并(此选项在明细表数据量很大时会降低打开表单时的效率)"
        Me.FifteenthOptionCheckBox.UseSelectable = True
        '
        'SixteenthOptionCheckBox
        '
        Me.SixteenthOptionCheckBox.AutoSize = True
        Me.SixteenthOptionCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.SixteenthOptionCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SixteenthOptionCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SixteenthOptionCheckBox.Location = New System.Drawing.Point(24, 102)
        Me.SixteenthOptionCheckBox.Name = "chkAutoSaveFillRtf"
        Me.SixteenthOptionCheckBox.Size = New System.Drawing.Size(180, 17)
        Me.SixteenthOptionCheckBox.TabIndex = 59
        Me.SixteenthOptionCheckBox.Tag = "59116"
        Me.SixteenthOptionCheckBox.Text = "以下字段全部输入后自动保存"
        Me.SixteenthOptionCheckBox.UseSelectable = True
        '
        'ThirdChoiceRadio
        '
        Me.ThirdChoiceRadio.AutoSize = True
        Me.ThirdChoiceRadio.Location = New System.Drawing.Point(264, 53)
        Me.ThirdChoiceRadio.Name = "rdoDB"
        Me.ThirdChoiceRadio.Size = New System.Drawing.Size(60, 17)
        Me.ThirdChoiceRadio.TabIndex = 59
        Me.ThirdChoiceRadio.TabStop = True
        Me.ThirdChoiceRadio.Tag = "61610"
        Me.ThirdChoiceRadio.Text = "数据库"
        Me.ThirdChoiceRadio.UseSelectable = True
        '
        'FirstChoiceRadio
        '
        Me.FirstChoiceRadio.AutoSize = True
        Me.FirstChoiceRadio.Location = New System.Drawing.Point(175, 53)
        Me.FirstChoiceRadio.Name = "rdoNFS"
        Me.FirstChoiceRadio.Size = New System.Drawing.Size(48, 17)
        Me.FirstChoiceRadio.TabIndex = 59
        Me.FirstChoiceRadio.TabStop = True
        Me.FirstChoiceRadio.Tag = "61609"
        Me.FirstChoiceRadio.Text = "网盘"
        Me.FirstChoiceRadio.UseSelectable = True
        '
        'SecondGroupBox
        '
        Me.SecondGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.SecondGroupBox.Controls.Add(Me.FourthChoiceRadio)
        Me.SecondGroupBox.Controls.Add(Me.FifthChoiceRadio)
        Me.SecondGroupBox.Controls.Add(Me.SixthChoiceRadio)
        Me.SecondGroupBox.Controls.Add(Me.FifthActionButton)
        Me.SecondGroupBox.Controls.Add(Me.SecondPlainCheckBox)
        Me.SecondGroupBox.Controls.Add(Me.FirstPlainCheckBox)
        Me.SecondGroupBox.Controls.Add(Me.EighthCaptionLabel)
        Me.SecondGroupBox.Controls.Add(Me.FifthCaptionLabel)
        Me.SecondGroupBox.Controls.Add(Me.SixthOptionCheckBox)
        Me.SecondGroupBox.Controls.Add(Me.SeventhOptionCheckBox)
        Me.SecondGroupBox.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SecondGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.SecondGroupBox.Name = "grpFileType"
        Me.SecondGroupBox.Size = New System.Drawing.Size(567, 132)
        Me.SecondGroupBox.TabIndex = 4
        Me.SecondGroupBox.TabStop = False
        Me.SecondGroupBox.Tag = "R59109"
        Me.SecondGroupBox.Text = "导出表单"
        '
        'FourthChoiceRadio
        '
        Me.FourthChoiceRadio.AutoSize = True
        Me.FourthChoiceRadio.Location = New System.Drawing.Point(341, 97)
        Me.FourthChoiceRadio.Name = "optCustomWaterMarking"
        Me.FourthChoiceRadio.Size = New System.Drawing.Size(84, 17)
        Me.FourthChoiceRadio.TabIndex = 74
        Me.FourthChoiceRadio.Tag = "59126"
        Me.FourthChoiceRadio.Text = "自定义水印"
        Me.FourthChoiceRadio.UseSelectable = True
        '
        'FifthChoiceRadio
        '
        Me.FifthChoiceRadio.AutoSize = True
        Me.FifthChoiceRadio.Location = New System.Drawing.Point(264, 97)
        Me.FifthChoiceRadio.Name = "optSysWaterMarking"
        Me.FifthChoiceRadio.Size = New System.Drawing.Size(72, 17)
        Me.FifthChoiceRadio.TabIndex = 73
        Me.FifthChoiceRadio.Tag = "59125"
        Me.FifthChoiceRadio.Text = "系统水印"
        Me.FifthChoiceRadio.UseSelectable = True
        '
        'SixthChoiceRadio
        '
        Me.SixthChoiceRadio.AutoSize = True
        Me.SixthChoiceRadio.Checked = True
        Me.SixthChoiceRadio.Location = New System.Drawing.Point(175, 97)
        Me.SixthChoiceRadio.Name = "optNoWaterMarking"
        Me.SixthChoiceRadio.Size = New System.Drawing.Size(84, 17)
        Me.SixthChoiceRadio.TabIndex = 72
        Me.SixthChoiceRadio.TabStop = True
        Me.SixthChoiceRadio.Tag = "59124"
        Me.SixthChoiceRadio.Text = "不使用水印"
        Me.SixthChoiceRadio.UseSelectable = True
        '
        'FifthActionButton
        '
        Me.FifthActionButton.Location = New System.Drawing.Point(474, 94)
        Me.FifthActionButton.Name = "btnWaterMarkingSetting"
        Me.FifthActionButton.Size = New System.Drawing.Size(75, 23)
        Me.FifthActionButton.TabIndex = 71
        Me.FifthActionButton.Tag = "R62813"
        Me.FifthActionButton.Text = "自定义水印"
        Me.FifthActionButton.UseSelectable = True
        '
        'SecondPlainCheckBox
        '
        Me.SecondPlainCheckBox.AutoSize = True
        Me.SecondPlainCheckBox.Checked = True
        Me.SecondPlainCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SecondPlainCheckBox.Location = New System.Drawing.Point(25, 74)
        Me.SecondPlainCheckBox.Name = "chkProOnExportChg"
        Me.SecondPlainCheckBox.Size = New System.Drawing.Size(156, 17)
        Me.SecondPlainCheckBox.TabIndex = 13
        Me.SecondPlainCheckBox.Tag = "R59112"
        Me.SecondPlainCheckBox.Text = "允许导出时选择是否保护"
        Me.SecondPlainCheckBox.UseSelectable = True
        '
        'FirstPlainCheckBox
        '
        Me.FirstPlainCheckBox.AutoSize = True
        Me.FirstPlainCheckBox.Checked = True
        Me.FirstPlainCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FirstPlainCheckBox.Location = New System.Drawing.Point(25, 51)
        Me.FirstPlainCheckBox.Name = "chkProOnExport"
        Me.FirstPlainCheckBox.Size = New System.Drawing.Size(144, 17)
        Me.FirstPlainCheckBox.TabIndex = 13
        Me.FirstPlainCheckBox.Tag = "R59111"
        Me.FirstPlainCheckBox.Text = "导出表单时保护工作表"
        Me.FirstPlainCheckBox.UseSelectable = True
        '
        'EighthCaptionLabel
        '
        Me.EighthCaptionLabel.AutoSize = True
        Me.EighthCaptionLabel.Location = New System.Drawing.Point(20, 94)
        Me.EighthCaptionLabel.Name = "MetroLabel6"
        Me.EighthCaptionLabel.Size = New System.Drawing.Size(121, 20)
        Me.EighthCaptionLabel.TabIndex = 12
        Me.EighthCaptionLabel.Tag = "R59115"
        Me.EighthCaptionLabel.Text = "保护时使用水印："
        Me.EighthCaptionLabel.WrapToLine = True
        '
        'FifthCaptionLabel
        '
        Me.FifthCaptionLabel.AutoSize = True
        Me.FifthCaptionLabel.Location = New System.Drawing.Point(20, 28)
        Me.FifthCaptionLabel.Name = "MetroLabel3"
        Me.FifthCaptionLabel.Size = New System.Drawing.Size(121, 20)
        Me.FifthCaptionLabel.TabIndex = 12
        Me.FifthCaptionLabel.Tag = "R59110"
        Me.FifthCaptionLabel.Text = "生成文件的类型："
        Me.FifthCaptionLabel.WrapToLine = True
        '
        'SixthOptionCheckBox
        '
        Me.SixthOptionCheckBox.AutoSize = True
        Me.SixthOptionCheckBox.Location = New System.Drawing.Point(251, 31)
        Me.SixthOptionCheckBox.Name = "chkPdf"
        Me.SixthOptionCheckBox.Size = New System.Drawing.Size(44, 17)
        Me.SixthOptionCheckBox.TabIndex = 10
        Me.SixthOptionCheckBox.Tag = "R61602"
        Me.SixthOptionCheckBox.Text = "pdf"
        Me.SixthOptionCheckBox.UseSelectable = True
        '
        'SeventhOptionCheckBox
        '
        Me.SeventhOptionCheckBox.AutoSize = True
        Me.SeventhOptionCheckBox.Checked = True
        Me.SeventhOptionCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SeventhOptionCheckBox.Location = New System.Drawing.Point(175, 31)
        Me.SeventhOptionCheckBox.Name = "chkExcel"
        Me.SeventhOptionCheckBox.Size = New System.Drawing.Size(53, 17)
        Me.SeventhOptionCheckBox.TabIndex = 9
        Me.SeventhOptionCheckBox.Tag = "R61606"
        Me.SeventhOptionCheckBox.Text = "excel"
        Me.SeventhOptionCheckBox.UseSelectable = True
        '
        'frmDgn_TmpProp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.SecondaryButton
        Me.ClientSize = New System.Drawing.Size(611, 692)
        Me.Controls.Add(Me.SecondaryButton)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.PrimaryButton)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_TmpProp"
        Me.Tag = "48700"
        Me.Text = "模板属性R48700"
        Me.MainTabControl.ResumeLayout(False)
        Me._tabPage4.ResumeLayout(False)
        Me._tabPage4.PerformLayout()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabPage1.ResumeLayout(False)
        Me._tabPage1.PerformLayout()
        Me._docMatchGroup.ResumeLayout(False)
        Me._docMatchGroup.PerformLayout()
        Me._bindDocTypeGroup.ResumeLayout(False)
        Me._bindDocTypeGroup.PerformLayout()
        Me._roleTab.ResumeLayout(False)
        Me._roleTab.PerformLayout()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me._promptPrintTab.ResumeLayout(False)
        Me.FirstGroupBox.ResumeLayout(False)
        Me.FirstGroupBox.PerformLayout()
        CType(Me.SecondCountSpinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me._groupBox4.ResumeLayout(False)
        Me._groupBox4.PerformLayout()
        CType(Me.CountSpinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me._groupBox5.ResumeLayout(False)
        Me._groupBox5.PerformLayout()
        Me._groupBox3.ResumeLayout(False)
        Me._groupBox3.PerformLayout()
        Me._featureTab.ResumeLayout(False)
        Me._featureTab.PerformLayout()
        Me._lockExpTab.ResumeLayout(False)
        Me._lockExpTab.PerformLayout()
        Me.NotesTab.ResumeLayout(False)
        Me.NotesTab.PerformLayout()
        Me._queryTab.ResumeLayout(False)
        Me._groupBox6.ResumeLayout(False)
        Me._groupBox6.PerformLayout()
        Me._tabPage8.ResumeLayout(False)
        Me._groupBox7.ResumeLayout(False)
        Me._groupBox7.PerformLayout()
        Me._groupBox8.ResumeLayout(False)
        Me._groupBox8.PerformLayout()
        Me.DetailsTab.ResumeLayout(False)
        Me.FourthGroupBox.ResumeLayout(False)
        Me.FourthGroupBox.PerformLayout()
        Me.ThirdGroupBox.ResumeLayout(False)
        Me.ThirdGroupBox.PerformLayout()
        Me.SecondGroupBox.ResumeLayout(False)
        Me.SecondGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
