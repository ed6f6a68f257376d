Namespace ObtaTor
Partial Class WorkflowLinkDialog
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private WithEvents txtToTask As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtFromTask As MetroFramework.Controls.MetroTextBox
    Private WithEvents chkMf As MetroFramework.Controls.MetroCheckBox
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents _optCond_0 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents _optCond_1 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents cmdExp As MetroFramework.Controls.MetroButton
    Private WithEvents txtExp As MetroFramework.Controls.MetroTextBox
    Private WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Private WithEvents Frame1 As ControlLibrary.MyGroupBox
    Private WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Private WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents SSTab1 As System.Windows.Forms.TabControl
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents _optMf_1 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents _optMf_0 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents txtJointNum As MetroFramework.Controls.MetroTextBox
    Private WithEvents cboJointType As ControlLibrary.MyNoEditCbo
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtLinkDesc As MetroFramework.Controls.MetroTextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtToTask = New MetroFramework.Controls.MetroTextBox()
        Me.txtFromTask = New MetroFramework.Controls.MetroTextBox()
        Me.chkMf = New MetroFramework.Controls.MetroCheckBox()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me._optCond_0 = New MetroFramework.Controls.MetroRadioButton()
        Me._optCond_1 = New MetroFramework.Controls.MetroRadioButton()
        Me.cmdExp = New MetroFramework.Controls.MetroButton()
        Me.txtExp = New MetroFramework.Controls.MetroTextBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame1 = New ControlLibrary.MyGroupBox(Me.components)
        Me._optMf_1 = New MetroFramework.Controls.MetroRadioButton()
        Me._optMf_0 = New MetroFramework.Controls.MetroRadioButton()
        Me.txtJointNum = New MetroFramework.Controls.MetroTextBox()
        Me.cboJointType = New ControlLibrary.MyNoEditCbo()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.Label5 = New MetroFramework.Controls.MetroLabel()
        Me.StyleTabPage = New System.Windows.Forms.TabPage()
        Me.ColorCombo = New System.Windows.Forms.ComboBox()
        Me.ColorLabel = New MetroFramework.Controls.MetroLabel()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.optCond = New MetroFramework.Controls.MetroRadioButton()
        Me.optMf = New MetroFramework.Controls.MetroRadioButton()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.txtLinkDesc = New MetroFramework.Controls.MetroTextBox()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.StyleTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtToTask
        '
        '
        '
        '
        Me.txtToTask.CustomButton.Image = Nothing
        Me.txtToTask.CustomButton.Location = New System.Drawing.Point(193, 1)
        Me.txtToTask.CustomButton.Name = ""
        Me.txtToTask.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtToTask.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtToTask.CustomButton.TabIndex = 1
        Me.txtToTask.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtToTask.CustomButton.UseSelectable = True
        Me.txtToTask.CustomButton.Visible = False
        Me.txtToTask.Lines = New String(-1) {}
        Me.txtToTask.Location = New System.Drawing.Point(107, 79)
        Me.txtToTask.MaxLength = 32767
        Me.txtToTask.Name = "txtToTask"
        Me.txtToTask.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtToTask.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtToTask.SelectedText = ""
        Me.txtToTask.SelectionLength = 0
        Me.txtToTask.SelectionStart = 0
        Me.txtToTask.ShortcutsEnabled = True
        Me.txtToTask.Size = New System.Drawing.Size(217, 25)
        Me.txtToTask.TabIndex = 3
        Me.txtToTask.UseSelectable = True
        Me.txtToTask.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtToTask.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtToTask.WordWrap = True
        '
        'txtFromTask
        '
        '
        '
        '
        Me.txtFromTask.CustomButton.Image = Nothing
        Me.txtFromTask.CustomButton.Location = New System.Drawing.Point(193, 1)
        Me.txtFromTask.CustomButton.Name = ""
        Me.txtFromTask.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFromTask.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFromTask.CustomButton.TabIndex = 1
        Me.txtFromTask.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFromTask.CustomButton.UseSelectable = True
        Me.txtFromTask.CustomButton.Visible = False
        Me.txtFromTask.Lines = New String(-1) {}
        Me.txtFromTask.Location = New System.Drawing.Point(107, 48)
        Me.txtFromTask.MaxLength = 32767
        Me.txtFromTask.Name = "txtFromTask"
        Me.txtFromTask.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFromTask.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFromTask.SelectedText = ""
        Me.txtFromTask.SelectionLength = 0
        Me.txtFromTask.SelectionStart = 0
        Me.txtFromTask.ShortcutsEnabled = True
        Me.txtFromTask.Size = New System.Drawing.Size(217, 25)
        Me.txtFromTask.TabIndex = 1
        Me.txtFromTask.UseSelectable = True
        Me.txtFromTask.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFromTask.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFromTask.WordWrap = True
        '
        'chkMf
        '
        Me.chkMf.AutoSize = True
        Me.chkMf.BackColor = System.Drawing.Color.Transparent
        Me.chkMf.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMf.Enabled = False
        Me.chkMf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMf.Location = New System.Drawing.Point(342, 52)
        Me.chkMf.Name = "chkMf"
        Me.chkMf.Size = New System.Drawing.Size(84, 17)
        Me.chkMf.TabIndex = 2
        Me.chkMf.TabStop = False
        Me.chkMf.Tag = "34903"
        Me.chkMf.Text = "是会签任务"
        Me.chkMf.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(472, 386)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(391, 386)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 9
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.StyleTabPage)
        Me.SSTab1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(10, 145)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(537, 235)
        Me.SSTab1.TabIndex = 4
        Me.SSTab1.Tag = "34904"
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Window
        Me._SSTab1_TabPage0.Controls.Add(Me._optCond_0)
        Me._SSTab1_TabPage0.Controls.Add(Me._optCond_1)
        Me._SSTab1_TabPage0.Controls.Add(Me.cmdExp)
        Me._SSTab1_TabPage0.Controls.Add(Me.txtExp)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(529, 209)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Tag = "34904"
        Me._SSTab1_TabPage0.Text = "条件"
        '
        '_optCond_0
        '
        Me._optCond_0.AutoSize = True
        Me._optCond_0.BackColor = System.Drawing.Color.Transparent
        Me._optCond_0.Checked = True
        Me._optCond_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCond_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCond_0.Location = New System.Drawing.Point(10, 19)
        Me._optCond_0.Name = "_optCond_0"
        Me._optCond_0.Size = New System.Drawing.Size(108, 17)
        Me._optCond_0.TabIndex = 5
        Me._optCond_0.TabStop = True
        Me._optCond_0.Tag = "34906"
        Me._optCond_0.Text = "无条件向下进行"
        Me._optCond_0.UseSelectable = True
        '
        '_optCond_1
        '
        Me._optCond_1.AutoSize = True
        Me._optCond_1.BackColor = System.Drawing.Color.Transparent
        Me._optCond_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCond_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCond_1.Location = New System.Drawing.Point(10, 44)
        Me._optCond_1.Name = "_optCond_1"
        Me._optCond_1.Size = New System.Drawing.Size(180, 17)
        Me._optCond_1.TabIndex = 6
        Me._optCond_1.TabStop = True
        Me._optCond_1.Tag = "34907"
        Me._optCond_1.Text = "当以下条件满足时向下进行："
        Me._optCond_1.UseSelectable = True
        '
        'cmdExp
        '
        Me.cmdExp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExp.Location = New System.Drawing.Point(412, 44)
        Me.cmdExp.Name = "cmdExp"
        Me.cmdExp.Size = New System.Drawing.Size(105, 25)
        Me.cmdExp.TabIndex = 7
        Me.cmdExp.Tag = "34908"
        Me.cmdExp.Text = "表达式"
        Me.cmdExp.UseSelectable = True
        '
        'txtExp
        '
        '
        '
        '
        Me.txtExp.CustomButton.Image = Nothing
        Me.txtExp.CustomButton.Location = New System.Drawing.Point(385, 2)
        Me.txtExp.CustomButton.Name = ""
        Me.txtExp.CustomButton.Size = New System.Drawing.Size(119, 119)
        Me.txtExp.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtExp.CustomButton.TabIndex = 1
        Me.txtExp.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtExp.CustomButton.UseSelectable = True
        Me.txtExp.CustomButton.Visible = False
        Me.txtExp.Enabled = False
        Me.txtExp.Lines = New String(-1) {}
        Me.txtExp.Location = New System.Drawing.Point(10, 73)
        Me.txtExp.MaxLength = 32767
        Me.txtExp.Multiline = True
        Me.txtExp.Name = "txtExp"
        Me.txtExp.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtExp.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExp.SelectedText = ""
        Me.txtExp.SelectionLength = 0
        Me.txtExp.SelectionStart = 0
        Me.txtExp.ShortcutsEnabled = True
        Me.txtExp.Size = New System.Drawing.Size(507, 124)
        Me.txtExp.TabIndex = 8
        Me.txtExp.UseSelectable = True
        Me.txtExp.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtExp.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtExp.WordWrap = True
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(529, 209)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "会签完成"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me._optMf_1)
        Me.Frame1.Controls.Add(Me._optMf_0)
        Me.Frame1.Controls.Add(Me.txtJointNum)
        Me.Frame1.Controls.Add(Me.cboJointType)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 108)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(513, 95)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        Me.Frame1.Tag = "34910"
        Me.Frame1.Text = "会签式任务的流转设置"
        '
        '_optMf_1
        '
        Me._optMf_1.BackColor = System.Drawing.Color.Transparent
        Me._optMf_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMf_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optMf_1.Location = New System.Drawing.Point(24, 49)
        Me._optMf_1.Name = "_optMf_1"
        Me._optMf_1.Size = New System.Drawing.Size(50, 19)
        Me._optMf_1.TabIndex = 24
        Me._optMf_1.TabStop = True
        Me._optMf_1.Tag = "34912"
        Me._optMf_1.Text = "至少"
        Me._optMf_1.UseSelectable = True
        '
        '_optMf_0
        '
        Me._optMf_0.BackColor = System.Drawing.Color.Transparent
        Me._optMf_0.Checked = True
        Me._optMf_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optMf_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optMf_0.Location = New System.Drawing.Point(24, 23)
        Me._optMf_0.Name = "_optMf_0"
        Me._optMf_0.Size = New System.Drawing.Size(465, 19)
        Me._optMf_0.TabIndex = 23
        Me._optMf_0.TabStop = True
        Me._optMf_0.Tag = "34911"
        Me._optMf_0.Text = "全部待办人都办理完成后向下流转"
        Me._optMf_0.UseSelectable = True
        '
        'txtJointNum
        '
        '
        '
        '
        Me.txtJointNum.CustomButton.Image = Nothing
        Me.txtJointNum.CustomButton.Location = New System.Drawing.Point(45, 1)
        Me.txtJointNum.CustomButton.Name = ""
        Me.txtJointNum.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtJointNum.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtJointNum.CustomButton.TabIndex = 1
        Me.txtJointNum.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtJointNum.CustomButton.UseSelectable = True
        Me.txtJointNum.CustomButton.Visible = False
        Me.txtJointNum.Lines = New String() {"0"}
        Me.txtJointNum.Location = New System.Drawing.Point(90, 46)
        Me.txtJointNum.MaxLength = 4
        Me.txtJointNum.Name = "txtJointNum"
        Me.txtJointNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtJointNum.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtJointNum.SelectedText = ""
        Me.txtJointNum.SelectionLength = 0
        Me.txtJointNum.SelectionStart = 0
        Me.txtJointNum.ShortcutsEnabled = True
        Me.txtJointNum.Size = New System.Drawing.Size(69, 25)
        Me.txtJointNum.TabIndex = 22
        Me.txtJointNum.Text = "0"
        Me.txtJointNum.UseSelectable = True
        Me.txtJointNum.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtJointNum.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtJointNum.WordWrap = True
        '
        'cboJointType
        '
        Me.cboJointType.DisplayMember = "text"
        Me.cboJointType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboJointType.ItemData = Nothing
        Me.cboJointType.ItemHeight = 22
        Me.cboJointType.Location = New System.Drawing.Point(165, 47)
        Me.cboJointType.Name = "cboJointType"
        Me.cboJointType.Size = New System.Drawing.Size(58, 28)
        Me.cboJointType.TabIndex = 25
        Me.cboJointType.UseSelectable = True
        Me.cboJointType.ValueMember = "item"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.FontSize = MetroFramework.MetroLabelSize.Small
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(229, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 17)
        Me.Label4.TabIndex = 26
        Me.Label4.Tag = "34913"
        Me.Label4.Text = "人办完之后即可向下流转"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(21, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(476, 77)
        Me.Label5.TabIndex = 15
        Me.Label5.Tag = "34909"
        Me.Label5.Text = "起点任务是会签式任务，涉及到多位待办人均需办理，请您指定何时视同该会签式任务整体办理完成，可以" & _
    "向下流转。"
        Me.Label5.WrapToLine = True
        '
        'StyleTabPage
        '
        Me.StyleTabPage.BackColor = System.Drawing.SystemColors.Window
        Me.StyleTabPage.Controls.Add(Me.ColorCombo)
        Me.StyleTabPage.Controls.Add(Me.ColorLabel)
        Me.StyleTabPage.Location = New System.Drawing.Point(4, 22)
        Me.StyleTabPage.Name = "_SSTab1_TabPage2"
        Me.StyleTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.StyleTabPage.Size = New System.Drawing.Size(529, 209)
        Me.StyleTabPage.TabIndex = 2
        Me.StyleTabPage.Tag = "R35735"
        Me.StyleTabPage.Text = "样式"
        '
        'ColorCombo
        '
        Me.ColorCombo.BackColor = System.Drawing.Color.Black
        Me.ColorCombo.FormattingEnabled = True
        Me.ColorCombo.Location = New System.Drawing.Point(75, 19)
        Me.ColorCombo.Name = "cboColor"
        Me.ColorCombo.Size = New System.Drawing.Size(91, 25)
        Me.ColorCombo.TabIndex = 6
        '
        'ColorLabel
        '
        Me.ColorLabel.AutoSize = True
        Me.ColorLabel.Location = New System.Drawing.Point(21, 19)
        Me.ColorLabel.Name = "Label6"
        Me.ColorLabel.Size = New System.Drawing.Size(37, 20)
        Me.ColorLabel.TabIndex = 0
        Me.ColorLabel.Tag = "R60810"
        Me.ColorLabel.Text = "颜色"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Tag = "34902"
        Me.Label3.Text = "终点任务："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "34901"
        Me.Label1.Text = "起点任务："
        '
        'optCond
        '
        Me.optCond.Location = New System.Drawing.Point(0, 0)
        Me.optCond.Name = "optCond"
        Me.optCond.Size = New System.Drawing.Size(104, 24)
        Me.optCond.TabIndex = 0
        Me.optCond.UseSelectable = True
        '
        'optMf
        '
        Me.optMf.Location = New System.Drawing.Point(0, 0)
        Me.optMf.Name = "optMf"
        Me.optMf.Size = New System.Drawing.Size(104, 24)
        Me.optMf.TabIndex = 0
        Me.optMf.UseSelectable = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(15, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Tag = "34921"
        Me.Label2.Text = "连线注释:"
        '
        'txtLinkDesc
        '
        '
        '
        '
        Me.txtLinkDesc.CustomButton.Image = Nothing
        Me.txtLinkDesc.CustomButton.Location = New System.Drawing.Point(193, 1)
        Me.txtLinkDesc.CustomButton.Name = ""
        Me.txtLinkDesc.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtLinkDesc.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtLinkDesc.CustomButton.TabIndex = 1
        Me.txtLinkDesc.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtLinkDesc.CustomButton.UseSelectable = True
        Me.txtLinkDesc.CustomButton.Visible = False
        Me.txtLinkDesc.Lines = New String(-1) {}
        Me.txtLinkDesc.Location = New System.Drawing.Point(107, 110)
        Me.txtLinkDesc.MaxLength = 10
        Me.txtLinkDesc.Name = "txtLinkDesc"
        Me.txtLinkDesc.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtLinkDesc.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtLinkDesc.SelectedText = ""
        Me.txtLinkDesc.SelectionLength = 0
        Me.txtLinkDesc.SelectionStart = 0
        Me.txtLinkDesc.ShortcutsEnabled = True
        Me.txtLinkDesc.Size = New System.Drawing.Size(217, 25)
        Me.txtLinkDesc.TabIndex = 3
        Me.txtLinkDesc.UseSelectable = True
        Me.txtLinkDesc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtLinkDesc.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtLinkDesc.WordWrap = True
        '
        'frmDgn_wfLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 430)
        Me.Controls.Add(Me.txtLinkDesc)
        Me.Controls.Add(Me.txtToTask)
        Me.Controls.Add(Me.txtFromTask)
        Me.Controls.Add(Me.chkMf)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmDgn_wfLine"
        Me.Resizable = False
        Me.Tag = "34900"
        Me.Text = "流程连线"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.StyleTabPage.ResumeLayout(False)
        Me.StyleTabPage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StyleTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ColorLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents optCond As MetroFramework.Controls.MetroRadioButton
    Private WithEvents optMf As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents ColorCombo As System.Windows.Forms.ComboBox

#End Region
End Class
End Namespace
