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
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.btnOK = New MetroFramework.Controls.MetroButton()
        Me.MainTabControl = New System.Windows.Forms.TabControl()
        Me._tabPage4 = New System.Windows.Forms.TabPage()
        Me.btnClearLogo = New MetroFramework.Controls.MetroButton()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.btnSelFile = New MetroFramework.Controls.MetroButton()
        Me.chkQryClosePromptSave = New MetroFramework.Controls.MetroCheckBox()
        Me.rboSaveToLocal = New MetroFramework.Controls.MetroCheckBox()
        Me.rboQryOnly = New MetroFramework.Controls.MetroCheckBox()
        Me.btnClass = New MetroFramework.Controls.MetroButton()
        Me.lblCrtTime = New MetroFramework.Controls.MetroLabel()
        Me.lblCreator = New MetroFramework.Controls.MetroLabel()
        Me.lblLstUptTime = New MetroFramework.Controls.MetroLabel()
        Me.lblLstUpt = New MetroFramework.Controls.MetroLabel()
        Me._label4 = New MetroFramework.Controls.MetroLabel()
        Me._label5 = New MetroFramework.Controls.MetroLabel()
        Me._label6 = New MetroFramework.Controls.MetroLabel()
        Me._label7 = New MetroFramework.Controls.MetroLabel()
        Me.txtSort = New MetroFramework.Controls.MetroTextBox()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.txtNum = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel5 = New MetroFramework.Controls.MetroLabel()
        Me.lblMarkTmpClassic = New MetroFramework.Controls.MetroLabel()
        Me._label2 = New MetroFramework.Controls.MetroLabel()
        Me._label3 = New MetroFramework.Controls.MetroLabel()
        Me._tabPage1 = New System.Windows.Forms.TabPage()
        Me.rboIsCAX = New MetroFramework.Controls.MetroCheckBox()
        Me._docMatchGroup = New ControlLibrary.MyGroupBox(Me._components)
        Me.rboVer = New MetroFramework.Controls.MetroRadioButton()
        Me.rboDoc = New MetroFramework.Controls.MetroRadioButton()
        Me._bindDocTypeGroup = New ControlLibrary.MyGroupBox(Me._components)
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.chkSolidWork = New MetroFramework.Controls.MetroCheckBox()
        Me.chkProE = New MetroFramework.Controls.MetroCheckBox()
        Me.chkAutoCAD = New MetroFramework.Controls.MetroCheckBox()
        Me._roleTab = New System.Windows.Forms.TabPage()
        Me.btnCpyAuthToOther = New MetroFramework.Controls.MetroButton()
        Me.GrdAuth = New ControlLibrary.MyGrid()
        Me.btnCpyAuth = New MetroFramework.Controls.MetroButton()
        Me.btnDsnAuth = New MetroFramework.Controls.MetroButton()
        Me.btnAdvAuth = New MetroFramework.Controls.MetroButton()
        Me.btnDelItem = New MetroFramework.Controls.MetroButton()
        Me.btnAddUser = New MetroFramework.Controls.MetroButton()
        Me.btnAddRole = New MetroFramework.Controls.MetroButton()
        Me._label8 = New MetroFramework.Controls.MetroLabel()
        Me._promptPrintTab = New System.Windows.Forms.TabPage()
        Me.grpPrint = New ControlLibrary.MyGroupBox(Me._components)
        Me.txtPrintTimes = New System.Windows.Forms.NumericUpDown()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.cboPntItem = New ControlLibrary.MyNoEditCbo()
        Me.chkUseWfPrintRead = New MetroFramework.Controls.MetroCheckBox()
        Me.chkFbnPntBfSv = New MetroFramework.Controls.MetroCheckBox()
        Me.chkSuccSvPntTip = New MetroFramework.Controls.MetroCheckBox()
        Me._groupBox4 = New ControlLibrary.MyGroupBox(Me._components)
        Me.chkLockSyncData = New MetroFramework.Controls.MetroCheckBox()
        Me.chkEnableShareDoc = New MetroFramework.Controls.MetroCheckBox()
        Me.chkPromptNextSilent = New MetroFramework.Controls.MetroCheckBox()
        Me.SecondCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.FirstCaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.txtInterval = New System.Windows.Forms.NumericUpDown()
        Me.cboInterval = New ControlLibrary.MyNoEditCbo()
        Me.chkTimingSave = New MetroFramework.Controls.MetroCheckBox()
        Me.chkIgnoreFile = New MetroFramework.Controls.MetroCheckBox()
        Me.chkNoPrompSave = New MetroFramework.Controls.MetroCheckBox()
        Me.chkPromptNext = New MetroFramework.Controls.MetroCheckBox()
        Me.chkSvCpy = New MetroFramework.Controls.MetroCheckBox()
        Me.chkAftSvAutoClose = New MetroFramework.Controls.MetroCheckBox()
        Me.chkOnSvPopWin = New MetroFramework.Controls.MetroCheckBox()
        Me.chkPreSvSvxls = New MetroFramework.Controls.MetroCheckBox()
        Me.chkPreSvChkDttp = New MetroFramework.Controls.MetroCheckBox()
        Me.chkPreSvChkCell = New MetroFramework.Controls.MetroCheckBox()
        Me._groupBox5 = New ControlLibrary.MyGroupBox(Me._components)
        Me.chkPasteKeepFormula = New MetroFramework.Controls.MetroCheckBox()
        Me.chkForbiddenCopyNew = New MetroFramework.Controls.MetroCheckBox()
        Me.chkMouseEnterShowPic = New MetroFramework.Controls.MetroCheckBox()
        Me.chkThumbShowInGrid = New MetroFramework.Controls.MetroCheckBox()
        Me.chkDisableExlEventWhenGetFinger = New MetroFramework.Controls.MetroCheckBox()
        Me.ChkMakeThumbnail = New MetroFramework.Controls.MetroCheckBox()
        Me.chkFlActpstCtt = New MetroFramework.Controls.MetroCheckBox()
        Me.chkFlActFbnPst = New MetroFramework.Controls.MetroCheckBox()
        Me._groupBox3 = New ControlLibrary.MyGroupBox(Me._components)
        Me.chkOnProCalculationFmlUpd = New MetroFramework.Controls.MetroCheckBox()
        Me.chkOnProCalculationFml = New MetroFramework.Controls.MetroCheckBox()
        Me.chkProOnOpen = New MetroFramework.Controls.MetroCheckBox()
        Me.btnProtect = New MetroFramework.Controls.MetroButton()
        Me.chkOnProChnCell = New MetroFramework.Controls.MetroCheckBox()
        Me.chkOnProExcelFml = New MetroFramework.Controls.MetroCheckBox()
        Me.chkOnProSltCell = New MetroFramework.Controls.MetroCheckBox()
        Me.txtProCode = New MetroFramework.Controls.MetroTextBox()
        Me.chkProCode = New MetroFramework.Controls.MetroCheckBox()
        Me.rboProSome = New MetroFramework.Controls.MetroRadioButton()
        Me.rboProAll = New MetroFramework.Controls.MetroRadioButton()
        Me.rboNoPro = New MetroFramework.Controls.MetroRadioButton()
        Me._featureTab = New System.Windows.Forms.TabPage()
        Me.chkMbEnable = New MetroFramework.Controls.MetroCheckBox()
        Me.chkCanDownload = New MetroFramework.Controls.MetroCheckBox()
        Me.chkWebFillable = New MetroFramework.Controls.MetroCheckBox()
        Me._lockExpTab = New System.Windows.Forms.TabPage()
        Me.txtLockDeleteExp = New System.Windows.Forms.RichTextBox()
        Me.txtLockExp = New System.Windows.Forms.RichTextBox()
        Me.cmdLockDeleteExp = New MetroFramework.Controls.MetroButton()
        Me.lblDeleteMarkExpTip = New MetroFramework.Controls.MetroLabel()
        Me.ChkLockDeleteExp = New MetroFramework.Controls.MetroCheckBox()
        Me.btnExp = New MetroFramework.Controls.MetroButton()
        Me._label10 = New MetroFramework.Controls.MetroLabel()
        Me.chkLockExp = New MetroFramework.Controls.MetroCheckBox()
        Me.tpgHid = New System.Windows.Forms.TabPage()
        Me.txtHidExp = New System.Windows.Forms.RichTextBox()
        Me.btnHidExp = New MetroFramework.Controls.MetroButton()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.chkHidExp = New MetroFramework.Controls.MetroCheckBox()
        Me._queryTab = New System.Windows.Forms.TabPage()
        Me._label12 = New MetroFramework.Controls.MetroLabel()
        Me._groupBox6 = New ControlLibrary.MyGroupBox(Me._components)
        Me.txtFormat = New MetroFramework.Controls.MetroTextBox()
        Me.rboCustomer = New MetroFramework.Controls.MetroRadioButton()
        Me.rboDefault = New MetroFramework.Controls.MetroRadioButton()
        Me.tvDigestitem = New ControlLibrary.MyTree()
        Me._label9 = New MetroFramework.Controls.MetroLabel()
        Me._tabPage8 = New System.Windows.Forms.TabPage()
        Me._groupBox7 = New ControlLibrary.MyGroupBox(Me._components)
        Me.rboAccountMonth = New MetroFramework.Controls.MetroRadioButton()
        Me.rboNaturlyMonth = New MetroFramework.Controls.MetroRadioButton()
        Me.cboCycle = New ControlLibrary.MyNoEditCbo()
        Me._groupBox8 = New ControlLibrary.MyGroupBox(Me._components)
        Me.rboStaticReport = New MetroFramework.Controls.MetroRadioButton()
        Me.rboAccount = New MetroFramework.Controls.MetroRadioButton()
        Me.rboForm = New MetroFramework.Controls.MetroRadioButton()
        Me._label11 = New MetroFramework.Controls.MetroLabel()
        Me.tpgAdvanced = New System.Windows.Forms.TabPage()
        Me.MyGroupBox5 = New ControlLibrary.MyGroupBox(Me._components)
        Me.chkShowRelDocMark = New MetroFramework.Controls.MetroCheckBox()
        Me.chkAllowSysCol = New MetroFramework.Controls.MetroCheckBox()
        Me.chkExportSysCol = New MetroFramework.Controls.MetroCheckBox()
        Me.MyGroupBox3 = New ControlLibrary.MyGroupBox(Me._components)
        Me.chkRelDocAdminDel = New MetroFramework.Controls.MetroCheckBox()
        Me.chkRelDocSelfDel = New MetroFramework.Controls.MetroCheckBox()
        Me.btnAutoSaveFillRtf = New MetroFramework.Controls.MetroButton()
        Me.MetroLabel7 = New MetroFramework.Controls.MetroLabel()
        Me.rdoInheritNFS = New MetroFramework.Controls.MetroRadioButton()
        Me.txtAutoSaveFillRtfIds = New System.Windows.Forms.RichTextBox()
        Me.chkNotMergeLink = New MetroFramework.Controls.MetroCheckBox()
        Me.chkAutoSaveFillRtf = New MetroFramework.Controls.MetroCheckBox()
        Me.rdoDB = New MetroFramework.Controls.MetroRadioButton()
        Me.rdoNFS = New MetroFramework.Controls.MetroRadioButton()
        Me.grpFileType = New ControlLibrary.MyGroupBox(Me._components)
        Me.optCustomWaterMarking = New MetroFramework.Controls.MetroRadioButton()
        Me.optSysWaterMarking = New MetroFramework.Controls.MetroRadioButton()
        Me.optNoWaterMarking = New MetroFramework.Controls.MetroRadioButton()
        Me.btnWaterMarkingSetting = New MetroFramework.Controls.MetroButton()
        Me.chkProOnExportChg = New MetroFramework.Controls.MetroCheckBox()
        Me.chkProOnExport = New MetroFramework.Controls.MetroCheckBox()
        Me.MetroLabel6 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.chkPdf = New MetroFramework.Controls.MetroCheckBox()
        Me.chkExcel = New MetroFramework.Controls.MetroCheckBox()
        Me.MainTabControl.SuspendLayout()
        Me._tabPage4.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabPage1.SuspendLayout()
        Me._docMatchGroup.SuspendLayout()
        Me._bindDocTypeGroup.SuspendLayout()
        Me._roleTab.SuspendLayout()
        CType(Me.GrdAuth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._promptPrintTab.SuspendLayout()
        Me.grpPrint.SuspendLayout()
        CType(Me.txtPrintTimes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._groupBox4.SuspendLayout()
        CType(Me.txtInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._groupBox5.SuspendLayout()
        Me._groupBox3.SuspendLayout()
        Me._featureTab.SuspendLayout()
        Me._lockExpTab.SuspendLayout()
        Me.tpgHid.SuspendLayout()
        Me._queryTab.SuspendLayout()
        Me._groupBox6.SuspendLayout()
        Me._tabPage8.SuspendLayout()
        Me._groupBox7.SuspendLayout()
        Me._groupBox8.SuspendLayout()
        Me.tpgAdvanced.SuspendLayout()
        Me.MyGroupBox5.SuspendLayout()
        Me.MyGroupBox3.SuspendLayout()
        Me.grpFileType.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(523, 647)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag = "R2"
        Me.btnCancel.Text = "取消R2"
        Me.btnCancel.UseSelectable = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(442, 647)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag = "R1"
        Me.btnOK.Text = "确定R1"
        Me.btnOK.UseSelectable = True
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
        Me.MainTabControl.Controls.Add(Me.tpgHid)
        Me.MainTabControl.Controls.Add(Me._queryTab)
        Me.MainTabControl.Controls.Add(Me._tabPage8)
        Me.MainTabControl.Controls.Add(Me.tpgAdvanced)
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
        Me._tabPage4.Controls.Add(Me.btnClearLogo)
        Me._tabPage4.Controls.Add(Me.picLogo)
        Me._tabPage4.Controls.Add(Me.btnSelFile)
        Me._tabPage4.Controls.Add(Me.chkQryClosePromptSave)
        Me._tabPage4.Controls.Add(Me.rboSaveToLocal)
        Me._tabPage4.Controls.Add(Me.rboQryOnly)
        Me._tabPage4.Controls.Add(Me.btnClass)
        Me._tabPage4.Controls.Add(Me.lblCrtTime)
        Me._tabPage4.Controls.Add(Me.lblCreator)
        Me._tabPage4.Controls.Add(Me.lblLstUptTime)
        Me._tabPage4.Controls.Add(Me.lblLstUpt)
        Me._tabPage4.Controls.Add(Me._label4)
        Me._tabPage4.Controls.Add(Me._label5)
        Me._tabPage4.Controls.Add(Me._label6)
        Me._tabPage4.Controls.Add(Me._label7)
        Me._tabPage4.Controls.Add(Me.txtSort)
        Me._tabPage4.Controls.Add(Me.txtName)
        Me._tabPage4.Controls.Add(Me.txtNum)
        Me._tabPage4.Controls.Add(Me.MetroLabel5)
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
        'btnClearLogo
        '
        Me.btnClearLogo.Location = New System.Drawing.Point(214, 160)
        Me.btnClearLogo.Name = "btnClearLogo"
        Me.btnClearLogo.Size = New System.Drawing.Size(32, 25)
        Me.btnClearLogo.TabIndex = 88
        Me.btnClearLogo.Text = "x"
        Me.btnClearLogo.UseSelectable = True
        '
        'picLogo
        '
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLogo.Location = New System.Drawing.Point(114, 129)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(56, 56)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLogo.TabIndex = 40
        Me.picLogo.TabStop = False
        '
        'btnSelFile
        '
        Me.btnSelFile.Location = New System.Drawing.Point(176, 160)
        Me.btnSelFile.Name = "btnSelFile"
        Me.btnSelFile.Size = New System.Drawing.Size(32, 25)
        Me.btnSelFile.TabIndex = 39
        Me.btnSelFile.Text = "..."
        Me.btnSelFile.UseSelectable = True
        '
        'chkQryClosePromptSave
        '
        Me.chkQryClosePromptSave.AutoSize = True
        Me.chkQryClosePromptSave.BackColor = System.Drawing.Color.Transparent
        Me.chkQryClosePromptSave.Location = New System.Drawing.Point(152, 252)
        Me.chkQryClosePromptSave.Name = "chkQryClosePromptSave"
        Me.chkQryClosePromptSave.Size = New System.Drawing.Size(108, 17)
        Me.chkQryClosePromptSave.TabIndex = 19
        Me.chkQryClosePromptSave.Tag = "48848"
        Me.chkQryClosePromptSave.Text = "关闭时提示保存"
        Me.chkQryClosePromptSave.UseSelectable = True
        '
        'rboSaveToLocal
        '
        Me.rboSaveToLocal.AutoSize = True
        Me.rboSaveToLocal.BackColor = System.Drawing.Color.Transparent
        Me.rboSaveToLocal.Location = New System.Drawing.Point(132, 229)
        Me.rboSaveToLocal.Name = "rboSaveToLocal"
        Me.rboSaveToLocal.Size = New System.Drawing.Size(219, 17)
        Me.rboSaveToLocal.TabIndex = 18
        Me.rboSaveToLocal.Tag = "48715"
        Me.rboSaveToLocal.Text = "允许保存为本地文件(未实现)R48715"
        Me.rboSaveToLocal.UseSelectable = True
        '
        'rboQryOnly
        '
        Me.rboQryOnly.AutoSize = True
        Me.rboQryOnly.BackColor = System.Drawing.Color.Transparent
        Me.rboQryOnly.Location = New System.Drawing.Point(114, 204)
        Me.rboQryOnly.Name = "rboQryOnly"
        Me.rboQryOnly.Size = New System.Drawing.Size(235, 17)
        Me.rboQryOnly.TabIndex = 17
        Me.rboQryOnly.Tag = "48714"
        Me.rboQryOnly.Text = "本模板只用做查询，不保存数据R48714"
        Me.rboQryOnly.UseSelectable = True
        '
        'btnClass
        '
        Me.btnClass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClass.Location = New System.Drawing.Point(479, 98)
        Me.btnClass.Name = "btnClass"
        Me.btnClass.Size = New System.Drawing.Size(31, 25)
        Me.btnClass.TabIndex = 16
        Me.btnClass.Text = "..."
        Me.btnClass.UseSelectable = True
        '
        'lblCrtTime
        '
        Me.lblCrtTime.BackColor = System.Drawing.Color.Transparent
        Me.lblCrtTime.Location = New System.Drawing.Point(114, 371)
        Me.lblCrtTime.Name = "lblCrtTime"
        Me.lblCrtTime.Size = New System.Drawing.Size(308, 20)
        Me.lblCrtTime.TabIndex = 15
        '
        'lblCreator
        '
        Me.lblCreator.BackColor = System.Drawing.Color.Transparent
        Me.lblCreator.Location = New System.Drawing.Point(114, 341)
        Me.lblCreator.Name = "lblCreator"
        Me.lblCreator.Size = New System.Drawing.Size(308, 20)
        Me.lblCreator.TabIndex = 14
        '
        'lblLstUptTime
        '
        Me.lblLstUptTime.BackColor = System.Drawing.Color.Transparent
        Me.lblLstUptTime.Location = New System.Drawing.Point(114, 311)
        Me.lblLstUptTime.Name = "lblLstUptTime"
        Me.lblLstUptTime.Size = New System.Drawing.Size(308, 20)
        Me.lblLstUptTime.TabIndex = 13
        '
        'lblLstUpt
        '
        Me.lblLstUpt.BackColor = System.Drawing.Color.Transparent
        Me.lblLstUpt.Location = New System.Drawing.Point(114, 281)
        Me.lblLstUpt.Name = "lblLstUpt"
        Me.lblLstUpt.Size = New System.Drawing.Size(308, 20)
        Me.lblLstUpt.TabIndex = 12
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
        'txtSort
        '
        Me.txtSort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtSort.CustomButton.Image = Nothing
        Me.txtSort.CustomButton.Location = New System.Drawing.Point(335, 1)
        Me.txtSort.CustomButton.Name = ""
        Me.txtSort.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtSort.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSort.CustomButton.TabIndex = 1
        Me.txtSort.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSort.CustomButton.UseSelectable = True
        Me.txtSort.CustomButton.Visible = False
        Me.txtSort.Lines = New String(-1) {}
        Me.txtSort.Location = New System.Drawing.Point(114, 98)
        Me.txtSort.MaxLength = 32767
        Me.txtSort.Name = "txtSort"
        Me.txtSort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSort.ReadOnly = True
        Me.txtSort.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSort.SelectedText = ""
        Me.txtSort.SelectionLength = 0
        Me.txtSort.SelectionStart = 0
        Me.txtSort.ShortcutsEnabled = True
        Me.txtSort.Size = New System.Drawing.Size(359, 25)
        Me.txtSort.TabIndex = 5
        Me.txtSort.UseSelectable = True
        Me.txtSort.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSort.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSort.WordWrap = True
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(335, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(114, 64)
        Me.txtName.MaxLength = 32767
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(359, 25)
        Me.txtName.TabIndex = 4
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtName.WordWrap = True
        '
        'txtNum
        '
        Me.txtNum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtNum.CustomButton.Image = Nothing
        Me.txtNum.CustomButton.Location = New System.Drawing.Point(335, 1)
        Me.txtNum.CustomButton.Name = ""
        Me.txtNum.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtNum.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtNum.CustomButton.TabIndex = 1
        Me.txtNum.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtNum.CustomButton.UseSelectable = True
        Me.txtNum.CustomButton.Visible = False
        Me.txtNum.Lines = New String(-1) {}
        Me.txtNum.Location = New System.Drawing.Point(114, 34)
        Me.txtNum.MaxLength = 32767
        Me.txtNum.Name = "txtNum"
        Me.txtNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtNum.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtNum.SelectedText = ""
        Me.txtNum.SelectionLength = 0
        Me.txtNum.SelectionStart = 0
        Me.txtNum.ShortcutsEnabled = True
        Me.txtNum.Size = New System.Drawing.Size(359, 25)
        Me.txtNum.TabIndex = 3
        Me.txtNum.UseSelectable = True
        Me.txtNum.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNum.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtNum.WordWrap = True
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel5.Location = New System.Drawing.Point(30, 129)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(51, 20)
        Me.MetroLabel5.TabIndex = 2
        Me.MetroLabel5.Tag = "59114"
        Me.MetroLabel5.Text = "图标："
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
        Me._tabPage1.Controls.Add(Me.rboIsCAX)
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
        'rboIsCAX
        '
        Me.rboIsCAX.AutoSize = True
        Me.rboIsCAX.Location = New System.Drawing.Point(18, 21)
        Me.rboIsCAX.Name = "rboIsCAX"
        Me.rboIsCAX.Size = New System.Drawing.Size(128, 17)
        Me.rboIsCAX.TabIndex = 3
        Me.rboIsCAX.Tag = "48713"
        Me.rboIsCAX.Text = "是CAD表单R48713"
        Me.rboIsCAX.UseSelectable = True
        '
        '_docMatchGroup
        '
        Me._docMatchGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._docMatchGroup.Controls.Add(Me.rboVer)
        Me._docMatchGroup.Controls.Add(Me.rboDoc)
        Me._docMatchGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._docMatchGroup.Location = New System.Drawing.Point(18, 226)
        Me._docMatchGroup.Name = "grpFormDocMatch"
        Me._docMatchGroup.Size = New System.Drawing.Size(541, 107)
        Me._docMatchGroup.TabIndex = 2
        Me._docMatchGroup.TabStop = False
        Me._docMatchGroup.Tag = "48736"
        Me._docMatchGroup.Text = "表单和文档如何匹配R48736"
        '
        'rboVer
        '
        Me.rboVer.AutoSize = True
        Me.rboVer.Location = New System.Drawing.Point(29, 60)
        Me.rboVer.Name = "rboVer"
        Me.rboVer.Size = New System.Drawing.Size(163, 17)
        Me.rboVer.TabIndex = 1
        Me.rboVer.TabStop = True
        Me.rboVer.Tag = "48738"
        Me.rboVer.Text = "每个版本一份表单R48738"
        Me.rboVer.UseSelectable = True
        '
        'rboDoc
        '
        Me.rboDoc.AutoSize = True
        Me.rboDoc.Location = New System.Drawing.Point(29, 37)
        Me.rboDoc.Name = "rboDoc"
        Me.rboDoc.Size = New System.Drawing.Size(271, 17)
        Me.rboDoc.TabIndex = 0
        Me.rboDoc.TabStop = True
        Me.rboDoc.Tag = "48737"
        Me.rboDoc.Text = "每个文档一份表单，始终对应最新版本R48737"
        Me.rboDoc.UseSelectable = True
        '
        '_bindDocTypeGroup
        '
        Me._bindDocTypeGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._bindDocTypeGroup.Controls.Add(Me.Label1)
        Me._bindDocTypeGroup.Controls.Add(Me.chkSolidWork)
        Me._bindDocTypeGroup.Controls.Add(Me.chkProE)
        Me._bindDocTypeGroup.Controls.Add(Me.chkAutoCAD)
        Me._bindDocTypeGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._bindDocTypeGroup.Location = New System.Drawing.Point(18, 58)
        Me._bindDocTypeGroup.Name = "grpCaxTypes"
        Me._bindDocTypeGroup.Size = New System.Drawing.Size(541, 152)
        Me._bindDocTypeGroup.TabIndex = 0
        Me._bindDocTypeGroup.TabStop = False
        Me._bindDocTypeGroup.Tag = "48720"
        Me._bindDocTypeGroup.Text = "挂钩CAD软件R48720"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(333, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Tag = "48838"
        Me.Label1.Text = "以下打勾的CAD文档提交时，需同步填报本模板表单"
        '
        'chkSolidWork
        '
        Me.chkSolidWork.AutoSize = True
        Me.chkSolidWork.Location = New System.Drawing.Point(29, 100)
        Me.chkSolidWork.Name = "chkSolidWork"
        Me.chkSolidWork.Size = New System.Drawing.Size(91, 17)
        Me.chkSolidWork.TabIndex = 2
        Me.chkSolidWork.Tag = "R48835"
        Me.chkSolidWork.Text = "SolidWorks"
        Me.chkSolidWork.UseSelectable = True
        '
        'chkProE
        '
        Me.chkProE.AutoSize = True
        Me.chkProE.Location = New System.Drawing.Point(29, 77)
        Me.chkProE.Name = "chkProE"
        Me.chkProE.Size = New System.Drawing.Size(100, 17)
        Me.chkProE.TabIndex = 1
        Me.chkProE.Tag = "R48834"
        Me.chkProE.Text = "Pro/Engineer"
        Me.chkProE.UseSelectable = True
        '
        'chkAutoCAD
        '
        Me.chkAutoCAD.AutoSize = True
        Me.chkAutoCAD.Location = New System.Drawing.Point(29, 54)
        Me.chkAutoCAD.Name = "chkAutoCAD"
        Me.chkAutoCAD.Size = New System.Drawing.Size(76, 17)
        Me.chkAutoCAD.TabIndex = 0
        Me.chkAutoCAD.Tag = "R48721"
        Me.chkAutoCAD.Text = "AutoCAD"
        Me.chkAutoCAD.UseSelectable = True
        '
        '_roleTab
        '
        Me._roleTab.BackColor = System.Drawing.Color.White
        Me._roleTab.Controls.Add(Me.btnCpyAuthToOther)
        Me._roleTab.Controls.Add(Me.GrdAuth)
        Me._roleTab.Controls.Add(Me.btnCpyAuth)
        Me._roleTab.Controls.Add(Me.btnDsnAuth)
        Me._roleTab.Controls.Add(Me.btnAdvAuth)
        Me._roleTab.Controls.Add(Me.btnDelItem)
        Me._roleTab.Controls.Add(Me.btnAddUser)
        Me._roleTab.Controls.Add(Me.btnAddRole)
        Me._roleTab.Controls.Add(Me._label8)
        Me._roleTab.Location = New System.Drawing.Point(4, 26)
        Me._roleTab.Name = "tpgTMPAuth"
        Me._roleTab.Padding = New System.Windows.Forms.Padding(3)
        Me._roleTab.Size = New System.Drawing.Size(579, 569)
        Me._roleTab.TabIndex = 2
        Me._roleTab.Tag = "48703"
        Me._roleTab.Text = "模板权限R48703"
        '
        'btnCpyAuthToOther
        '
        Me.btnCpyAuthToOther.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCpyAuthToOther.Location = New System.Drawing.Point(184, 522)
        Me.btnCpyAuthToOther.Name = "btnCpyAuthToOther"
        Me.btnCpyAuthToOther.Size = New System.Drawing.Size(162, 25)
        Me.btnCpyAuthToOther.TabIndex = 11
        Me.btnCpyAuthToOther.Tag = "59101"
        Me.btnCpyAuthToOther.Text = "将权限复制到其他模板..."
        Me.btnCpyAuthToOther.UseSelectable = True
        '
        'GrdAuth
        '
        Me.GrdAuth.AllowUserToAddRows = False
        Me.GrdAuth.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GrdAuth.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GrdAuth.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdAuth.AutoSort = True
        Me.GrdAuth.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GrdAuth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GrdAuth.CanPaste2Popup = False
        Me.GrdAuth.ChkMultiSelect = False
        Me.GrdAuth.ClickCellToChecked = True
        Me.GrdAuth.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.GrdAuth.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GrdAuth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GrdAuth.CtrlShiftSelectMode = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdAuth.DefaultCellStyle = DataGridViewCellStyle3
        Me.GrdAuth.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GrdAuth.GridColor = System.Drawing.SystemColors.Control
        Me.GrdAuth.ImageValue = Nothing
        Me.GrdAuth.Location = New System.Drawing.Point(16, 31)
        Me.GrdAuth.MultiSelect = False
        Me.GrdAuth.MultiSelectChecked = False
        Me.GrdAuth.Name = "GrdAuth"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.GrdAuth.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GrdAuth.RowHeadersVisible = False
        Me.GrdAuth.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.GrdAuth.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.GrdAuth.RowTemplate.Height = 23
        Me.GrdAuth.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdAuth.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrdAuth.Size = New System.Drawing.Size(458, 485)
        Me.GrdAuth.TabIndex = 10
        Me.GrdAuth.Value = Nothing
        Me.GrdAuth.ValueIsIcon = False
        '
        'btnCpyAuth
        '
        Me.btnCpyAuth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCpyAuth.Location = New System.Drawing.Point(16, 522)
        Me.btnCpyAuth.Name = "btnCpyAuth"
        Me.btnCpyAuth.Size = New System.Drawing.Size(162, 25)
        Me.btnCpyAuth.TabIndex = 9
        Me.btnCpyAuth.Tag = "48742"
        Me.btnCpyAuth.Text = "从其它模板复制权限...R48742"
        Me.btnCpyAuth.UseSelectable = True
        '
        'btnDsnAuth
        '
        Me.btnDsnAuth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDsnAuth.Location = New System.Drawing.Point(480, 460)
        Me.btnDsnAuth.Name = "btnDsnAuth"
        Me.btnDsnAuth.Size = New System.Drawing.Size(84, 25)
        Me.btnDsnAuth.TabIndex = 8
        Me.btnDsnAuth.Tag = "48503"
        Me.btnDsnAuth.Text = "设计权限R48503"
        Me.btnDsnAuth.UseSelectable = True
        '
        'btnAdvAuth
        '
        Me.btnAdvAuth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdvAuth.Location = New System.Drawing.Point(480, 491)
        Me.btnAdvAuth.Name = "btnAdvAuth"
        Me.btnAdvAuth.Size = New System.Drawing.Size(84, 25)
        Me.btnAdvAuth.TabIndex = 7
        Me.btnAdvAuth.Tag = "48741"
        Me.btnAdvAuth.Text = "高级权限R48741"
        Me.btnAdvAuth.UseSelectable = True
        '
        'btnDelItem
        '
        Me.btnDelItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelItem.Location = New System.Drawing.Point(480, 89)
        Me.btnDelItem.Name = "btnDelItem"
        Me.btnDelItem.Size = New System.Drawing.Size(84, 25)
        Me.btnDelItem.TabIndex = 6
        Me.btnDelItem.Tag = "52923"
        Me.btnDelItem.Text = "删除项目R52923"
        Me.btnDelItem.UseSelectable = True
        '
        'btnAddUser
        '
        Me.btnAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddUser.Location = New System.Drawing.Point(480, 60)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(84, 25)
        Me.btnAddUser.TabIndex = 5
        Me.btnAddUser.Tag = "52992"
        Me.btnAddUser.Text = "添加用户R52992"
        Me.btnAddUser.UseSelectable = True
        '
        'btnAddRole
        '
        Me.btnAddRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddRole.Location = New System.Drawing.Point(480, 31)
        Me.btnAddRole.Name = "btnAddRole"
        Me.btnAddRole.Size = New System.Drawing.Size(84, 25)
        Me.btnAddRole.TabIndex = 4
        Me.btnAddRole.Tag = "52922"
        Me.btnAddRole.Text = "添加角色R52922"
        Me.btnAddRole.UseSelectable = True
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
        Me._promptPrintTab.Controls.Add(Me.grpPrint)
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
        'grpPrint
        '
        Me.grpPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPrint.BackColor = System.Drawing.Color.Transparent
        Me.grpPrint.Controls.Add(Me.txtPrintTimes)
        Me.grpPrint.Controls.Add(Me.MetroLabel2)
        Me.grpPrint.Controls.Add(Me.MetroLabel1)
        Me.grpPrint.Controls.Add(Me.cboPntItem)
        Me.grpPrint.Controls.Add(Me.chkUseWfPrintRead)
        Me.grpPrint.Controls.Add(Me.chkFbnPntBfSv)
        Me.grpPrint.Controls.Add(Me.chkSuccSvPntTip)
        Me.grpPrint.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpPrint.Location = New System.Drawing.Point(263, 356)
        Me.grpPrint.Name = "grpPrint"
        Me.grpPrint.Size = New System.Drawing.Size(304, 206)
        Me.grpPrint.TabIndex = 3
        Me.grpPrint.TabStop = False
        Me.grpPrint.Tag = "R48774"
        Me.grpPrint.Text = "打印设置"
        '
        'txtPrintTimes
        '
        Me.txtPrintTimes.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.txtPrintTimes.Location = New System.Drawing.Point(94, 111)
        Me.txtPrintTimes.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtPrintTimes.Name = "txtPrintTimes"
        Me.txtPrintTimes.Size = New System.Drawing.Size(54, 23)
        Me.txtPrintTimes.TabIndex = 54
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel2.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel2.Location = New System.Drawing.Point(157, 114)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(127, 17)
        Me.MetroLabel2.TabIndex = 14
        Me.MetroLabel2.Tag = "48847"
        Me.MetroLabel2.Text = "次 （0表示不作限制）"
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel1.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel1.Location = New System.Drawing.Point(17, 114)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(56, 17)
        Me.MetroLabel1.TabIndex = 12
        Me.MetroLabel1.Tag = "48846"
        Me.MetroLabel1.Text = "最多打印"
        '
        'cboPntItem
        '
        Me.cboPntItem.DisplayMember = "text"
        Me.cboPntItem.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboPntItem.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.cboPntItem.FormattingEnabled = True
        Me.cboPntItem.ItemData = Nothing
        Me.cboPntItem.ItemHeight = 19
        Me.cboPntItem.Location = New System.Drawing.Point(40, 37)
        Me.cboPntItem.Name = "cboPntItem"
        Me.cboPntItem.Size = New System.Drawing.Size(258, 25)
        Me.cboPntItem.TabIndex = 11
        Me.cboPntItem.UseSelectable = True
        Me.cboPntItem.ValueMember = "item"
        '
        'chkUseWfPrintRead
        '
        Me.chkUseWfPrintRead.AutoSize = True
        Me.chkUseWfPrintRead.Location = New System.Drawing.Point(21, 86)
        Me.chkUseWfPrintRead.Name = "chkUseWfPrintRead"
        Me.chkUseWfPrintRead.Size = New System.Drawing.Size(192, 17)
        Me.chkUseWfPrintRead.TabIndex = 10
        Me.chkUseWfPrintRead.Tag = "48845"
        Me.chkUseWfPrintRead.Text = "查看时使用工作流任务打印权限"
        Me.chkUseWfPrintRead.UseSelectable = True
        '
        'chkFbnPntBfSv
        '
        Me.chkFbnPntBfSv.AutoSize = True
        Me.chkFbnPntBfSv.Location = New System.Drawing.Point(21, 65)
        Me.chkFbnPntBfSv.Name = "chkFbnPntBfSv"
        Me.chkFbnPntBfSv.Size = New System.Drawing.Size(151, 17)
        Me.chkFbnPntBfSv.TabIndex = 10
        Me.chkFbnPntBfSv.Tag = "48772"
        Me.chkFbnPntBfSv.Text = "未保存禁止打印R48772"
        Me.chkFbnPntBfSv.UseSelectable = True
        '
        'chkSuccSvPntTip
        '
        Me.chkSuccSvPntTip.AutoSize = True
        Me.chkSuccSvPntTip.Checked = True
        Me.chkSuccSvPntTip.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSuccSvPntTip.Location = New System.Drawing.Point(21, 19)
        Me.chkSuccSvPntTip.Name = "chkSuccSvPntTip"
        Me.chkSuccSvPntTip.Size = New System.Drawing.Size(175, 17)
        Me.chkSuccSvPntTip.TabIndex = 9
        Me.chkSuccSvPntTip.Tag = "48771"
        Me.chkSuccSvPntTip.Text = "保存成功后提示打印R48771"
        Me.chkSuccSvPntTip.UseSelectable = True
        '
        '_groupBox4
        '
        Me._groupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._groupBox4.BackColor = System.Drawing.Color.Transparent
        Me._groupBox4.Controls.Add(Me.chkLockSyncData)
        Me._groupBox4.Controls.Add(Me.chkEnableShareDoc)
        Me._groupBox4.Controls.Add(Me.chkPromptNextSilent)
        Me._groupBox4.Controls.Add(Me.SecondCaptionLabel)
        Me._groupBox4.Controls.Add(Me.FirstCaptionLabel)
        Me._groupBox4.Controls.Add(Me.txtInterval)
        Me._groupBox4.Controls.Add(Me.cboInterval)
        Me._groupBox4.Controls.Add(Me.chkTimingSave)
        Me._groupBox4.Controls.Add(Me.chkIgnoreFile)
        Me._groupBox4.Controls.Add(Me.chkNoPrompSave)
        Me._groupBox4.Controls.Add(Me.chkPromptNext)
        Me._groupBox4.Controls.Add(Me.chkSvCpy)
        Me._groupBox4.Controls.Add(Me.chkAftSvAutoClose)
        Me._groupBox4.Controls.Add(Me.chkOnSvPopWin)
        Me._groupBox4.Controls.Add(Me.chkPreSvSvxls)
        Me._groupBox4.Controls.Add(Me.chkPreSvChkDttp)
        Me._groupBox4.Controls.Add(Me.chkPreSvChkCell)
        Me._groupBox4.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox4.Location = New System.Drawing.Point(263, 11)
        Me._groupBox4.Name = "grpSetSave"
        Me._groupBox4.Size = New System.Drawing.Size(304, 346)
        Me._groupBox4.TabIndex = 2
        Me._groupBox4.TabStop = False
        Me._groupBox4.Tag = "48763"
        Me._groupBox4.Text = "保存设置R48763"
        '
        'chkLockSyncData
        '
        Me.chkLockSyncData.AutoSize = True
        Me.chkLockSyncData.BackColor = System.Drawing.Color.Transparent
        Me.chkLockSyncData.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLockSyncData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLockSyncData.Location = New System.Drawing.Point(40, 316)
        Me.chkLockSyncData.Name = "chkLockSyncData"
        Me.chkLockSyncData.Size = New System.Drawing.Size(180, 17)
        Me.chkLockSyncData.TabIndex = 64
        Me.chkLockSyncData.Tag = "48858"
        Me.chkLockSyncData.Text = "其他人填写的数据同步时锁定"
        Me.chkLockSyncData.UseSelectable = True
        '
        'chkEnableShareDoc
        '
        Me.chkEnableShareDoc.AutoSize = True
        Me.chkEnableShareDoc.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableShareDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEnableShareDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnableShareDoc.Location = New System.Drawing.Point(21, 293)
        Me.chkEnableShareDoc.Name = "chkEnableShareDoc"
        Me.chkEnableShareDoc.Size = New System.Drawing.Size(120, 17)
        Me.chkEnableShareDoc.TabIndex = 64
        Me.chkEnableShareDoc.Tag = "48857"
        Me.chkEnableShareDoc.Text = "允许多人共同修改"
        Me.chkEnableShareDoc.UseSelectable = True
        '
        'chkPromptNextSilent
        '
        Me.chkPromptNextSilent.AutoSize = True
        Me.chkPromptNextSilent.Location = New System.Drawing.Point(40, 152)
        Me.chkPromptNextSilent.Name = "chkPromptNextSilent"
        Me.chkPromptNextSilent.Size = New System.Drawing.Size(108, 17)
        Me.chkPromptNextSilent.TabIndex = 10
        Me.chkPromptNextSilent.Tag = "48844"
        Me.chkPromptNextSilent.Text = "不提示直接填报"
        Me.chkPromptNextSilent.UseSelectable = True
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
        'txtInterval
        '
        Me.txtInterval.Enabled = False
        Me.txtInterval.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(134, 264)
        Me.txtInterval.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.txtInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(54, 23)
        Me.txtInterval.TabIndex = 53
        Me.txtInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cboInterval
        '
        Me.cboInterval.DisplayMember = "text"
        Me.cboInterval.Enabled = False
        Me.cboInterval.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboInterval.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.cboInterval.FormattingEnabled = True
        Me.cboInterval.ItemData = Nothing
        Me.cboInterval.ItemHeight = 19
        Me.cboInterval.Location = New System.Drawing.Point(194, 263)
        Me.cboInterval.Name = "cboInterval"
        Me.cboInterval.Size = New System.Drawing.Size(62, 25)
        Me.cboInterval.TabIndex = 52
        Me.cboInterval.UseSelectable = True
        Me.cboInterval.ValueMember = "item"
        '
        'chkTimingSave
        '
        Me.chkTimingSave.BackColor = System.Drawing.Color.Transparent
        Me.chkTimingSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTimingSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTimingSave.Location = New System.Drawing.Point(21, 243)
        Me.chkTimingSave.Name = "chkTimingSave"
        Me.chkTimingSave.Size = New System.Drawing.Size(243, 19)
        Me.chkTimingSave.TabIndex = 51
        Me.chkTimingSave.Tag = "R59108"
        Me.chkTimingSave.Text = "定时保存"
        Me.chkTimingSave.UseSelectable = True
        '
        'chkIgnoreFile
        '
        Me.chkIgnoreFile.AutoSize = True
        Me.chkIgnoreFile.Enabled = False
        Me.chkIgnoreFile.Location = New System.Drawing.Point(40, 86)
        Me.chkIgnoreFile.Name = "chkIgnoreFile"
        Me.chkIgnoreFile.Size = New System.Drawing.Size(233, 17)
        Me.chkIgnoreFile.TabIndex = 11
        Me.chkIgnoreFile.Tag = "25852"
        Me.chkIgnoreFile.Text = "打开时，忽略服务器中的Excel文件副本"
        Me.chkIgnoreFile.UseSelectable = True
        '
        'chkNoPrompSave
        '
        Me.chkNoPrompSave.AutoSize = True
        Me.chkNoPrompSave.Location = New System.Drawing.Point(21, 221)
        Me.chkNoPrompSave.Name = "chkNoPrompSave"
        Me.chkNoPrompSave.Size = New System.Drawing.Size(163, 17)
        Me.chkNoPrompSave.TabIndex = 10
        Me.chkNoPrompSave.Tag = "R48836"
        Me.chkNoPrompSave.Text = "保存成功后不提示R48836"
        Me.chkNoPrompSave.UseSelectable = True
        '
        'chkPromptNext
        '
        Me.chkPromptNext.AutoSize = True
        Me.chkPromptNext.Checked = True
        Me.chkPromptNext.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPromptNext.Location = New System.Drawing.Point(21, 130)
        Me.chkPromptNext.Name = "chkPromptNext"
        Me.chkPromptNext.Size = New System.Drawing.Size(175, 17)
        Me.chkPromptNext.TabIndex = 9
        Me.chkPromptNext.Tag = "48769"
        Me.chkPromptNext.Text = "填报保存后是否继续R48769"
        Me.chkPromptNext.UseSelectable = True
        '
        'chkSvCpy
        '
        Me.chkSvCpy.AutoSize = True
        Me.chkSvCpy.Location = New System.Drawing.Point(21, 199)
        Me.chkSvCpy.Name = "chkSvCpy"
        Me.chkSvCpy.Size = New System.Drawing.Size(235, 17)
        Me.chkSvCpy.TabIndex = 7
        Me.chkSvCpy.Tag = "48773"
        Me.chkSvCpy.Text = "保存本地副本时去除工作表保护R48773"
        Me.chkSvCpy.UseSelectable = True
        '
        'chkAftSvAutoClose
        '
        Me.chkAftSvAutoClose.AutoSize = True
        Me.chkAftSvAutoClose.Location = New System.Drawing.Point(21, 177)
        Me.chkAftSvAutoClose.Name = "chkAftSvAutoClose"
        Me.chkAftSvAutoClose.Size = New System.Drawing.Size(163, 17)
        Me.chkAftSvAutoClose.TabIndex = 4
        Me.chkAftSvAutoClose.Tag = "48770"
        Me.chkAftSvAutoClose.Text = "保存后，自动关闭R48770"
        Me.chkAftSvAutoClose.UseSelectable = True
        '
        'chkOnSvPopWin
        '
        Me.chkOnSvPopWin.AutoSize = True
        Me.chkOnSvPopWin.Location = New System.Drawing.Point(21, 108)
        Me.chkOnSvPopWin.Name = "chkOnSvPopWin"
        Me.chkOnSvPopWin.Size = New System.Drawing.Size(187, 17)
        Me.chkOnSvPopWin.TabIndex = 3
        Me.chkOnSvPopWin.Tag = "48768"
        Me.chkOnSvPopWin.Text = "保存时，弹出确认窗口R48768"
        Me.chkOnSvPopWin.UseSelectable = True
        '
        'chkPreSvSvxls
        '
        Me.chkPreSvSvxls.AutoSize = True
        Me.chkPreSvSvxls.Location = New System.Drawing.Point(21, 64)
        Me.chkPreSvSvxls.Name = "chkPreSvSvxls"
        Me.chkPreSvSvxls.Size = New System.Drawing.Size(240, 17)
        Me.chkPreSvSvxls.TabIndex = 2
        Me.chkPreSvSvxls.Tag = "48767"
        Me.chkPreSvSvxls.Text = "保存时，同时保存一份Excel文件R48767"
        Me.chkPreSvSvxls.UseSelectable = True
        '
        'chkPreSvChkDttp
        '
        Me.chkPreSvChkDttp.AutoSize = True
        Me.chkPreSvChkDttp.Location = New System.Drawing.Point(21, 42)
        Me.chkPreSvChkDttp.Name = "chkPreSvChkDttp"
        Me.chkPreSvChkDttp.Size = New System.Drawing.Size(187, 17)
        Me.chkPreSvChkDttp.TabIndex = 1
        Me.chkPreSvChkDttp.Tag = "48766"
        Me.chkPreSvChkDttp.Text = "保存前，检查数据类型R48766"
        Me.chkPreSvChkDttp.UseSelectable = True
        '
        'chkPreSvChkCell
        '
        Me.chkPreSvChkCell.AutoSize = True
        Me.chkPreSvChkCell.Location = New System.Drawing.Point(21, 20)
        Me.chkPreSvChkCell.Name = "chkPreSvChkCell"
        Me.chkPreSvChkCell.Size = New System.Drawing.Size(211, 17)
        Me.chkPreSvChkCell.TabIndex = 0
        Me.chkPreSvChkCell.Tag = "48764"
        Me.chkPreSvChkCell.Text = "保存前，检查单元格有效性R48764"
        Me.chkPreSvChkCell.UseSelectable = True
        '
        '_groupBox5
        '
        Me._groupBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._groupBox5.BackColor = System.Drawing.Color.Transparent
        Me._groupBox5.Controls.Add(Me.chkPasteKeepFormula)
        Me._groupBox5.Controls.Add(Me.chkForbiddenCopyNew)
        Me._groupBox5.Controls.Add(Me.chkMouseEnterShowPic)
        Me._groupBox5.Controls.Add(Me.chkThumbShowInGrid)
        Me._groupBox5.Controls.Add(Me.chkDisableExlEventWhenGetFinger)
        Me._groupBox5.Controls.Add(Me.ChkMakeThumbnail)
        Me._groupBox5.Controls.Add(Me.chkFlActpstCtt)
        Me._groupBox5.Controls.Add(Me.chkFlActFbnPst)
        Me._groupBox5.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox5.Location = New System.Drawing.Point(13, 356)
        Me._groupBox5.Name = "grpFillOp"
        Me._groupBox5.Size = New System.Drawing.Size(244, 206)
        Me._groupBox5.TabIndex = 1
        Me._groupBox5.TabStop = False
        Me._groupBox5.Tag = "48760"
        Me._groupBox5.Text = "填报行为R48760"
        '
        'chkPasteKeepFormula
        '
        Me.chkPasteKeepFormula.AutoSize = True
        Me.chkPasteKeepFormula.Location = New System.Drawing.Point(19, 64)
        Me.chkPasteKeepFormula.Name = "chkPasteKeepFormula"
        Me.chkPasteKeepFormula.Size = New System.Drawing.Size(197, 17)
        Me.chkPasteKeepFormula.TabIndex = 64
        Me.chkPasteKeepFormula.Tag = "48860"
        Me.chkPasteKeepFormula.Text = "模板不保护时仍然保护excel公式"
        Me.chkPasteKeepFormula.UseSelectable = True
        '
        'chkForbiddenCopyNew
        '
        Me.chkForbiddenCopyNew.AutoSize = True
        Me.chkForbiddenCopyNew.Location = New System.Drawing.Point(19, 179)
        Me.chkForbiddenCopyNew.Name = "chkForbiddenCopyNew"
        Me.chkForbiddenCopyNew.Size = New System.Drawing.Size(120, 17)
        Me.chkForbiddenCopyNew.TabIndex = 63
        Me.chkForbiddenCopyNew.Tag = "48856"
        Me.chkForbiddenCopyNew.Text = "禁用复制新增功能"
        Me.chkForbiddenCopyNew.UseSelectable = True
        '
        'chkMouseEnterShowPic
        '
        Me.chkMouseEnterShowPic.AutoSize = True
        Me.chkMouseEnterShowPic.Enabled = False
        Me.chkMouseEnterShowPic.Location = New System.Drawing.Point(62, 133)
        Me.chkMouseEnterShowPic.Name = "chkMouseEnterShowPic"
        Me.chkMouseEnterShowPic.Size = New System.Drawing.Size(156, 17)
        Me.chkMouseEnterShowPic.TabIndex = 4
        Me.chkMouseEnterShowPic.Tag = "59120"
        Me.chkMouseEnterShowPic.Text = "鼠标滑进单元格显示原图"
        Me.chkMouseEnterShowPic.UseSelectable = True
        '
        'chkThumbShowInGrid
        '
        Me.chkThumbShowInGrid.AutoSize = True
        Me.chkThumbShowInGrid.Enabled = False
        Me.chkThumbShowInGrid.Location = New System.Drawing.Point(40, 110)
        Me.chkThumbShowInGrid.Name = "chkThumbShowInGrid"
        Me.chkThumbShowInGrid.Size = New System.Drawing.Size(156, 17)
        Me.chkThumbShowInGrid.TabIndex = 3
        Me.chkThumbShowInGrid.Tag = "59119"
        Me.chkThumbShowInGrid.Text = "缩略图显示到我的工作台"
        Me.chkThumbShowInGrid.UseSelectable = True
        '
        'chkDisableExlEventWhenGetFinger
        '
        Me.chkDisableExlEventWhenGetFinger.AutoSize = True
        Me.chkDisableExlEventWhenGetFinger.Location = New System.Drawing.Point(19, 156)
        Me.chkDisableExlEventWhenGetFinger.Name = "chkDisableExlEventWhenGetFinger"
        Me.chkDisableExlEventWhenGetFinger.Size = New System.Drawing.Size(161, 17)
        Me.chkDisableExlEventWhenGetFinger.TabIndex = 2
        Me.chkDisableExlEventWhenGetFinger.Tag = "48841"
        Me.chkDisableExlEventWhenGetFinger.Text = "指纹录入时屏蔽Excel事件"
        Me.chkDisableExlEventWhenGetFinger.UseSelectable = True
        '
        'ChkMakeThumbnail
        '
        Me.ChkMakeThumbnail.AutoSize = True
        Me.ChkMakeThumbnail.Location = New System.Drawing.Point(19, 87)
        Me.ChkMakeThumbnail.Name = "ChkMakeThumbnail"
        Me.ChkMakeThumbnail.Size = New System.Drawing.Size(144, 17)
        Me.ChkMakeThumbnail.TabIndex = 2
        Me.ChkMakeThumbnail.Tag = "48837"
        Me.ChkMakeThumbnail.Text = "填报时图片生成缩略图"
        Me.ChkMakeThumbnail.UseSelectable = True
        '
        'chkFlActpstCtt
        '
        Me.chkFlActpstCtt.AutoSize = True
        Me.chkFlActpstCtt.Location = New System.Drawing.Point(19, 42)
        Me.chkFlActpstCtt.Name = "chkFlActpstCtt"
        Me.chkFlActpstCtt.Size = New System.Drawing.Size(247, 17)
        Me.chkFlActpstCtt.TabIndex = 1
        Me.chkFlActpstCtt.Tag = "48762"
        Me.chkFlActpstCtt.Text = "拷贝粘贴只粘贴内容，不粘帖格式R48762"
        Me.chkFlActpstCtt.UseSelectable = True
        '
        'chkFlActFbnPst
        '
        Me.chkFlActFbnPst.AutoSize = True
        Me.chkFlActFbnPst.Location = New System.Drawing.Point(19, 20)
        Me.chkFlActFbnPst.Name = "chkFlActFbnPst"
        Me.chkFlActFbnPst.Size = New System.Drawing.Size(151, 17)
        Me.chkFlActFbnPst.TabIndex = 0
        Me.chkFlActFbnPst.Tag = "48761"
        Me.chkFlActFbnPst.Text = "填报时禁止粘贴R48761"
        Me.chkFlActFbnPst.UseSelectable = True
        '
        '_groupBox3
        '
        Me._groupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._groupBox3.BackColor = System.Drawing.Color.Transparent
        Me._groupBox3.Controls.Add(Me.chkOnProCalculationFmlUpd)
        Me._groupBox3.Controls.Add(Me.chkOnProCalculationFml)
        Me._groupBox3.Controls.Add(Me.chkProOnOpen)
        Me._groupBox3.Controls.Add(Me.btnProtect)
        Me._groupBox3.Controls.Add(Me.chkOnProChnCell)
        Me._groupBox3.Controls.Add(Me.chkOnProExcelFml)
        Me._groupBox3.Controls.Add(Me.chkOnProSltCell)
        Me._groupBox3.Controls.Add(Me.txtProCode)
        Me._groupBox3.Controls.Add(Me.chkProCode)
        Me._groupBox3.Controls.Add(Me.rboProSome)
        Me._groupBox3.Controls.Add(Me.rboProAll)
        Me._groupBox3.Controls.Add(Me.rboNoPro)
        Me._groupBox3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox3.Location = New System.Drawing.Point(13, 11)
        Me._groupBox3.Name = "grpFillPro"
        Me._groupBox3.Size = New System.Drawing.Size(244, 346)
        Me._groupBox3.TabIndex = 0
        Me._groupBox3.TabStop = False
        Me._groupBox3.Tag = "48750"
        Me._groupBox3.Text = "填报保护R48750"
        '
        'chkOnProCalculationFmlUpd
        '
        Me.chkOnProCalculationFmlUpd.AutoSize = True
        Me.chkOnProCalculationFmlUpd.Location = New System.Drawing.Point(40, 236)
        Me.chkOnProCalculationFmlUpd.Name = "chkOnProCalculationFmlUpd"
        Me.chkOnProCalculationFmlUpd.Size = New System.Drawing.Size(161, 17)
        Me.chkOnProCalculationFmlUpd.TabIndex = 2
        Me.chkOnProCalculationFmlUpd.Tag = "R48843"
        Me.chkOnProCalculationFmlUpd.Text = "修改时重新计算Excel公式"
        Me.chkOnProCalculationFmlUpd.UseSelectable = True
        '
        'chkOnProCalculationFml
        '
        Me.chkOnProCalculationFml.AutoSize = True
        Me.chkOnProCalculationFml.Location = New System.Drawing.Point(40, 214)
        Me.chkOnProCalculationFml.Name = "chkOnProCalculationFml"
        Me.chkOnProCalculationFml.Size = New System.Drawing.Size(161, 17)
        Me.chkOnProCalculationFml.TabIndex = 2
        Me.chkOnProCalculationFml.Tag = "R48842"
        Me.chkOnProCalculationFml.Text = "查看时重新计算Excel公式"
        Me.chkOnProCalculationFml.UseSelectable = True
        '
        'chkProOnOpen
        '
        Me.chkProOnOpen.AutoSize = True
        Me.chkProOnOpen.Location = New System.Drawing.Point(19, 280)
        Me.chkProOnOpen.Name = "chkProOnOpen"
        Me.chkProOnOpen.Size = New System.Drawing.Size(120, 17)
        Me.chkProOnOpen.TabIndex = 2
        Me.chkProOnOpen.Tag = "48840"
        Me.chkProOnOpen.Text = "查看时保护工作簿"
        Me.chkProOnOpen.UseSelectable = True
        '
        'btnProtect
        '
        Me.btnProtect.Location = New System.Drawing.Point(37, 90)
        Me.btnProtect.Name = "btnProtect"
        Me.btnProtect.Size = New System.Drawing.Size(168, 23)
        Me.btnProtect.TabIndex = 8
        Me.btnProtect.Tag = "48839"
        Me.btnProtect.Text = "设置需要保护的工作表"
        Me.btnProtect.UseSelectable = True
        '
        'chkOnProChnCell
        '
        Me.chkOnProChnCell.AutoSize = True
        Me.chkOnProChnCell.Location = New System.Drawing.Point(19, 258)
        Me.chkOnProChnCell.Name = "chkOnProChnCell"
        Me.chkOnProChnCell.Size = New System.Drawing.Size(199, 17)
        Me.chkOnProChnCell.TabIndex = 7
        Me.chkOnProChnCell.Tag = "48757"
        Me.chkOnProChnCell.Text = "保护时，单元格格式可调R48757"
        Me.chkOnProChnCell.UseSelectable = True
        '
        'chkOnProExcelFml
        '
        Me.chkOnProExcelFml.AutoSize = True
        Me.chkOnProExcelFml.Location = New System.Drawing.Point(19, 190)
        Me.chkOnProExcelFml.Name = "chkOnProExcelFml"
        Me.chkOnProExcelFml.Size = New System.Drawing.Size(192, 17)
        Me.chkOnProExcelFml.TabIndex = 6
        Me.chkOnProExcelFml.Tag = "48756"
        Me.chkOnProExcelFml.Text = "保护时，锁定Excel公式R48756"
        Me.chkOnProExcelFml.UseSelectable = True
        '
        'chkOnProSltCell
        '
        Me.chkOnProSltCell.AutoSize = True
        Me.chkOnProSltCell.Location = New System.Drawing.Point(19, 168)
        Me.chkOnProSltCell.Name = "chkOnProSltCell"
        Me.chkOnProSltCell.Size = New System.Drawing.Size(211, 17)
        Me.chkOnProSltCell.TabIndex = 5
        Me.chkOnProSltCell.Tag = "48755"
        Me.chkOnProSltCell.Text = "保护时，可选定锁定单元格R48755"
        Me.chkOnProSltCell.UseSelectable = True
        '
        'txtProCode
        '
        '
        '
        '
        Me.txtProCode.CustomButton.Image = Nothing
        Me.txtProCode.CustomButton.Location = New System.Drawing.Point(144, 1)
        Me.txtProCode.CustomButton.Name = ""
        Me.txtProCode.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtProCode.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtProCode.CustomButton.TabIndex = 1
        Me.txtProCode.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtProCode.CustomButton.UseSelectable = True
        Me.txtProCode.CustomButton.Visible = False
        Me.txtProCode.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.txtProCode.Lines = New String(-1) {}
        Me.txtProCode.Location = New System.Drawing.Point(37, 141)
        Me.txtProCode.MaxLength = 32767
        Me.txtProCode.Name = "txtProCode"
        Me.txtProCode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtProCode.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtProCode.SelectedText = ""
        Me.txtProCode.SelectionLength = 0
        Me.txtProCode.SelectionStart = 0
        Me.txtProCode.ShortcutsEnabled = True
        Me.txtProCode.Size = New System.Drawing.Size(168, 25)
        Me.txtProCode.TabIndex = 4
        Me.txtProCode.UseSelectable = True
        Me.txtProCode.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtProCode.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtProCode.WordWrap = True
        '
        'chkProCode
        '
        Me.chkProCode.AutoSize = True
        Me.chkProCode.Location = New System.Drawing.Point(19, 119)
        Me.chkProCode.Name = "chkProCode"
        Me.chkProCode.Size = New System.Drawing.Size(139, 17)
        Me.chkProCode.TabIndex = 3
        Me.chkProCode.Tag = "48754"
        Me.chkProCode.Text = "自设保护密码R48754"
        Me.chkProCode.UseSelectable = True
        '
        'rboProSome
        '
        Me.rboProSome.AutoSize = True
        Me.rboProSome.Location = New System.Drawing.Point(19, 68)
        Me.rboProSome.Name = "rboProSome"
        Me.rboProSome.Size = New System.Drawing.Size(151, 17)
        Me.rboProSome.TabIndex = 2
        Me.rboProSome.TabStop = True
        Me.rboProSome.Tag = "48753"
        Me.rboProSome.Text = "保护部分工作表R48753"
        Me.rboProSome.UseSelectable = True
        '
        'rboProAll
        '
        Me.rboProAll.AutoSize = True
        Me.rboProAll.Location = New System.Drawing.Point(19, 45)
        Me.rboProAll.Name = "rboProAll"
        Me.rboProAll.Size = New System.Drawing.Size(151, 17)
        Me.rboProAll.TabIndex = 1
        Me.rboProAll.TabStop = True
        Me.rboProAll.Tag = "48752"
        Me.rboProAll.Text = "保护全部工作表R48752"
        Me.rboProAll.UseSelectable = True
        '
        'rboNoPro
        '
        Me.rboNoPro.AutoSize = True
        Me.rboNoPro.Location = New System.Drawing.Point(19, 22)
        Me.rboNoPro.Name = "rboNoPro"
        Me.rboNoPro.Size = New System.Drawing.Size(103, 17)
        Me.rboNoPro.TabIndex = 0
        Me.rboNoPro.TabStop = True
        Me.rboNoPro.Tag = "48751"
        Me.rboNoPro.Text = "不保护R48751"
        Me.rboNoPro.UseSelectable = True
        '
        '_featureTab
        '
        Me._featureTab.BackColor = System.Drawing.Color.White
        Me._featureTab.Controls.Add(Me.chkMbEnable)
        Me._featureTab.Controls.Add(Me.chkCanDownload)
        Me._featureTab.Controls.Add(Me.chkWebFillable)
        Me._featureTab.Location = New System.Drawing.Point(4, 26)
        Me._featureTab.Name = "tpgWeb"
        Me._featureTab.Padding = New System.Windows.Forms.Padding(3)
        Me._featureTab.Size = New System.Drawing.Size(579, 569)
        Me._featureTab.TabIndex = 5
        Me._featureTab.Tag = "48705"
        Me._featureTab.Text = "web填报R48705"
        '
        'chkMbEnable
        '
        Me.chkMbEnable.AutoSize = True
        Me.chkMbEnable.BackColor = System.Drawing.Color.Transparent
        Me.chkMbEnable.Location = New System.Drawing.Point(43, 87)
        Me.chkMbEnable.Name = "chkMbEnable"
        Me.chkMbEnable.Size = New System.Drawing.Size(96, 17)
        Me.chkMbEnable.TabIndex = 2
        Me.chkMbEnable.Tag = "59118"
        Me.chkMbEnable.Text = "允许手机填报"
        Me.chkMbEnable.UseSelectable = True
        '
        'chkCanDownload
        '
        Me.chkCanDownload.AutoSize = True
        Me.chkCanDownload.BackColor = System.Drawing.Color.Transparent
        Me.chkCanDownload.Location = New System.Drawing.Point(43, 64)
        Me.chkCanDownload.Name = "chkCanDownload"
        Me.chkCanDownload.Size = New System.Drawing.Size(187, 17)
        Me.chkCanDownload.TabIndex = 1
        Me.chkCanDownload.Tag = "48781"
        Me.chkCanDownload.Text = "允许通过web下载模板R48781"
        Me.chkCanDownload.UseSelectable = True
        '
        'chkWebFillable
        '
        Me.chkWebFillable.AutoSize = True
        Me.chkWebFillable.BackColor = System.Drawing.Color.Transparent
        Me.chkWebFillable.Location = New System.Drawing.Point(43, 41)
        Me.chkWebFillable.Name = "chkWebFillable"
        Me.chkWebFillable.Size = New System.Drawing.Size(163, 17)
        Me.chkWebFillable.TabIndex = 0
        Me.chkWebFillable.Tag = "48780"
        Me.chkWebFillable.Text = "允许通过web填报R48780"
        Me.chkWebFillable.UseSelectable = True
        '
        '_lockExpTab
        '
        Me._lockExpTab.BackColor = System.Drawing.Color.White
        Me._lockExpTab.Controls.Add(Me.txtLockDeleteExp)
        Me._lockExpTab.Controls.Add(Me.txtLockExp)
        Me._lockExpTab.Controls.Add(Me.cmdLockDeleteExp)
        Me._lockExpTab.Controls.Add(Me.lblDeleteMarkExpTip)
        Me._lockExpTab.Controls.Add(Me.ChkLockDeleteExp)
        Me._lockExpTab.Controls.Add(Me.btnExp)
        Me._lockExpTab.Controls.Add(Me._label10)
        Me._lockExpTab.Controls.Add(Me.chkLockExp)
        Me._lockExpTab.Location = New System.Drawing.Point(4, 26)
        Me._lockExpTab.Name = "tpglock"
        Me._lockExpTab.Padding = New System.Windows.Forms.Padding(3)
        Me._lockExpTab.Size = New System.Drawing.Size(579, 569)
        Me._lockExpTab.TabIndex = 6
        Me._lockExpTab.Tag = "48706"
        Me._lockExpTab.Text = "锁定条件R48706"
        '
        'txtLockDeleteExp
        '
        Me.txtLockDeleteExp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLockDeleteExp.Location = New System.Drawing.Point(50, 325)
        Me.txtLockDeleteExp.Name = "txtLockDeleteExp"
        Me.txtLockDeleteExp.ReadOnly = True
        Me.txtLockDeleteExp.Size = New System.Drawing.Size(500, 231)
        Me.txtLockDeleteExp.TabIndex = 7
        Me.txtLockDeleteExp.Text = ""
        '
        'txtLockExp
        '
        Me.txtLockExp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLockExp.Location = New System.Drawing.Point(50, 93)
        Me.txtLockExp.Name = "txtLockExp"
        Me.txtLockExp.ReadOnly = True
        Me.txtLockExp.Size = New System.Drawing.Size(500, 157)
        Me.txtLockExp.TabIndex = 3
        Me.txtLockExp.Text = ""
        '
        'cmdLockDeleteExp
        '
        Me.cmdLockDeleteExp.Location = New System.Drawing.Point(50, 296)
        Me.cmdLockDeleteExp.Name = "cmdLockDeleteExp"
        Me.cmdLockDeleteExp.Size = New System.Drawing.Size(109, 23)
        Me.cmdLockDeleteExp.TabIndex = 6
        Me.cmdLockDeleteExp.Tag = "48792"
        Me.cmdLockDeleteExp.Text = "表达式R48792"
        Me.cmdLockDeleteExp.UseSelectable = True
        '
        'lblDeleteMarkExpTip
        '
        Me.lblDeleteMarkExpTip.AutoSize = True
        Me.lblDeleteMarkExpTip.BackColor = System.Drawing.Color.Transparent
        Me.lblDeleteMarkExpTip.FontSize = MetroFramework.MetroLabelSize.Small
        Me.lblDeleteMarkExpTip.Location = New System.Drawing.Point(47, 275)
        Me.lblDeleteMarkExpTip.Name = "lblDeleteMarkExpTip"
        Me.lblDeleteMarkExpTip.Size = New System.Drawing.Size(323, 17)
        Me.lblDeleteMarkExpTip.TabIndex = 5
        Me.lblDeleteMarkExpTip.Tag = "48791"
        Me.lblDeleteMarkExpTip.Text = "可单击下方的[表达式]按钮，输入锁定条件表达式。R48791"
        '
        'ChkLockDeleteExp
        '
        Me.ChkLockDeleteExp.AutoSize = True
        Me.ChkLockDeleteExp.BackColor = System.Drawing.Color.Transparent
        Me.ChkLockDeleteExp.Location = New System.Drawing.Point(26, 256)
        Me.ChkLockDeleteExp.Name = "ChkLockDeleteExp"
        Me.ChkLockDeleteExp.Size = New System.Drawing.Size(312, 17)
        Me.ChkLockDeleteExp.TabIndex = 4
        Me.ChkLockDeleteExp.Tag = "25853"
        Me.ChkLockDeleteExp.Text = "满足下列条件的表单将被锁定，可以修改，但不能删除"
        Me.ChkLockDeleteExp.UseSelectable = True
        '
        'btnExp
        '
        Me.btnExp.Location = New System.Drawing.Point(50, 64)
        Me.btnExp.Name = "btnExp"
        Me.btnExp.Size = New System.Drawing.Size(108, 23)
        Me.btnExp.TabIndex = 2
        Me.btnExp.Tag = "48792"
        Me.btnExp.Text = "表达式R48792"
        Me.btnExp.UseSelectable = True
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
        'chkLockExp
        '
        Me.chkLockExp.AutoSize = True
        Me.chkLockExp.BackColor = System.Drawing.Color.Transparent
        Me.chkLockExp.Location = New System.Drawing.Point(26, 19)
        Me.chkLockExp.Name = "chkLockExp"
        Me.chkLockExp.Size = New System.Drawing.Size(319, 17)
        Me.chkLockExp.TabIndex = 0
        Me.chkLockExp.Tag = "48790"
        Me.chkLockExp.Text = "满足下面条件的表单将锁定，不能修改和删除。R48790"
        Me.chkLockExp.UseSelectable = True
        '
        'tpgHid
        '
        Me.tpgHid.Controls.Add(Me.txtHidExp)
        Me.tpgHid.Controls.Add(Me.btnHidExp)
        Me.tpgHid.Controls.Add(Me.MetroLabel4)
        Me.tpgHid.Controls.Add(Me.chkHidExp)
        Me.tpgHid.Location = New System.Drawing.Point(4, 26)
        Me.tpgHid.Name = "tpgHid"
        Me.tpgHid.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgHid.Size = New System.Drawing.Size(579, 569)
        Me.tpgHid.TabIndex = 9
        Me.tpgHid.Tag = "48849"
        Me.tpgHid.Text = "隐藏条件"
        Me.tpgHid.UseVisualStyleBackColor = True
        '
        'txtHidExp
        '
        Me.txtHidExp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHidExp.Location = New System.Drawing.Point(50, 93)
        Me.txtHidExp.Name = "txtHidExp"
        Me.txtHidExp.ReadOnly = True
        Me.txtHidExp.Size = New System.Drawing.Size(500, 157)
        Me.txtHidExp.TabIndex = 7
        Me.txtHidExp.Text = ""
        '
        'btnHidExp
        '
        Me.btnHidExp.Location = New System.Drawing.Point(50, 64)
        Me.btnHidExp.Name = "btnHidExp"
        Me.btnHidExp.Size = New System.Drawing.Size(108, 23)
        Me.btnHidExp.TabIndex = 6
        Me.btnHidExp.Tag = "48792"
        Me.btnHidExp.Text = "表达式R48792"
        Me.btnHidExp.UseSelectable = True
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel4.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MetroLabel4.Location = New System.Drawing.Point(47, 39)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(268, 17)
        Me.MetroLabel4.TabIndex = 5
        Me.MetroLabel4.Tag = "48851"
        Me.MetroLabel4.Text = "可单击下方的[表达式]按钮，输入隐藏条件表达式"
        '
        'chkHidExp
        '
        Me.chkHidExp.AutoSize = True
        Me.chkHidExp.BackColor = System.Drawing.Color.Transparent
        Me.chkHidExp.Location = New System.Drawing.Point(26, 19)
        Me.chkHidExp.Name = "chkHidExp"
        Me.chkHidExp.Size = New System.Drawing.Size(312, 17)
        Me.chkHidExp.TabIndex = 4
        Me.chkHidExp.Tag = "48850"
        Me.chkHidExp.Text = "满足下面条件的表单将隐藏，在我的工作台中不可见。"
        Me.chkHidExp.UseSelectable = True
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
        Me._groupBox6.Controls.Add(Me.txtFormat)
        Me._groupBox6.Controls.Add(Me.rboCustomer)
        Me._groupBox6.Controls.Add(Me.rboDefault)
        Me._groupBox6.Controls.Add(Me.tvDigestitem)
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
        'txtFormat
        '
        Me.txtFormat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtFormat.CustomButton.Image = Nothing
        Me.txtFormat.CustomButton.Location = New System.Drawing.Point(-132, 1)
        Me.txtFormat.CustomButton.Name = ""
        Me.txtFormat.CustomButton.Size = New System.Drawing.Size(377, 377)
        Me.txtFormat.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFormat.CustomButton.TabIndex = 1
        Me.txtFormat.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFormat.CustomButton.UseSelectable = True
        Me.txtFormat.CustomButton.Visible = False
        Me.txtFormat.Lines = New String(-1) {}
        Me.txtFormat.Location = New System.Drawing.Point(295, 89)
        Me.txtFormat.MaxLength = 32767
        Me.txtFormat.Multiline = True
        Me.txtFormat.Name = "txtFormat"
        Me.txtFormat.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFormat.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFormat.SelectedText = ""
        Me.txtFormat.SelectionLength = 0
        Me.txtFormat.SelectionStart = 0
        Me.txtFormat.ShortcutsEnabled = True
        Me.txtFormat.Size = New System.Drawing.Size(246, 379)
        Me.txtFormat.TabIndex = 4
        Me.txtFormat.UseSelectable = True
        Me.txtFormat.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFormat.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFormat.WordWrap = True
        '
        'rboCustomer
        '
        Me.rboCustomer.AutoSize = True
        Me.rboCustomer.BackColor = System.Drawing.Color.Transparent
        Me.rboCustomer.Location = New System.Drawing.Point(295, 66)
        Me.rboCustomer.Name = "rboCustomer"
        Me.rboCustomer.Size = New System.Drawing.Size(127, 17)
        Me.rboCustomer.TabIndex = 3
        Me.rboCustomer.TabStop = True
        Me.rboCustomer.Tag = "48811"
        Me.rboCustomer.Text = "自定义格式R48811"
        Me.rboCustomer.UseSelectable = True
        '
        'rboDefault
        '
        Me.rboDefault.AutoSize = True
        Me.rboDefault.BackColor = System.Drawing.Color.Transparent
        Me.rboDefault.Location = New System.Drawing.Point(295, 43)
        Me.rboDefault.Name = "rboDefault"
        Me.rboDefault.Size = New System.Drawing.Size(115, 17)
        Me.rboDefault.TabIndex = 2
        Me.rboDefault.TabStop = True
        Me.rboDefault.Tag = "48810"
        Me.rboDefault.Text = "默认格式R48810"
        Me.rboDefault.UseSelectable = True
        '
        'tvDigestitem
        '
        Me.tvDigestitem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvDigestitem.CheckBoxes = True
        Me.tvDigestitem.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvDigestitem.FullRowSelect = True
        Me.tvDigestitem.HideSelection = False
        Me.tvDigestitem.HotTracking = True
        Me.tvDigestitem.Indent = 21
        Me.tvDigestitem.ItemHeight = 23
        Me.tvDigestitem.LeafOnly = False
        Me.tvDigestitem.Location = New System.Drawing.Point(10, 43)
        Me.tvDigestitem.MultiSelect = True
        Me.tvDigestitem.Name = "tvDigestitem"
        Me.tvDigestitem.NeedDrawNodeCustom = False
        Me.tvDigestitem.ShowLines = False
        Me.tvDigestitem.Size = New System.Drawing.Size(269, 425)
        Me.tvDigestitem.TabIndex = 1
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
        Me._groupBox7.Controls.Add(Me.rboAccountMonth)
        Me._groupBox7.Controls.Add(Me.rboNaturlyMonth)
        Me._groupBox7.Controls.Add(Me.cboCycle)
        Me._groupBox7.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox7.Location = New System.Drawing.Point(220, 199)
        Me._groupBox7.Name = "grpCycle"
        Me._groupBox7.Size = New System.Drawing.Size(333, 161)
        Me._groupBox7.TabIndex = 2
        Me._groupBox7.TabStop = False
        Me._groupBox7.Tag = "48830"
        Me._groupBox7.Text = "统计周期R48830"
        '
        'rboAccountMonth
        '
        Me.rboAccountMonth.AutoSize = True
        Me.rboAccountMonth.Location = New System.Drawing.Point(24, 113)
        Me.rboAccountMonth.Name = "rboAccountMonth"
        Me.rboAccountMonth.Size = New System.Drawing.Size(219, 17)
        Me.rboAccountMonth.TabIndex = 2
        Me.rboAccountMonth.TabStop = True
        Me.rboAccountMonth.Tag = "48832"
        Me.rboAccountMonth.Text = "按财务月(从上月结帐日开始)R48832"
        Me.rboAccountMonth.UseSelectable = True
        '
        'rboNaturlyMonth
        '
        Me.rboNaturlyMonth.AutoSize = True
        Me.rboNaturlyMonth.Location = New System.Drawing.Point(24, 79)
        Me.rboNaturlyMonth.Name = "rboNaturlyMonth"
        Me.rboNaturlyMonth.Size = New System.Drawing.Size(178, 17)
        Me.rboNaturlyMonth.TabIndex = 1
        Me.rboNaturlyMonth.TabStop = True
        Me.rboNaturlyMonth.Tag = "48831"
        Me.rboNaturlyMonth.Text = "按自然月(从1号开始)R48831"
        Me.rboNaturlyMonth.UseSelectable = True
        '
        'cboCycle
        '
        Me.cboCycle.DisplayMember = "text"
        Me.cboCycle.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboCycle.FormattingEnabled = True
        Me.cboCycle.ItemData = Nothing
        Me.cboCycle.ItemHeight = 22
        Me.cboCycle.Location = New System.Drawing.Point(24, 38)
        Me.cboCycle.Name = "cboCycle"
        Me.cboCycle.Size = New System.Drawing.Size(241, 28)
        Me.cboCycle.TabIndex = 0
        Me.cboCycle.UseSelectable = True
        Me.cboCycle.ValueMember = "item"
        '
        '_groupBox8
        '
        Me._groupBox8.Controls.Add(Me.rboStaticReport)
        Me._groupBox8.Controls.Add(Me.rboAccount)
        Me._groupBox8.Controls.Add(Me.rboForm)
        Me._groupBox8.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me._groupBox8.Location = New System.Drawing.Point(19, 199)
        Me._groupBox8.Name = "grpOldAttrSort"
        Me._groupBox8.Size = New System.Drawing.Size(172, 161)
        Me._groupBox8.TabIndex = 1
        Me._groupBox8.TabStop = False
        Me._groupBox8.Tag = "48821"
        Me._groupBox8.Text = "类别R48821"
        '
        'rboStaticReport
        '
        Me.rboStaticReport.AutoSize = True
        Me.rboStaticReport.Location = New System.Drawing.Point(22, 113)
        Me.rboStaticReport.Name = "rboStaticReport"
        Me.rboStaticReport.Size = New System.Drawing.Size(115, 17)
        Me.rboStaticReport.TabIndex = 2
        Me.rboStaticReport.TabStop = True
        Me.rboStaticReport.Tag = "48824"
        Me.rboStaticReport.Text = "统计报表R48824"
        Me.rboStaticReport.UseSelectable = True
        '
        'rboAccount
        '
        Me.rboAccount.AutoSize = True
        Me.rboAccount.Location = New System.Drawing.Point(22, 79)
        Me.rboAccount.Name = "rboAccount"
        Me.rboAccount.Size = New System.Drawing.Size(91, 17)
        Me.rboAccount.TabIndex = 1
        Me.rboAccount.TabStop = True
        Me.rboAccount.Tag = "48823"
        Me.rboAccount.Text = "台帐R48823"
        Me.rboAccount.UseSelectable = True
        '
        'rboForm
        '
        Me.rboForm.AutoSize = True
        Me.rboForm.Location = New System.Drawing.Point(22, 42)
        Me.rboForm.Name = "rboForm"
        Me.rboForm.Size = New System.Drawing.Size(91, 17)
        Me.rboForm.TabIndex = 0
        Me.rboForm.TabStop = True
        Me.rboForm.Tag = "48822"
        Me.rboForm.Text = "表单R48822"
        Me.rboForm.UseSelectable = True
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
        'tpgAdvanced
        '
        Me.tpgAdvanced.BackColor = System.Drawing.Color.White
        Me.tpgAdvanced.Controls.Add(Me.MyGroupBox5)
        Me.tpgAdvanced.Controls.Add(Me.MyGroupBox3)
        Me.tpgAdvanced.Controls.Add(Me.grpFileType)
        Me.tpgAdvanced.Location = New System.Drawing.Point(4, 26)
        Me.tpgAdvanced.Name = "tpgAdvanced"
        Me.tpgAdvanced.Padding = New System.Windows.Forms.Padding(3)
        Me.tpgAdvanced.Size = New System.Drawing.Size(579, 569)
        Me.tpgAdvanced.TabIndex = 8
        Me.tpgAdvanced.Tag = "R61600"
        Me.tpgAdvanced.Text = "高级"
        '
        'MyGroupBox5
        '
        Me.MyGroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.MyGroupBox5.Controls.Add(Me.chkShowRelDocMark)
        Me.MyGroupBox5.Controls.Add(Me.chkAllowSysCol)
        Me.MyGroupBox5.Controls.Add(Me.chkExportSysCol)
        Me.MyGroupBox5.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.MyGroupBox5.Location = New System.Drawing.Point(6, 431)
        Me.MyGroupBox5.Name = "MyGroupBox5"
        Me.MyGroupBox5.Size = New System.Drawing.Size(566, 105)
        Me.MyGroupBox5.TabIndex = 65
        Me.MyGroupBox5.TabStop = False
        Me.MyGroupBox5.Tag = "23008"
        Me.MyGroupBox5.Text = "其他"
        '
        'chkShowRelDocMark
        '
        Me.chkShowRelDocMark.AutoSize = True
        Me.chkShowRelDocMark.Location = New System.Drawing.Point(25, 71)
        Me.chkShowRelDocMark.Name = "chkShowRelDocMark"
        Me.chkShowRelDocMark.Size = New System.Drawing.Size(156, 17)
        Me.chkShowRelDocMark.TabIndex = 10
        Me.chkShowRelDocMark.Tag = "59127"
        Me.chkShowRelDocMark.Text = "工作台显示相关文档图标"
        Me.chkShowRelDocMark.UseSelectable = True
        '
        'chkAllowSysCol
        '
        Me.chkAllowSysCol.AutoSize = True
        Me.chkAllowSysCol.Location = New System.Drawing.Point(25, 48)
        Me.chkAllowSysCol.Name = "chkAllowSysCol"
        Me.chkAllowSysCol.Size = New System.Drawing.Size(132, 17)
        Me.chkAllowSysCol.TabIndex = 10
        Me.chkAllowSysCol.Tag = "48854"
        Me.chkAllowSysCol.Text = "允许用户设置系统列"
        Me.chkAllowSysCol.UseSelectable = True
        '
        'chkExportSysCol
        '
        Me.chkExportSysCol.AutoSize = True
        Me.chkExportSysCol.Location = New System.Drawing.Point(25, 25)
        Me.chkExportSysCol.Name = "chkExportSysCol"
        Me.chkExportSysCol.Size = New System.Drawing.Size(288, 17)
        Me.chkExportSysCol.TabIndex = 10
        Me.chkExportSysCol.Tag = "59117"
        Me.chkExportSysCol.Text = "导出数据清单时允许导出时选择是否导出系统字段"
        Me.chkExportSysCol.UseSelectable = True
        '
        'MyGroupBox3
        '
        Me.MyGroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.MyGroupBox3.Controls.Add(Me.chkRelDocAdminDel)
        Me.MyGroupBox3.Controls.Add(Me.chkRelDocSelfDel)
        Me.MyGroupBox3.Controls.Add(Me.btnAutoSaveFillRtf)
        Me.MyGroupBox3.Controls.Add(Me.MetroLabel7)
        Me.MyGroupBox3.Controls.Add(Me.rdoInheritNFS)
        Me.MyGroupBox3.Controls.Add(Me.txtAutoSaveFillRtfIds)
        Me.MyGroupBox3.Controls.Add(Me.chkNotMergeLink)
        Me.MyGroupBox3.Controls.Add(Me.chkAutoSaveFillRtf)
        Me.MyGroupBox3.Controls.Add(Me.rdoDB)
        Me.MyGroupBox3.Controls.Add(Me.rdoNFS)
        Me.MyGroupBox3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.MyGroupBox3.Location = New System.Drawing.Point(6, 144)
        Me.MyGroupBox3.Name = "MyGroupBox3"
        Me.MyGroupBox3.Size = New System.Drawing.Size(566, 281)
        Me.MyGroupBox3.TabIndex = 64
        Me.MyGroupBox3.TabStop = False
        Me.MyGroupBox3.Tag = "52974"
        Me.MyGroupBox3.Text = "填报"
        '
        'chkRelDocAdminDel
        '
        Me.chkRelDocAdminDel.AutoSize = True
        Me.chkRelDocAdminDel.Location = New System.Drawing.Point(24, 221)
        Me.chkRelDocAdminDel.Name = "chkRelDocAdminDel"
        Me.chkRelDocAdminDel.Size = New System.Drawing.Size(252, 17)
        Me.chkRelDocAdminDel.TabIndex = 63
        Me.chkRelDocAdminDel.Tag = "59122"
        Me.chkRelDocAdminDel.Text = "相关文档仅系统管理员和文档管理员可取消"
        Me.chkRelDocAdminDel.UseSelectable = True
        '
        'chkRelDocSelfDel
        '
        Me.chkRelDocSelfDel.AutoSize = True
        Me.chkRelDocSelfDel.Location = New System.Drawing.Point(24, 198)
        Me.chkRelDocSelfDel.Name = "chkRelDocSelfDel"
        Me.chkRelDocSelfDel.Size = New System.Drawing.Size(144, 17)
        Me.chkRelDocSelfDel.TabIndex = 63
        Me.chkRelDocSelfDel.Tag = "59121"
        Me.chkRelDocSelfDel.Text = "相关文档仅本人可取消"
        Me.chkRelDocSelfDel.UseSelectable = True
        '
        'btnAutoSaveFillRtf
        '
        Me.btnAutoSaveFillRtf.Enabled = False
        Me.btnAutoSaveFillRtf.Location = New System.Drawing.Point(474, 127)
        Me.btnAutoSaveFillRtf.Name = "btnAutoSaveFillRtf"
        Me.btnAutoSaveFillRtf.Size = New System.Drawing.Size(31, 25)
        Me.btnAutoSaveFillRtf.TabIndex = 61
        Me.btnAutoSaveFillRtf.Text = "..."
        Me.btnAutoSaveFillRtf.UseSelectable = True
        '
        'MetroLabel7
        '
        Me.MetroLabel7.AutoSize = True
        Me.MetroLabel7.Location = New System.Drawing.Point(20, 22)
        Me.MetroLabel7.Name = "MetroLabel7"
        Me.MetroLabel7.Size = New System.Drawing.Size(121, 20)
        Me.MetroLabel7.TabIndex = 60
        Me.MetroLabel7.Tag = "R61607"
        Me.MetroLabel7.Text = "图片附件保存至："
        Me.MetroLabel7.WrapToLine = True
        '
        'rdoInheritNFS
        '
        Me.rdoInheritNFS.AutoSize = True
        Me.rdoInheritNFS.Location = New System.Drawing.Point(41, 53)
        Me.rdoInheritNFS.Name = "rdoInheritNFS"
        Me.rdoInheritNFS.Size = New System.Drawing.Size(96, 17)
        Me.rdoInheritNFS.TabIndex = 58
        Me.rdoInheritNFS.TabStop = True
        Me.rdoInheritNFS.Tag = "61608"
        Me.rdoInheritNFS.Text = "继承系统设置"
        Me.rdoInheritNFS.UseSelectable = True
        '
        'txtAutoSaveFillRtfIds
        '
        Me.txtAutoSaveFillRtfIds.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtAutoSaveFillRtfIds.Location = New System.Drawing.Point(41, 127)
        Me.txtAutoSaveFillRtfIds.Name = "txtAutoSaveFillRtfIds"
        Me.txtAutoSaveFillRtfIds.ReadOnly = True
        Me.txtAutoSaveFillRtfIds.Size = New System.Drawing.Size(427, 56)
        Me.txtAutoSaveFillRtfIds.TabIndex = 60
        Me.txtAutoSaveFillRtfIds.Text = ""
        '
        'chkNotMergeLink
        '
        Me.chkNotMergeLink.AutoSize = True
        Me.chkNotMergeLink.Location = New System.Drawing.Point(24, 79)
        Me.chkNotMergeLink.Name = "chkNotMergeLink"
        Me.chkNotMergeLink.Size = New System.Drawing.Size(428, 17)
        Me.chkNotMergeLink.TabIndex = 62
        Me.chkNotMergeLink.Tag = "48855"
        Me.chkNotMergeLink.Text = "明细表超链不做合并(此选项在明细表数据量很大时会降低打开表单时的效率)"
        Me.chkNotMergeLink.UseSelectable = True
        '
        'chkAutoSaveFillRtf
        '
        Me.chkAutoSaveFillRtf.AutoSize = True
        Me.chkAutoSaveFillRtf.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoSaveFillRtf.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoSaveFillRtf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoSaveFillRtf.Location = New System.Drawing.Point(24, 102)
        Me.chkAutoSaveFillRtf.Name = "chkAutoSaveFillRtf"
        Me.chkAutoSaveFillRtf.Size = New System.Drawing.Size(180, 17)
        Me.chkAutoSaveFillRtf.TabIndex = 59
        Me.chkAutoSaveFillRtf.Tag = "59116"
        Me.chkAutoSaveFillRtf.Text = "以下字段全部输入后自动保存"
        Me.chkAutoSaveFillRtf.UseSelectable = True
        '
        'rdoDB
        '
        Me.rdoDB.AutoSize = True
        Me.rdoDB.Location = New System.Drawing.Point(264, 53)
        Me.rdoDB.Name = "rdoDB"
        Me.rdoDB.Size = New System.Drawing.Size(60, 17)
        Me.rdoDB.TabIndex = 59
        Me.rdoDB.TabStop = True
        Me.rdoDB.Tag = "61610"
        Me.rdoDB.Text = "数据库"
        Me.rdoDB.UseSelectable = True
        '
        'rdoNFS
        '
        Me.rdoNFS.AutoSize = True
        Me.rdoNFS.Location = New System.Drawing.Point(175, 53)
        Me.rdoNFS.Name = "rdoNFS"
        Me.rdoNFS.Size = New System.Drawing.Size(48, 17)
        Me.rdoNFS.TabIndex = 59
        Me.rdoNFS.TabStop = True
        Me.rdoNFS.Tag = "61609"
        Me.rdoNFS.Text = "网盘"
        Me.rdoNFS.UseSelectable = True
        '
        'grpFileType
        '
        Me.grpFileType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFileType.BackColor = System.Drawing.Color.Transparent
        Me.grpFileType.Controls.Add(Me.optCustomWaterMarking)
        Me.grpFileType.Controls.Add(Me.optSysWaterMarking)
        Me.grpFileType.Controls.Add(Me.optNoWaterMarking)
        Me.grpFileType.Controls.Add(Me.btnWaterMarkingSetting)
        Me.grpFileType.Controls.Add(Me.chkProOnExportChg)
        Me.grpFileType.Controls.Add(Me.chkProOnExport)
        Me.grpFileType.Controls.Add(Me.MetroLabel6)
        Me.grpFileType.Controls.Add(Me.MetroLabel3)
        Me.grpFileType.Controls.Add(Me.chkPdf)
        Me.grpFileType.Controls.Add(Me.chkExcel)
        Me.grpFileType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpFileType.Location = New System.Drawing.Point(6, 6)
        Me.grpFileType.Name = "grpFileType"
        Me.grpFileType.Size = New System.Drawing.Size(567, 132)
        Me.grpFileType.TabIndex = 4
        Me.grpFileType.TabStop = False
        Me.grpFileType.Tag = "R59109"
        Me.grpFileType.Text = "导出表单"
        '
        'optCustomWaterMarking
        '
        Me.optCustomWaterMarking.AutoSize = True
        Me.optCustomWaterMarking.Location = New System.Drawing.Point(341, 97)
        Me.optCustomWaterMarking.Name = "optCustomWaterMarking"
        Me.optCustomWaterMarking.Size = New System.Drawing.Size(84, 17)
        Me.optCustomWaterMarking.TabIndex = 74
        Me.optCustomWaterMarking.Tag = "59126"
        Me.optCustomWaterMarking.Text = "自定义水印"
        Me.optCustomWaterMarking.UseSelectable = True
        '
        'optSysWaterMarking
        '
        Me.optSysWaterMarking.AutoSize = True
        Me.optSysWaterMarking.Location = New System.Drawing.Point(264, 97)
        Me.optSysWaterMarking.Name = "optSysWaterMarking"
        Me.optSysWaterMarking.Size = New System.Drawing.Size(72, 17)
        Me.optSysWaterMarking.TabIndex = 73
        Me.optSysWaterMarking.Tag = "59125"
        Me.optSysWaterMarking.Text = "系统水印"
        Me.optSysWaterMarking.UseSelectable = True
        '
        'optNoWaterMarking
        '
        Me.optNoWaterMarking.AutoSize = True
        Me.optNoWaterMarking.Checked = True
        Me.optNoWaterMarking.Location = New System.Drawing.Point(175, 97)
        Me.optNoWaterMarking.Name = "optNoWaterMarking"
        Me.optNoWaterMarking.Size = New System.Drawing.Size(84, 17)
        Me.optNoWaterMarking.TabIndex = 72
        Me.optNoWaterMarking.TabStop = True
        Me.optNoWaterMarking.Tag = "59124"
        Me.optNoWaterMarking.Text = "不使用水印"
        Me.optNoWaterMarking.UseSelectable = True
        '
        'btnWaterMarkingSetting
        '
        Me.btnWaterMarkingSetting.Location = New System.Drawing.Point(474, 94)
        Me.btnWaterMarkingSetting.Name = "btnWaterMarkingSetting"
        Me.btnWaterMarkingSetting.Size = New System.Drawing.Size(75, 23)
        Me.btnWaterMarkingSetting.TabIndex = 71
        Me.btnWaterMarkingSetting.Tag = "R62813"
        Me.btnWaterMarkingSetting.Text = "自定义水印"
        Me.btnWaterMarkingSetting.UseSelectable = True
        '
        'chkProOnExportChg
        '
        Me.chkProOnExportChg.AutoSize = True
        Me.chkProOnExportChg.Checked = True
        Me.chkProOnExportChg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProOnExportChg.Location = New System.Drawing.Point(25, 74)
        Me.chkProOnExportChg.Name = "chkProOnExportChg"
        Me.chkProOnExportChg.Size = New System.Drawing.Size(156, 17)
        Me.chkProOnExportChg.TabIndex = 13
        Me.chkProOnExportChg.Tag = "R59112"
        Me.chkProOnExportChg.Text = "允许导出时选择是否保护"
        Me.chkProOnExportChg.UseSelectable = True
        '
        'chkProOnExport
        '
        Me.chkProOnExport.AutoSize = True
        Me.chkProOnExport.Checked = True
        Me.chkProOnExport.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProOnExport.Location = New System.Drawing.Point(25, 51)
        Me.chkProOnExport.Name = "chkProOnExport"
        Me.chkProOnExport.Size = New System.Drawing.Size(144, 17)
        Me.chkProOnExport.TabIndex = 13
        Me.chkProOnExport.Tag = "R59111"
        Me.chkProOnExport.Text = "导出表单时保护工作表"
        Me.chkProOnExport.UseSelectable = True
        '
        'MetroLabel6
        '
        Me.MetroLabel6.AutoSize = True
        Me.MetroLabel6.Location = New System.Drawing.Point(20, 94)
        Me.MetroLabel6.Name = "MetroLabel6"
        Me.MetroLabel6.Size = New System.Drawing.Size(121, 20)
        Me.MetroLabel6.TabIndex = 12
        Me.MetroLabel6.Tag = "R59115"
        Me.MetroLabel6.Text = "保护时使用水印："
        Me.MetroLabel6.WrapToLine = True
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.Location = New System.Drawing.Point(20, 28)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(121, 20)
        Me.MetroLabel3.TabIndex = 12
        Me.MetroLabel3.Tag = "R59110"
        Me.MetroLabel3.Text = "生成文件的类型："
        Me.MetroLabel3.WrapToLine = True
        '
        'chkPdf
        '
        Me.chkPdf.AutoSize = True
        Me.chkPdf.Location = New System.Drawing.Point(251, 31)
        Me.chkPdf.Name = "chkPdf"
        Me.chkPdf.Size = New System.Drawing.Size(44, 17)
        Me.chkPdf.TabIndex = 10
        Me.chkPdf.Tag = "R61602"
        Me.chkPdf.Text = "pdf"
        Me.chkPdf.UseSelectable = True
        '
        'chkExcel
        '
        Me.chkExcel.AutoSize = True
        Me.chkExcel.Checked = True
        Me.chkExcel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExcel.Location = New System.Drawing.Point(175, 31)
        Me.chkExcel.Name = "chkExcel"
        Me.chkExcel.Size = New System.Drawing.Size(53, 17)
        Me.chkExcel.TabIndex = 9
        Me.chkExcel.Tag = "R61606"
        Me.chkExcel.Text = "excel"
        Me.chkExcel.UseSelectable = True
        '
        'frmDgn_TmpProp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(611, 692)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_TmpProp"
        Me.Tag = "48700"
        Me.Text = "模板属性R48700"
        Me.MainTabControl.ResumeLayout(False)
        Me._tabPage4.ResumeLayout(False)
        Me._tabPage4.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabPage1.ResumeLayout(False)
        Me._tabPage1.PerformLayout()
        Me._docMatchGroup.ResumeLayout(False)
        Me._docMatchGroup.PerformLayout()
        Me._bindDocTypeGroup.ResumeLayout(False)
        Me._bindDocTypeGroup.PerformLayout()
        Me._roleTab.ResumeLayout(False)
        Me._roleTab.PerformLayout()
        CType(Me.GrdAuth, System.ComponentModel.ISupportInitialize).EndInit()
        Me._promptPrintTab.ResumeLayout(False)
        Me.grpPrint.ResumeLayout(False)
        Me.grpPrint.PerformLayout()
        CType(Me.txtPrintTimes, System.ComponentModel.ISupportInitialize).EndInit()
        Me._groupBox4.ResumeLayout(False)
        Me._groupBox4.PerformLayout()
        CType(Me.txtInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me._groupBox5.ResumeLayout(False)
        Me._groupBox5.PerformLayout()
        Me._groupBox3.ResumeLayout(False)
        Me._groupBox3.PerformLayout()
        Me._featureTab.ResumeLayout(False)
        Me._featureTab.PerformLayout()
        Me._lockExpTab.ResumeLayout(False)
        Me._lockExpTab.PerformLayout()
        Me.tpgHid.ResumeLayout(False)
        Me.tpgHid.PerformLayout()
        Me._queryTab.ResumeLayout(False)
        Me._groupBox6.ResumeLayout(False)
        Me._groupBox6.PerformLayout()
        Me._tabPage8.ResumeLayout(False)
        Me._groupBox7.ResumeLayout(False)
        Me._groupBox7.PerformLayout()
        Me._groupBox8.ResumeLayout(False)
        Me._groupBox8.PerformLayout()
        Me.tpgAdvanced.ResumeLayout(False)
        Me.MyGroupBox5.ResumeLayout(False)
        Me.MyGroupBox5.PerformLayout()
        Me.MyGroupBox3.ResumeLayout(False)
        Me.MyGroupBox3.PerformLayout()
        Me.grpFileType.ResumeLayout(False)
        Me.grpFileType.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
