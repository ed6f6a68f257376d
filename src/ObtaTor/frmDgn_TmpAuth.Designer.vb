Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_TmpAuth
    Inherits BaseDialogForm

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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnOk = New MetroFramework.Controls.MetroButton()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.grdAuth = New ControlLibrary.MyGrid()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.tvFldHidden = New ControlLibrary.MyNewTree()
        Me.lblMarkHideItemScope = New MetroFramework.Controls.MetroLabel()
        Me.cboHidden = New ControlLibrary.MyNoEditCbo()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.chkSelfUpd = New MetroFramework.Controls.MetroCheckBox()
        Me.tvFldEdit = New ControlLibrary.MyNewTree()
        Me.cboEdit = New ControlLibrary.MyNoEditCbo()
        Me.lblMarkFillableItemScope = New MetroFramework.Controls.MetroLabel()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cboReadScope = New ControlLibrary.MyNoEditCbo()
        Me.lblMarkSelScope = New MetroFramework.Controls.MetroLabel()
        Me.grpAddCond = New ControlLibrary.MyGroupBox(Me.components)
        Me.chkBySub = New MetroFramework.Controls.MetroCheckBox()
        Me.chkInProc = New MetroFramework.Controls.MetroCheckBox()
        Me.grpDanCond = New ControlLibrary.MyGroupBox(Me.components)
        Me.btnSel = New MetroFramework.Controls.MetroButton()
        Me.txtExpDesc = New MetroFramework.Controls.MetroTextBox()
        Me.chkFld5 = New MetroFramework.Controls.MetroCheckBox()
        Me.cboFld4 = New ControlLibrary.MyNoEditCbo()
        Me.chkFld4 = New MetroFramework.Controls.MetroCheckBox()
        Me.cboFld3 = New ControlLibrary.MyNoEditCbo()
        Me.chkFld3 = New MetroFramework.Controls.MetroCheckBox()
        Me.cboFld2 = New ControlLibrary.MyNoEditCbo()
        Me.chkFld2 = New MetroFramework.Controls.MetroCheckBox()
        Me.cboFld1 = New ControlLibrary.MyNoEditCbo()
        Me.chkFld1 = New MetroFramework.Controls.MetroCheckBox()
        Me.btnAddRole = New MetroFramework.Controls.MetroButton()
        Me.btnAddUser = New MetroFramework.Controls.MetroButton()
        Me.btnDelRole = New MetroFramework.Controls.MetroButton()
        Me.btnDesigner = New MetroFramework.Controls.MetroButton()
        Me.lblOpRole = New MetroFramework.Controls.MetroLabel()
        CType(Me.grdAuth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpAddCond.SuspendLayout()
        Me.grpDanCond.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Highlight = True
        Me.btnOk.Location = New System.Drawing.Point(577, 507)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Tag = "R1"
        Me.btnOk.Text = "确定"
        Me.btnOk.UseSelectable = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(577, 538)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag = "R2"
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseSelectable = True
        '
        'grdAuth
        '
        Me.grdAuth.AllowUserToAddRows = False
        Me.grdAuth.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdAuth.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAuth.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuth.AutoSort = True
        Me.grdAuth.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdAuth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAuth.ChkMultiSelect = False
        Me.grdAuth.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdAuth.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdAuth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAuth.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdAuth.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuth.GridColor = System.Drawing.SystemColors.Control
        Me.grdAuth.ImageValue = Nothing
        Me.grdAuth.Location = New System.Drawing.Point(12, 63)
        Me.grdAuth.MultiSelect = False
        Me.grdAuth.MultiSelectChecked = False
        Me.grdAuth.Name = "grdAuth"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdAuth.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdAuth.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.grdAuth.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdAuth.RowTemplate.Height = 23
        Me.grdAuth.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAuth.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuth.Size = New System.Drawing.Size(559, 208)
        Me.grdAuth.TabIndex = 2
        Me.grdAuth.Value = Nothing
        Me.grdAuth.ValueIsIcon = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(13, 277)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(558, 284)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage2.Controls.Add(Me.tvFldHidden)
        Me.TabPage2.Controls.Add(Me.lblMarkHideItemScope)
        Me.TabPage2.Controls.Add(Me.cboHidden)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(550, 254)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "48506"
        Me.TabPage2.Text = "隐藏字段R48506"
        '
        'tvFldHidden
        '
        Me.tvFldHidden.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvFldHidden.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.tvFldHidden.CreateNewTree = False
        Me.tvFldHidden.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvFldHidden.HasBorder = True
        Me.tvFldHidden.ImgTreeList = Nothing
        Me.tvFldHidden.Location = New System.Drawing.Point(177, 6)
        Me.tvFldHidden.Name = "tvFldHidden"
        Me.tvFldHidden.Scrollable = True
        Me.tvFldHidden.SelectedNode = Nothing
        Me.tvFldHidden.Size = New System.Drawing.Size(367, 242)
        Me.tvFldHidden.TabIndex = 2
        '
        'lblMarkHideItemScope
        '
        Me.lblMarkHideItemScope.AutoSize = True
        Me.lblMarkHideItemScope.Location = New System.Drawing.Point(10, 15)
        Me.lblMarkHideItemScope.Name = "lblMarkHideItemScope"
        Me.lblMarkHideItemScope.Size = New System.Drawing.Size(142, 20)
        Me.lblMarkHideItemScope.TabIndex = 1
        Me.lblMarkHideItemScope.Tag = "48518"
        Me.lblMarkHideItemScope.Text = "隐藏字段范围R48518"
        '
        'cboHidden
        '
        Me.cboHidden.DisplayMember = "text"
        Me.cboHidden.FormattingEnabled = True
        Me.cboHidden.ItemData = Nothing
        Me.cboHidden.ItemHeight = 22
        Me.cboHidden.Location = New System.Drawing.Point(12, 43)
        Me.cboHidden.Name = "cboHidden"
        Me.cboHidden.Size = New System.Drawing.Size(159, 28)
        Me.cboHidden.TabIndex = 0
        Me.cboHidden.UseSelectable = True
        Me.cboHidden.ValueMember = "item"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage3.Controls.Add(Me.chkSelfUpd)
        Me.TabPage3.Controls.Add(Me.tvFldEdit)
        Me.TabPage3.Controls.Add(Me.cboEdit)
        Me.TabPage3.Controls.Add(Me.lblMarkFillableItemScope)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(550, 254)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "48507"
        Me.TabPage3.Text = "高级填报R48507"
        '
        'chkSelfUpd
        '
        Me.chkSelfUpd.AutoSize = True
        Me.chkSelfUpd.Location = New System.Drawing.Point(12, 163)
        Me.chkSelfUpd.Name = "chkSelfUpd"
        Me.chkSelfUpd.Size = New System.Drawing.Size(127, 17)
        Me.chkSelfUpd.TabIndex = 3
        Me.chkSelfUpd.Tag = "48520"
        Me.chkSelfUpd.Text = "仅本人可改R48520"
        Me.chkSelfUpd.UseSelectable = True
        '
        'tvFldEdit
        '
        Me.tvFldEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvFldEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.tvFldEdit.CreateNewTree = False
        Me.tvFldEdit.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvFldEdit.HasBorder = True
        Me.tvFldEdit.ImgTreeList = Nothing
        Me.tvFldEdit.Location = New System.Drawing.Point(177, 6)
        Me.tvFldEdit.Name = "tvFldEdit"
        Me.tvFldEdit.Scrollable = True
        Me.tvFldEdit.SelectedNode = Nothing
        Me.tvFldEdit.Size = New System.Drawing.Size(358, 244)
        Me.tvFldEdit.TabIndex = 2
        '
        'cboEdit
        '
        Me.cboEdit.DisplayMember = "text"
        Me.cboEdit.FormattingEnabled = True
        Me.cboEdit.ItemData = Nothing
        Me.cboEdit.ItemHeight = 22
        Me.cboEdit.Location = New System.Drawing.Point(12, 42)
        Me.cboEdit.Name = "cboEdit"
        Me.cboEdit.Size = New System.Drawing.Size(159, 28)
        Me.cboEdit.TabIndex = 1
        Me.cboEdit.UseSelectable = True
        Me.cboEdit.ValueMember = "item"
        '
        'lblMarkFillableItemScope
        '
        Me.lblMarkFillableItemScope.AutoSize = True
        Me.lblMarkFillableItemScope.Location = New System.Drawing.Point(10, 15)
        Me.lblMarkFillableItemScope.Name = "lblMarkFillableItemScope"
        Me.lblMarkFillableItemScope.Size = New System.Drawing.Size(170, 20)
        Me.lblMarkFillableItemScope.TabIndex = 0
        Me.lblMarkFillableItemScope.Tag = "48519"
        Me.lblMarkFillableItemScope.Text = "可填报的字段范围R48519"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage1.Controls.Add(Me.cboReadScope)
        Me.TabPage1.Controls.Add(Me.lblMarkSelScope)
        Me.TabPage1.Controls.Add(Me.grpAddCond)
        Me.TabPage1.Controls.Add(Me.grpDanCond)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(550, 254)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "48505"
        Me.TabPage1.Text = "高级查阅R48505"
        '
        'cboReadScope
        '
        Me.cboReadScope.DisplayMember = "text"
        Me.cboReadScope.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboReadScope.FormattingEnabled = True
        Me.cboReadScope.ItemData = Nothing
        Me.cboReadScope.ItemHeight = 22
        Me.cboReadScope.Location = New System.Drawing.Point(94, 12)
        Me.cboReadScope.Name = "cboReadScope"
        Me.cboReadScope.Size = New System.Drawing.Size(316, 28)
        Me.cboReadScope.TabIndex = 1
        Me.cboReadScope.UseSelectable = True
        Me.cboReadScope.ValueMember = "item"
        '
        'lblMarkSelScope
        '
        Me.lblMarkSelScope.AutoSize = True
        Me.lblMarkSelScope.Location = New System.Drawing.Point(10, 16)
        Me.lblMarkSelScope.Name = "lblMarkSelScope"
        Me.lblMarkSelScope.Size = New System.Drawing.Size(128, 20)
        Me.lblMarkSelScope.TabIndex = 0
        Me.lblMarkSelScope.Tag = "48510"
        Me.lblMarkSelScope.Text = "查询范围：R48510"
        '
        'grpAddCond
        '
        Me.grpAddCond.Controls.Add(Me.chkBySub)
        Me.grpAddCond.Controls.Add(Me.chkInProc)
        Me.grpAddCond.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpAddCond.Location = New System.Drawing.Point(12, 46)
        Me.grpAddCond.Name = "grpAddCond"
        Me.grpAddCond.Size = New System.Drawing.Size(514, 202)
        Me.grpAddCond.TabIndex = 11
        Me.grpAddCond.TabStop = False
        Me.grpAddCond.Tag = "25845"
        Me.grpAddCond.Text = "附件条件"
        Me.grpAddCond.Visible = False
        '
        'chkBySub
        '
        Me.chkBySub.AutoSize = True
        Me.chkBySub.Location = New System.Drawing.Point(25, 53)
        Me.chkBySub.Name = "chkBySub"
        Me.chkBySub.Size = New System.Drawing.Size(144, 17)
        Me.chkBySub.TabIndex = 1
        Me.chkBySub.Tag = "25844"
        Me.chkBySub.Text = "还包括本人下属填报的"
        Me.chkBySub.UseSelectable = True
        '
        'chkInProc
        '
        Me.chkInProc.AutoSize = True
        Me.chkInProc.Location = New System.Drawing.Point(25, 27)
        Me.chkInProc.Name = "chkInProc"
        Me.chkInProc.Size = New System.Drawing.Size(144, 17)
        Me.chkInProc.TabIndex = 0
        Me.chkInProc.Tag = "25843"
        Me.chkInProc.Text = "还包括本人参与流程的"
        Me.chkInProc.UseSelectable = True
        '
        'grpDanCond
        '
        Me.grpDanCond.Controls.Add(Me.btnSel)
        Me.grpDanCond.Controls.Add(Me.txtExpDesc)
        Me.grpDanCond.Controls.Add(Me.chkFld5)
        Me.grpDanCond.Controls.Add(Me.cboFld4)
        Me.grpDanCond.Controls.Add(Me.chkFld4)
        Me.grpDanCond.Controls.Add(Me.cboFld3)
        Me.grpDanCond.Controls.Add(Me.chkFld3)
        Me.grpDanCond.Controls.Add(Me.cboFld2)
        Me.grpDanCond.Controls.Add(Me.chkFld2)
        Me.grpDanCond.Controls.Add(Me.cboFld1)
        Me.grpDanCond.Controls.Add(Me.chkFld1)
        Me.grpDanCond.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpDanCond.Location = New System.Drawing.Point(12, 46)
        Me.grpDanCond.Name = "grpDanCond"
        Me.grpDanCond.Size = New System.Drawing.Size(514, 202)
        Me.grpDanCond.TabIndex = 2
        Me.grpDanCond.TabStop = False
        Me.grpDanCond.Tag = "48511"
        Me.grpDanCond.Text = "动态条件R48511"
        Me.grpDanCond.Visible = False
        '
        'btnSel
        '
        Me.btnSel.Enabled = False
        Me.btnSel.Location = New System.Drawing.Point(138, 152)
        Me.btnSel.Name = "btnSel"
        Me.btnSel.Size = New System.Drawing.Size(35, 25)
        Me.btnSel.TabIndex = 10
        Me.btnSel.Text = "..."
        Me.btnSel.UseSelectable = True
        '
        'txtExpDesc
        '
        '
        '
        '
        Me.txtExpDesc.CustomButton.Image = Nothing
        Me.txtExpDesc.CustomButton.Location = New System.Drawing.Point(291, 2)
        Me.txtExpDesc.CustomButton.Name = ""
        Me.txtExpDesc.CustomButton.Size = New System.Drawing.Size(39, 39)
        Me.txtExpDesc.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtExpDesc.CustomButton.TabIndex = 1
        Me.txtExpDesc.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtExpDesc.CustomButton.UseSelectable = True
        Me.txtExpDesc.CustomButton.Visible = False
        Me.txtExpDesc.Lines = New String(-1) {}
        Me.txtExpDesc.Location = New System.Drawing.Point(175, 152)
        Me.txtExpDesc.MaxLength = 32767
        Me.txtExpDesc.Multiline = True
        Me.txtExpDesc.Name = "txtExpDesc"
        Me.txtExpDesc.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtExpDesc.ReadOnly = True
        Me.txtExpDesc.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExpDesc.SelectedText = ""
        Me.txtExpDesc.SelectionLength = 0
        Me.txtExpDesc.SelectionStart = 0
        Me.txtExpDesc.ShortcutsEnabled = True
        Me.txtExpDesc.Size = New System.Drawing.Size(333, 44)
        Me.txtExpDesc.TabIndex = 9
        Me.txtExpDesc.UseSelectable = True
        Me.txtExpDesc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtExpDesc.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtExpDesc.WordWrap = True
        '
        'chkFld5
        '
        Me.chkFld5.AutoSize = True
        Me.chkFld5.Location = New System.Drawing.Point(8, 152)
        Me.chkFld5.Name = "chkFld5"
        Me.chkFld5.Size = New System.Drawing.Size(127, 17)
        Me.chkFld5.TabIndex = 8
        Me.chkFld5.Tag = "48516"
        Me.chkFld5.Text = "自定义条件R48516"
        Me.chkFld5.UseSelectable = True
        '
        'cboFld4
        '
        Me.cboFld4.DisplayMember = "text"
        Me.cboFld4.Enabled = False
        Me.cboFld4.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboFld4.FormattingEnabled = True
        Me.cboFld4.ItemData = Nothing
        Me.cboFld4.Location = New System.Drawing.Point(175, 118)
        Me.cboFld4.Name = "cboFld4"
        Me.cboFld4.Size = New System.Drawing.Size(223, 27)
        Me.cboFld4.TabIndex = 7
        Me.cboFld4.UseSelectable = True
        Me.cboFld4.ValueMember = "item"
        '
        'chkFld4
        '
        Me.chkFld4.AutoSize = True
        Me.chkFld4.Location = New System.Drawing.Point(8, 124)
        Me.chkFld4.Name = "chkFld4"
        Me.chkFld4.Size = New System.Drawing.Size(199, 17)
        Me.chkFld4.TabIndex = 6
        Me.chkFld4.Tag = "48515"
        Me.chkFld4.Text = "本人下属的唯一姓名等于R48515"
        Me.chkFld4.UseSelectable = True
        '
        'cboFld3
        '
        Me.cboFld3.DisplayMember = "text"
        Me.cboFld3.Enabled = False
        Me.cboFld3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboFld3.FormattingEnabled = True
        Me.cboFld3.ItemData = Nothing
        Me.cboFld3.Location = New System.Drawing.Point(175, 84)
        Me.cboFld3.Name = "cboFld3"
        Me.cboFld3.Size = New System.Drawing.Size(223, 27)
        Me.cboFld3.TabIndex = 5
        Me.cboFld3.UseSelectable = True
        Me.cboFld3.ValueMember = "item"
        '
        'chkFld3
        '
        Me.chkFld3.AutoSize = True
        Me.chkFld3.Location = New System.Drawing.Point(8, 90)
        Me.chkFld3.Name = "chkFld3"
        Me.chkFld3.Size = New System.Drawing.Size(187, 17)
        Me.chkFld3.TabIndex = 4
        Me.chkFld3.Tag = "48514"
        Me.chkFld3.Text = "本人所在机构全称等于R48514"
        Me.chkFld3.UseSelectable = True
        '
        'cboFld2
        '
        Me.cboFld2.DisplayMember = "text"
        Me.cboFld2.Enabled = False
        Me.cboFld2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboFld2.FormattingEnabled = True
        Me.cboFld2.ItemData = Nothing
        Me.cboFld2.Location = New System.Drawing.Point(175, 50)
        Me.cboFld2.Name = "cboFld2"
        Me.cboFld2.Size = New System.Drawing.Size(223, 27)
        Me.cboFld2.TabIndex = 3
        Me.cboFld2.UseSelectable = True
        Me.cboFld2.ValueMember = "item"
        '
        'chkFld2
        '
        Me.chkFld2.AutoSize = True
        Me.chkFld2.Location = New System.Drawing.Point(8, 56)
        Me.chkFld2.Name = "chkFld2"
        Me.chkFld2.Size = New System.Drawing.Size(163, 17)
        Me.chkFld2.TabIndex = 2
        Me.chkFld2.Tag = "48513"
        Me.chkFld2.Text = "本人部门全称等于R48513"
        Me.chkFld2.UseSelectable = True
        '
        'cboFld1
        '
        Me.cboFld1.DisplayMember = "text"
        Me.cboFld1.Enabled = False
        Me.cboFld1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboFld1.FormattingEnabled = True
        Me.cboFld1.ItemData = Nothing
        Me.cboFld1.Location = New System.Drawing.Point(175, 16)
        Me.cboFld1.Name = "cboFld1"
        Me.cboFld1.Size = New System.Drawing.Size(223, 27)
        Me.cboFld1.TabIndex = 1
        Me.cboFld1.UseSelectable = True
        Me.cboFld1.ValueMember = "item"
        '
        'chkFld1
        '
        Me.chkFld1.AutoSize = True
        Me.chkFld1.Location = New System.Drawing.Point(8, 22)
        Me.chkFld1.Name = "chkFld1"
        Me.chkFld1.Size = New System.Drawing.Size(163, 17)
        Me.chkFld1.TabIndex = 0
        Me.chkFld1.Tag = "48512"
        Me.chkFld1.Text = "本人唯一姓名等于R48512"
        Me.chkFld1.UseSelectable = True
        '
        'btnAddRole
        '
        Me.btnAddRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddRole.Location = New System.Drawing.Point(577, 63)
        Me.btnAddRole.Name = "btnAddRole"
        Me.btnAddRole.Size = New System.Drawing.Size(75, 25)
        Me.btnAddRole.TabIndex = 4
        Me.btnAddRole.Tag = "25817"
        Me.btnAddRole.Text = "添加角色R25817"
        Me.btnAddRole.UseSelectable = True
        '
        'btnAddUser
        '
        Me.btnAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddUser.Location = New System.Drawing.Point(577, 94)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(75, 25)
        Me.btnAddUser.TabIndex = 5
        Me.btnAddUser.Tag = "52992"
        Me.btnAddUser.Text = "添加用户52992"
        Me.btnAddUser.UseSelectable = True
        '
        'btnDelRole
        '
        Me.btnDelRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelRole.Location = New System.Drawing.Point(577, 125)
        Me.btnDelRole.Name = "btnDelRole"
        Me.btnDelRole.Size = New System.Drawing.Size(75, 25)
        Me.btnDelRole.TabIndex = 6
        Me.btnDelRole.Tag = "25818"
        Me.btnDelRole.Text = "删除项目R25818"
        Me.btnDelRole.UseSelectable = True
        '
        'btnDesigner
        '
        Me.btnDesigner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDesigner.Location = New System.Drawing.Point(577, 246)
        Me.btnDesigner.Name = "btnDesigner"
        Me.btnDesigner.Size = New System.Drawing.Size(75, 25)
        Me.btnDesigner.TabIndex = 7
        Me.btnDesigner.Tag = "48503"
        Me.btnDesigner.Text = "设计权限R48503"
        Me.btnDesigner.UseSelectable = True
        Me.btnDesigner.Visible = False
        '
        'lblOpRole
        '
        Me.lblOpRole.AutoSize = True
        Me.lblOpRole.BackColor = System.Drawing.Color.Transparent
        Me.lblOpRole.Location = New System.Drawing.Point(12, 40)
        Me.lblOpRole.Name = "lblOpRole"
        Me.lblOpRole.Size = New System.Drawing.Size(240, 20)
        Me.lblOpRole.TabIndex = 8
        Me.lblOpRole.Tag = "48501"
        Me.lblOpRole.Text = "选择有权操作此模板的角色：R48501"
        '
        'frmDgn_TmpAuth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(667, 576)
        Me.Controls.Add(Me.lblOpRole)
        Me.Controls.Add(Me.btnDesigner)
        Me.Controls.Add(Me.btnDelRole)
        Me.Controls.Add(Me.btnAddUser)
        Me.Controls.Add(Me.btnAddRole)
        Me.Controls.Add(Me.grdAuth)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.TabControl1)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_TmpAuth"
        Me.ShowInTaskbar = False
        Me.Tag = "48500"
        Me.Text = "模板权限R48500"
        CType(Me.grdAuth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.grpAddCond.ResumeLayout(False)
        Me.grpAddCond.PerformLayout()
        Me.grpDanCond.ResumeLayout(False)
        Me.grpDanCond.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnOk As MetroFramework.Controls.MetroButton
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents grdAuth As ControlLibrary.MyGrid
    Private WithEvents TabControl1 As System.Windows.Forms.TabControl
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents TabPage2 As System.Windows.Forms.TabPage
    Private WithEvents btnAddRole As MetroFramework.Controls.MetroButton
    Private WithEvents btnAddUser As MetroFramework.Controls.MetroButton
    Private WithEvents btnDelRole As MetroFramework.Controls.MetroButton
    Private WithEvents btnDesigner As MetroFramework.Controls.MetroButton
    Private WithEvents TabPage3 As System.Windows.Forms.TabPage
    Private WithEvents lblOpRole As MetroFramework.Controls.MetroLabel
    Private WithEvents grpDanCond As ControlLibrary.MyGroupBox
    Private WithEvents cboFld1 As ControlLibrary.MyNoEditCbo
    Private WithEvents chkFld1 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents cboReadScope As ControlLibrary.MyNoEditCbo
    Private WithEvents lblMarkSelScope As MetroFramework.Controls.MetroLabel
    Private WithEvents chkFld5 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents cboFld4 As ControlLibrary.MyNoEditCbo
    Private WithEvents chkFld4 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents cboFld3 As ControlLibrary.MyNoEditCbo
    Private WithEvents chkFld3 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents cboFld2 As ControlLibrary.MyNoEditCbo
    Private WithEvents chkFld2 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents btnSel As MetroFramework.Controls.MetroButton
    Private WithEvents txtExpDesc As MetroFramework.Controls.MetroTextBox
    Private WithEvents tvFldHidden As ControlLibrary.MyNewTree
    Private WithEvents lblMarkHideItemScope As MetroFramework.Controls.MetroLabel
    Private WithEvents cboHidden As ControlLibrary.MyNoEditCbo
    Private WithEvents chkSelfUpd As MetroFramework.Controls.MetroCheckBox
    Private WithEvents tvFldEdit As ControlLibrary.MyNewTree
    Private WithEvents cboEdit As ControlLibrary.MyNoEditCbo
    Private WithEvents lblMarkFillableItemScope As MetroFramework.Controls.MetroLabel
    Private WithEvents grpAddCond As ControlLibrary.MyGroupBox
    Private WithEvents chkInProc As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkBySub As MetroFramework.Controls.MetroCheckBox

End Class
End Namespace
