Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_TmpAction
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDgn_TmpAction))
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.ParamFlowPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.ActivePanel = New System.Windows.Forms.Panel()
        Me.FieldPanel = New System.Windows.Forms.Panel()
        Me.TriggerLinkCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.FieldNameTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SelectFieldButton = New MetroFramework.Controls.MetroButton()
        Me.CellPanel = New System.Windows.Forms.Panel()
        Me.MetroLabel6 = New MetroFramework.Controls.MetroLabel()
        Me.txtRng = New MetroFramework.Controls.MetroTextBox()
        Me.btnCellSelector = New MetroFramework.Controls.MetroButton()
        Me.JumpToCellRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.JumpToFieldRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.NewCasePanel = New System.Windows.Forms.Panel()
        Me.txtRtName = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel7 = New MetroFramework.Controls.MetroLabel()
        Me.cmdSelectTmp = New MetroFramework.Controls.MetroButton()
        Me.RulePanel = New System.Windows.Forms.Panel()
        Me.MetroLabel8 = New MetroFramework.Controls.MetroLabel()
        Me.cboRule = New ControlLibrary.MyNoEditCbo()
        Me.GroupPanel = New System.Windows.Forms.Panel()
        Me.MetroLabel5 = New MetroFramework.Controls.MetroLabel()
        Me.cboOpGroup = New ControlLibrary.MyNoEditCbo()
        Me.cboAction = New ControlLibrary.MyNoEditCbo()
        Me.cboTrigger = New ControlLibrary.MyNoEditCbo()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.txtSheetName = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.lblObj = New MetroFramework.Controls.MetroLabel()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.ParamFlowPanel.SuspendLayout()
        Me.ActivePanel.SuspendLayout()
        Me.FieldPanel.SuspendLayout()
        Me.CellPanel.SuspendLayout()
        Me.NewCasePanel.SuspendLayout()
        Me.RulePanel.SuspendLayout()
        Me.GroupPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(479, 336)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(77, 25)
        Me.cmdCancel.TabIndex = 13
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
        Me.cmdOk.Location = New System.Drawing.Point(392, 336)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 12
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'ParamFlowPanel
        '
        Me.ParamFlowPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ParamFlowPanel.BackColor = System.Drawing.Color.Transparent
        Me.ParamFlowPanel.Controls.Add(Me.ActivePanel)
        Me.ParamFlowPanel.Controls.Add(Me.NewCasePanel)
        Me.ParamFlowPanel.Controls.Add(Me.RulePanel)
        Me.ParamFlowPanel.Controls.Add(Me.GroupPanel)
        Me.ParamFlowPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.ParamFlowPanel.Location = New System.Drawing.Point(30, 202)
        Me.ParamFlowPanel.Name = "flpParam"
        Me.ParamFlowPanel.Size = New System.Drawing.Size(528, 128)
        Me.ParamFlowPanel.TabIndex = 18
        '
        'ActivePanel
        '
        Me.ActivePanel.Controls.Add(Me.FieldPanel)
        Me.ActivePanel.Controls.Add(Me.CellPanel)
        Me.ActivePanel.Controls.Add(Me.JumpToCellRadio)
        Me.ActivePanel.Controls.Add(Me.JumpToFieldRadio)
        Me.ActivePanel.Controls.Add(Me.MetroLabel4)
        Me.ActivePanel.Location = New System.Drawing.Point(3, 3)
        Me.ActivePanel.Name = "palActive"
        Me.ActivePanel.Size = New System.Drawing.Size(521, 125)
        Me.ActivePanel.TabIndex = 19
        '
        'FieldPanel
        '
        Me.FieldPanel.Controls.Add(Me.TriggerLinkCheck)
        Me.FieldPanel.Controls.Add(Me.MetroLabel1)
        Me.FieldPanel.Controls.Add(Me.FieldNameTextBox)
        Me.FieldPanel.Controls.Add(Me.SelectFieldButton)
        Me.FieldPanel.Location = New System.Drawing.Point(-5, 37)
        Me.FieldPanel.Name = "pnlFld"
        Me.FieldPanel.Size = New System.Drawing.Size(505, 69)
        Me.FieldPanel.TabIndex = 19
        '
        'TriggerLinkCheck
        '
        Me.TriggerLinkCheck.AutoSize = True
        Me.TriggerLinkCheck.BackColor = System.Drawing.Color.Transparent
        Me.TriggerLinkCheck.Location = New System.Drawing.Point(118, 40)
        Me.TriggerLinkCheck.Name = "chkTriggerLink"
        Me.TriggerLinkCheck.Size = New System.Drawing.Size(156, 17)
        Me.TriggerLinkCheck.TabIndex = 20
        Me.TriggerLinkCheck.Tag = "70946"
        Me.TriggerLinkCheck.Text = "自动触发超链接（如有）"
        Me.TriggerLinkCheck.UseSelectable = True
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel1.Location = New System.Drawing.Point(3, 7)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(68, 20)
        Me.MetroLabel1.TabIndex = 19
        Me.MetroLabel1.Tag = "70945"
        Me.MetroLabel1.Text = "目的字段:"
        '
        'FieldNameTextBox
        '
        '
        '
        '
        Me.FieldNameTextBox.CustomButton.Image = Nothing
        Me.FieldNameTextBox.CustomButton.Location = New System.Drawing.Point(321, 1)
        Me.FieldNameTextBox.CustomButton.Name = ""
        Me.FieldNameTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.FieldNameTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FieldNameTextBox.CustomButton.TabIndex = 1
        Me.FieldNameTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FieldNameTextBox.CustomButton.UseSelectable = True
        Me.FieldNameTextBox.CustomButton.Visible = False
        Me.FieldNameTextBox.Lines = New String(-1) {}
        Me.FieldNameTextBox.Location = New System.Drawing.Point(118, 6)
        Me.FieldNameTextBox.MaxLength = 32767
        Me.FieldNameTextBox.Name = "txtFldName"
        Me.FieldNameTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FieldNameTextBox.ReadOnly = True
        Me.FieldNameTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FieldNameTextBox.SelectedText = ""
        Me.FieldNameTextBox.SelectionLength = 0
        Me.FieldNameTextBox.SelectionStart = 0
        Me.FieldNameTextBox.ShortcutsEnabled = True
        Me.FieldNameTextBox.Size = New System.Drawing.Size(345, 25)
        Me.FieldNameTextBox.TabIndex = 17
        Me.FieldNameTextBox.UseSelectable = True
        Me.FieldNameTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FieldNameTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FieldNameTextBox.WordWrap = True
        '
        'SelectFieldButton
        '
        Me.SelectFieldButton.Location = New System.Drawing.Point(469, 6)
        Me.SelectFieldButton.Name = "btnSelectFld"
        Me.SelectFieldButton.Size = New System.Drawing.Size(32, 25)
        Me.SelectFieldButton.TabIndex = 18
        Me.SelectFieldButton.Text = "..."
        Me.SelectFieldButton.UseSelectable = True
        '
        'CellPanel
        '
        Me.CellPanel.Controls.Add(Me.MetroLabel6)
        Me.CellPanel.Controls.Add(Me.txtRng)
        Me.CellPanel.Controls.Add(Me.btnCellSelector)
        Me.CellPanel.Location = New System.Drawing.Point(-5, 37)
        Me.CellPanel.Name = "pnlCell"
        Me.CellPanel.Size = New System.Drawing.Size(505, 34)
        Me.CellPanel.TabIndex = 19
        '
        'MetroLabel6
        '
        Me.MetroLabel6.AutoSize = True
        Me.MetroLabel6.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel6.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel6.Location = New System.Drawing.Point(3, 7)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(82, 20)
        Me.MetroLabel6.TabIndex = 15
        Me.MetroLabel6.Tag = "70937"
        Me.MetroLabel6.Text = "目的单元格:"
        '
        'txtRng
        '
        '
        '
        '
        Me.txtRng.CustomButton.Image = Nothing
        Me.txtRng.CustomButton.Location = New System.Drawing.Point(321, 1)
        Me.txtRng.CustomButton.Name = ""
        Me.txtRng.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtRng.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtRng.CustomButton.TabIndex = 1
        Me.txtRng.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtRng.CustomButton.UseSelectable = True
        Me.txtRng.CustomButton.Visible = False
        Me.txtRng.Lines = New String(-1) {}
        Me.txtRng.Location = New System.Drawing.Point(116, 4)
        Me.txtRng.MaxLength = 32767
        Me.txtRng.Name = "txtRng"
        Me.txtRng.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtRng.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRng.SelectedText = ""
        Me.txtRng.SelectionLength = 0
        Me.txtRng.SelectionStart = 0
        Me.txtRng.ShortcutsEnabled = True
        Me.txtRng.Size = New System.Drawing.Size(345, 25)
        Me.txtRng.TabIndex = 6
        Me.txtRng.UseSelectable = True
        Me.txtRng.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRng.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtRng.WordWrap = True
        '
        'btnCellSelector
        '
        Me.btnCellSelector.BackgroundImage = CType(resources.GetObject("btnCellSelector.BackgroundImage"), System.Drawing.Image)
        Me.btnCellSelector.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCellSelector.Location = New System.Drawing.Point(467, 6)
        Me.btnCellSelector.Name = "btnCellSelector"
        Me.btnCellSelector.Size = New System.Drawing.Size(21, 21)
        Me.btnCellSelector.TabIndex = 7
        Me.btnCellSelector.Tag = ""
        Me.btnCellSelector.UseSelectable = True
        '
        'JumpToCellRadio
        '
        Me.JumpToCellRadio.AutoSize = True
        Me.JumpToCellRadio.Location = New System.Drawing.Point(274, 14)
        Me.JumpToCellRadio.Name = "rdoJumpToCell"
        Me.JumpToCellRadio.Size = New System.Drawing.Size(120, 17)
        Me.JumpToCellRadio.TabIndex = 16
        Me.JumpToCellRadio.TabStop = True
        Me.JumpToCellRadio.Tag = "R70942"
        Me.JumpToCellRadio.Text = "跳转到固定单元格"
        Me.JumpToCellRadio.UseSelectable = True
        '
        'JumpToFieldRadio
        '
        Me.JumpToFieldRadio.AutoSize = True
        Me.JumpToFieldRadio.Location = New System.Drawing.Point(113, 14)
        Me.JumpToFieldRadio.Name = "rdoJumpToField"
        Me.JumpToFieldRadio.Size = New System.Drawing.Size(84, 17)
        Me.JumpToFieldRadio.TabIndex = 16
        Me.JumpToFieldRadio.TabStop = True
        Me.JumpToFieldRadio.Tag = "R70943"
        Me.JumpToFieldRadio.Text = "跳转到字段"
        Me.JumpToFieldRadio.UseSelectable = True
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel4.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel4.Location = New System.Drawing.Point(-3, 11)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(68, 20)
        Me.MetroLabel4.TabIndex = 15
        Me.MetroLabel4.Tag = "70947"
        Me.MetroLabel4.Text = "跳转类型:"
        '
        'NewCasePanel
        '
        Me.NewCasePanel.Controls.Add(Me.txtRtName)
        Me.NewCasePanel.Controls.Add(Me.MetroLabel7)
        Me.NewCasePanel.Controls.Add(Me.cmdSelectTmp)
        Me.NewCasePanel.Location = New System.Drawing.Point(530, 3)
        Me.NewCasePanel.Name = "palNewCase"
        Me.NewCasePanel.Size = New System.Drawing.Size(521, 43)
        Me.NewCasePanel.TabIndex = 20
        '
        'txtRtName
        '
        '
        '
        '
        Me.txtRtName.CustomButton.Image = Nothing
        Me.txtRtName.CustomButton.Location = New System.Drawing.Point(321, 1)
        Me.txtRtName.CustomButton.Name = ""
        Me.txtRtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtRtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtRtName.CustomButton.TabIndex = 1
        Me.txtRtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtRtName.CustomButton.UseSelectable = True
        Me.txtRtName.CustomButton.Visible = False
        Me.txtRtName.Lines = New String(-1) {}
        Me.txtRtName.Location = New System.Drawing.Point(113, 8)
        Me.txtRtName.MaxLength = 32767
        Me.txtRtName.Name = "txtRtName"
        Me.txtRtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtRtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRtName.SelectedText = ""
        Me.txtRtName.SelectionLength = 0
        Me.txtRtName.SelectionStart = 0
        Me.txtRtName.ShortcutsEnabled = True
        Me.txtRtName.Size = New System.Drawing.Size(345, 25)
        Me.txtRtName.TabIndex = 8
        Me.txtRtName.UseSelectable = True
        Me.txtRtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtRtName.WordWrap = True
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel7.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel7.Location = New System.Drawing.Point(0, 11)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(68, 20)
        Me.MetroLabel7.TabIndex = 15
        Me.MetroLabel7.Tag = "70938"
        Me.MetroLabel7.Text = "模板名称:"
        '
        'cmdSelectTmp
        '
        Me.cmdSelectTmp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelectTmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectTmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectTmp.Location = New System.Drawing.Point(465, 8)
        Me.cmdSelectTmp.Name = "cmdSelectTmp"
        Me.cmdSelectTmp.Size = New System.Drawing.Size(31, 25)
        Me.cmdSelectTmp.TabIndex = 9
        Me.cmdSelectTmp.Text = "..."
        Me.cmdSelectTmp.UseSelectable = True
        '
        'RulePanel
        '
        Me.RulePanel.Controls.Add(Me.MetroLabel8)
        Me.RulePanel.Controls.Add(Me.cboRule)
        Me.RulePanel.Location = New System.Drawing.Point(530, 52)
        Me.RulePanel.Name = "palRule"
        Me.RulePanel.Size = New System.Drawing.Size(521, 42)
        Me.RulePanel.TabIndex = 20
        '
        'MetroLabel8
        '
        Me.MetroLabel8.AutoSize = True
        Me.MetroLabel8.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel8.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel8.Location = New System.Drawing.Point(0, 8)
        Me.MetroLabel8.Name = "MetroLabel8"
        Me.MetroLabel8.Size = New System.Drawing.Size(68, 20)
        Me.MetroLabel8.TabIndex = 15
        Me.MetroLabel8.Tag = "70939"
        Me.MetroLabel8.Text = "表间公式:"
        '
        'cboRule
        '
        Me.cboRule.DisplayMember = "text"
        Me.cboRule.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboRule.ItemData = Nothing
        Me.cboRule.ItemHeight = 22
        Me.cboRule.Location = New System.Drawing.Point(113, 8)
        Me.cboRule.Name = "cboRule"
        Me.cboRule.Size = New System.Drawing.Size(345, 28)
        Me.cboRule.TabIndex = 10
        Me.cboRule.UseSelectable = True
        Me.cboRule.ValueMember = "item"
        '
        'GroupPanel
        '
        Me.GroupPanel.Controls.Add(Me.MetroLabel5)
        Me.GroupPanel.Controls.Add(Me.cboOpGroup)
        Me.GroupPanel.Location = New System.Drawing.Point(1057, 3)
        Me.GroupPanel.Name = "palGrp"
        Me.GroupPanel.Size = New System.Drawing.Size(521, 44)
        Me.GroupPanel.TabIndex = 21
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel5.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel5.Location = New System.Drawing.Point(0, 8)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(54, 20)
        Me.MetroLabel5.TabIndex = 15
        Me.MetroLabel5.Tag = "70940"
        Me.MetroLabel5.Text = "操作组:"
        '
        'cboOpGroup
        '
        Me.cboOpGroup.DisplayMember = "text"
        Me.cboOpGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboOpGroup.ItemData = Nothing
        Me.cboOpGroup.ItemHeight = 22
        Me.cboOpGroup.Location = New System.Drawing.Point(113, 8)
        Me.cboOpGroup.Name = "cboOpGroup"
        Me.cboOpGroup.Size = New System.Drawing.Size(345, 28)
        Me.cboOpGroup.TabIndex = 11
        Me.cboOpGroup.UseSelectable = True
        Me.cboOpGroup.ValueMember = "item"
        '
        'cboAction
        '
        Me.cboAction.DisplayMember = "text"
        Me.cboAction.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboAction.ItemData = Nothing
        Me.cboAction.ItemHeight = 22
        Me.cboAction.Location = New System.Drawing.Point(146, 169)
        Me.cboAction.Name = "cboAction"
        Me.cboAction.Size = New System.Drawing.Size(345, 28)
        Me.cboAction.TabIndex = 4
        Me.cboAction.UseSelectable = True
        Me.cboAction.ValueMember = "item"
        '
        'cboTrigger
        '
        Me.cboTrigger.DisplayMember = "text"
        Me.cboTrigger.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboTrigger.ItemData = Nothing
        Me.cboTrigger.ItemHeight = 22
        Me.cboTrigger.Location = New System.Drawing.Point(146, 127)
        Me.cboTrigger.Name = "cboTrigger"
        Me.cboTrigger.Size = New System.Drawing.Size(345, 28)
        Me.cboTrigger.TabIndex = 3
        Me.cboTrigger.UseSelectable = True
        Me.cboTrigger.ValueMember = "item"
        '
        'txtName
        '
        '
        '
        '
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(321, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Enabled = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(146, 88)
        Me.txtName.MaxLength = 32767
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ReadOnly = True
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(345, 25)
        Me.txtName.TabIndex = 2
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtName.WordWrap = True
        '
        'txtSheetName
        '
        '
        '
        '
        Me.txtSheetName.CustomButton.Image = Nothing
        Me.txtSheetName.CustomButton.Location = New System.Drawing.Point(321, 1)
        Me.txtSheetName.CustomButton.Name = ""
        Me.txtSheetName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtSheetName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSheetName.CustomButton.TabIndex = 1
        Me.txtSheetName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSheetName.CustomButton.UseSelectable = True
        Me.txtSheetName.CustomButton.Visible = False
        Me.txtSheetName.Enabled = False
        Me.txtSheetName.Lines = New String(-1) {}
        Me.txtSheetName.Location = New System.Drawing.Point(146, 49)
        Me.txtSheetName.MaxLength = 32767
        Me.txtSheetName.Name = "txtSheetName"
        Me.txtSheetName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSheetName.ReadOnly = True
        Me.txtSheetName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSheetName.SelectedText = ""
        Me.txtSheetName.SelectionLength = 0
        Me.txtSheetName.SelectionStart = 0
        Me.txtSheetName.ShortcutsEnabled = True
        Me.txtSheetName.Size = New System.Drawing.Size(345, 25)
        Me.txtSheetName.TabIndex = 1
        Me.txtSheetName.UseSelectable = True
        Me.txtSheetName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSheetName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSheetName.WordWrap = True
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel3.Location = New System.Drawing.Point(30, 174)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(68, 20)
        Me.MetroLabel3.TabIndex = 15
        Me.MetroLabel3.Tag = "70941"
        Me.MetroLabel3.Text = "执行动作:"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel2.Location = New System.Drawing.Point(30, 133)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(68, 20)
        Me.MetroLabel2.TabIndex = 15
        Me.MetroLabel2.Tag = "70921"
        Me.MetroLabel2.Text = "触发时机:"
        '
        'lblObj
        '
        Me.lblObj.AutoSize = True
        Me.lblObj.BackColor = System.Drawing.Color.Transparent
        Me.lblObj.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblObj.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblObj.Location = New System.Drawing.Point(30, 92)
        Me.lblObj.Name = "lblObj"
        Me.lblObj.Size = New System.Drawing.Size(54, 20)
        Me.lblObj.TabIndex = 15
        Me.lblObj.Tag = "70919"
        Me.lblObj.Text = "字段名:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(30, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.TabIndex = 15
        Me.Label1.Tag = "70935"
        Me.Label1.Text = "当前工作表:"
        '
        'frmDgn_TmpAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 384)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.ParamFlowPanel)
        Me.Controls.Add(Me.cboAction)
        Me.Controls.Add(Me.cboTrigger)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtSheetName)
        Me.Controls.Add(Me.MetroLabel3)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.lblObj)
        Me.Controls.Add(Me.Label1)
        Me.MinimumSize = New System.Drawing.Size(579, 370)
        Me.Name = "frmDgn_TmpAction"
        Me.Resizable = False
        Me.Tag = "70929"
        Me.Text = "字段单元格附加动作"
        Me.ParamFlowPanel.ResumeLayout(False)
        Me.ActivePanel.ResumeLayout(False)
        Me.ActivePanel.PerformLayout()
        Me.FieldPanel.ResumeLayout(False)
        Me.FieldPanel.PerformLayout()
        Me.CellPanel.ResumeLayout(False)
        Me.CellPanel.PerformLayout()
        Me.NewCasePanel.ResumeLayout(False)
        Me.NewCasePanel.PerformLayout()
        Me.RulePanel.ResumeLayout(False)
        Me.RulePanel.PerformLayout()
        Me.GroupPanel.ResumeLayout(False)
        Me.GroupPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents txtSheetName As MetroFramework.Controls.MetroTextBox
    Private WithEvents cmdSelectTmp As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents cboTrigger As ControlLibrary.MyNoEditCbo
    Private WithEvents lblObj As MetroFramework.Controls.MetroLabel
    Private WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents cboAction As ControlLibrary.MyNoEditCbo
    Friend WithEvents ParamFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ActivePanel As System.Windows.Forms.Panel
    Private WithEvents txtRng As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel6 As MetroFramework.Controls.MetroLabel
    Friend WithEvents NewCasePanel As System.Windows.Forms.Panel
    Private WithEvents txtRtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel7 As MetroFramework.Controls.MetroLabel
    Friend WithEvents RulePanel As System.Windows.Forms.Panel
    Private WithEvents MetroLabel8 As MetroFramework.Controls.MetroLabel
    Private WithEvents cboRule As ControlLibrary.MyNoEditCbo
    Friend WithEvents GroupPanel As System.Windows.Forms.Panel
    Private WithEvents MetroLabel5 As MetroFramework.Controls.MetroLabel
    Private WithEvents cboOpGroup As ControlLibrary.MyNoEditCbo
    Private WithEvents btnCellSelector As MetroFramework.Controls.MetroButton
    Private WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents JumpToFieldRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents JumpToCellRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents SelectFieldButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FieldNameTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents CellPanel As System.Windows.Forms.Panel
    Friend WithEvents FieldPanel As System.Windows.Forms.Panel
    Private WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents TriggerLinkCheck As MetroFramework.Controls.MetroCheckBox
End Class
End Namespace
