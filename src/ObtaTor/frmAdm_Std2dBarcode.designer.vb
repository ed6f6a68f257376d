Imports ControlLibrary
Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdm_Std2dBarcode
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle3 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.chkOtherCanChange = New MetroFramework.Controls.MetroCheckBox()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Label5 = New MetroFramework.Controls.MetroLabel()
        Me.cboCodeType = New ControlLibrary.MyNoEditCbo()
        Me.tabCtrlMain = New System.Windows.Forms.TabControl()
        Me.PageContent = New System.Windows.Forms.TabPage()
        Me.SptMain = New System.Windows.Forms.SplitContainer()
        Me.Panel2Host = New System.Windows.Forms.Panel()
        Me.btnInsertSymbol = New MetroFramework.Controls.MetroButton()
        Me.txtPartNum = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.txtSplitChars = New MetroFramework.Controls.MetroTextBox()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.sptLogo = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtWebUrl = New MetroFramework.Controls.MetroTextBox()
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.lblWebUrl = New MetroFramework.Controls.MetroLabel()
        Me.btnSelFile = New MetroFramework.Controls.MetroButton()
        Me.chkLogo = New MetroFramework.Controls.MetroCheckBox()
        Me.Label7 = New MetroFramework.Controls.MetroLabel()
        Me.grd = New ControlLibrary.MyGrid()
        Me.btnMoveDown = New MetroFramework.Controls.MetroButton()
        Me.btnMoveUp = New MetroFramework.Controls.MetroButton()
        Me.cmdDelete = New MetroFramework.Controls.MetroButton()
        Me.PageEncoder = New System.Windows.Forms.TabPage()
        Me.btnDecodeOnEncoder = New MetroFramework.Controls.MetroButton()
        Me.txtContent = New MetroFramework.Controls.MetroTextBox()
        Me.Label8 = New MetroFramework.Controls.MetroLabel()
        Me.btnEncoderSave = New MetroFramework.Controls.MetroButton()
        Me.Label6 = New MetroFramework.Controls.MetroLabel()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.picEncodedBarCode = New System.Windows.Forms.PictureBox()
        Me.btnEncode = New MetroFramework.Controls.MetroButton()
        Me.grdContent = New ControlLibrary.MyGrid()
        Me.PageDecoder = New System.Windows.Forms.TabPage()
        Me.txtDecoderContent = New MetroFramework.Controls.MetroTextBox()
        Me.txtCodeType = New MetroFramework.Controls.MetroTextBox()
        Me.btnExtendedResult = New MetroFramework.Controls.MetroButton()
        Me.labType = New MetroFramework.Controls.MetroLabel()
        Me.grdContentOnPageDecoder = New ControlLibrary.MyGrid()
        Me.picBarcode = New System.Windows.Forms.PictureBox()
        Me.txtBarcodeImageFile = New MetroFramework.Controls.MetroTextBox()
        Me.btnSelectBarcodeImageFileForDecoding = New MetroFramework.Controls.MetroButton()
        Me.labBarcodeImageFile = New MetroFramework.Controls.MetroLabel()
        Me.btnDecodeOnDecoder = New MetroFramework.Controls.MetroButton()
        Me.Label9 = New MetroFramework.Controls.MetroLabel()
        Me.Label10 = New MetroFramework.Controls.MetroLabel()
        Me.Label11 = New MetroFramework.Controls.MetroLabel()
        Me.TpgAdvanced = New System.Windows.Forms.TabPage()
        Me.chkProtectiveStrip = New MetroFramework.Controls.MetroCheckBox()
        Me.cboErrorCorrectionLevel = New ControlLibrary.MyNoEditCbo()
        Me.lbl = New MetroFramework.Controls.MetroLabel()
        Me.grpTextStyle = New ControlLibrary.MyGroupBox(Me.components)
        Me.FontNameLabel = New MetroFramework.Controls.MetroLabel()
        Me.BtnSelFont = New MetroFramework.Controls.MetroButton()
        Me.TxtFontName = New MetroFramework.Controls.MetroTextBox()
        Me.FontSize2 = New System.Windows.Forms.NumericUpDown()
        Me.FontSizeLabel = New MetroFramework.Controls.MetroLabel()
        Me.chkPureBarcode = New MetroFramework.Controls.MetroCheckBox()
        Me.lblClass = New MetroFramework.Controls.MetroLabel()
        Me.txtClass = New MetroFramework.Controls.MetroTextBox()
        Me.btnSelectStdClass = New MetroFramework.Controls.MetroButton()
        Me.tabCtrlMain.SuspendLayout()
        Me.PageContent.SuspendLayout()
        CType(Me.SptMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SptMain.Panel1.SuspendLayout()
        Me.SptMain.Panel2.SuspendLayout()
        Me.SptMain.SuspendLayout()
        Me.Panel2Host.SuspendLayout()
        CType(Me.sptLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sptLogo.Panel1.SuspendLayout()
        Me.sptLogo.Panel2.SuspendLayout()
        Me.sptLogo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageEncoder.SuspendLayout()
        CType(Me.picEncodedBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdContent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PageDecoder.SuspendLayout()
        CType(Me.grdContentOnPageDecoder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TpgAdvanced.SuspendLayout()
        Me.grpTextStyle.SuspendLayout()
        CType(Me.FontSize2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(371, 76)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.Tag = "R2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(371, 45)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 10
        Me.cmdOk.Tag = "R1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'chkOtherCanChange
        '
        Me.chkOtherCanChange.AutoSize = True
        Me.chkOtherCanChange.Location = New System.Drawing.Point(10, 544)
        Me.chkOtherCanChange.Name = "chkOtherCanChange"
        Me.chkOtherCanChange.Size = New System.Drawing.Size(156, 17)
        Me.chkOtherCanChange.TabIndex = 9
        Me.chkOtherCanChange.Tag = "R53618"
        Me.chkOtherCanChange.Text = "允许其他设计者修改删除"
        Me.chkOtherCanChange.UseSelectable = True
        '
        'txtName
        '
        '
        '
        '
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(211, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(130, 45)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(235, 25)
        Me.txtName.TabIndex = 8
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtName.WordWrap = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(14, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 20)
        Me.Label1.TabIndex = 7
        Me.Label1.Tag = "59501"
        Me.Label1.Text = "模型名称:59501"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(14, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 20)
        Me.Label5.TabIndex = 13
        Me.Label5.Tag = "59502"
        Me.Label5.Text = "码制:59502"
        '
        'cboCodeType
        '
        Me.cboCodeType.DisplayMember = "text"
        Me.cboCodeType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboCodeType.FormattingEnabled = True
        Me.cboCodeType.ItemData = Nothing
        Me.cboCodeType.ItemHeight = 22
        Me.cboCodeType.Location = New System.Drawing.Point(130, 76)
        Me.cboCodeType.Name = "cboCodeType"
        Me.cboCodeType.Size = New System.Drawing.Size(235, 28)
        Me.cboCodeType.TabIndex = 14
        Me.cboCodeType.UseSelectable = True
        Me.cboCodeType.ValueMember = "item"
        '
        'tabCtrlMain
        '
        Me.tabCtrlMain.Controls.Add(Me.PageContent)
        Me.tabCtrlMain.Controls.Add(Me.PageEncoder)
        Me.tabCtrlMain.Controls.Add(Me.PageDecoder)
        Me.tabCtrlMain.Controls.Add(Me.TpgAdvanced)
        Me.tabCtrlMain.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tabCtrlMain.Location = New System.Drawing.Point(10, 142)
        Me.tabCtrlMain.Name = "tabCtrlMain"
        Me.tabCtrlMain.SelectedIndex = 0
        Me.tabCtrlMain.Size = New System.Drawing.Size(436, 398)
        Me.tabCtrlMain.TabIndex = 20
        '
        'PageContent
        '
        Me.PageContent.BackColor = System.Drawing.SystemColors.Window
        Me.PageContent.Controls.Add(Me.SptMain)
        Me.PageContent.Location = New System.Drawing.Point(4, 26)
        Me.PageContent.Name = "PageContent"
        Me.PageContent.Padding = New System.Windows.Forms.Padding(3)
        Me.PageContent.Size = New System.Drawing.Size(428, 368)
        Me.PageContent.TabIndex = 0
        Me.PageContent.Tag = "59503"
        Me.PageContent.Text = "构成59503"
        '
        'SptMain
        '
        Me.SptMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SptMain.Location = New System.Drawing.Point(3, 3)
        Me.SptMain.Name = "sptMain"
        Me.SptMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SptMain.Panel1
        '
        Me.SptMain.Panel1.Controls.Add(Me.Panel2Host)
        '
        'SptMain.Panel2
        '
        Me.SptMain.Panel2.Controls.Add(Me.sptLogo)
        Me.SptMain.Size = New System.Drawing.Size(422, 362)
        Me.SptMain.SplitterDistance = 59
        Me.SptMain.TabIndex = 31
        '
        'Panel2Host
        '
        Me.Panel2Host.Controls.Add(Me.btnInsertSymbol)
        Me.Panel2Host.Controls.Add(Me.txtPartNum)
        Me.Panel2Host.Controls.Add(Me.Label2)
        Me.Panel2Host.Controls.Add(Me.txtSplitChars)
        Me.Panel2Host.Controls.Add(Me.Label3)
        Me.Panel2Host.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2Host.Location = New System.Drawing.Point(0, 0)
        Me.Panel2Host.Name = "Panel2"
        Me.Panel2Host.Size = New System.Drawing.Size(422, 59)
        Me.Panel2Host.TabIndex = 37
        '
        'btnInsertSymbol
        '
        Me.btnInsertSymbol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsertSymbol.Location = New System.Drawing.Point(343, 33)
        Me.btnInsertSymbol.Name = "btnInsertSymbol"
        Me.btnInsertSymbol.Size = New System.Drawing.Size(75, 25)
        Me.btnInsertSymbol.TabIndex = 31
        Me.btnInsertSymbol.Tag = "59535"
        Me.btnInsertSymbol.Text = "插入符号"
        Me.btnInsertSymbol.UseSelectable = True
        '
        'txtPartNum
        '
        Me.txtPartNum.Location = New System.Drawing.Point(89, 6)
        Me.txtPartNum.Mask = "90"
        Me.txtPartNum.Name = "txtPartNum"
        Me.txtPartNum.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtPartNum.Size = New System.Drawing.Size(248, 23)
        Me.txtPartNum.TabIndex = 30
        Me.txtPartNum.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 20)
        Me.Label2.TabIndex = 27
        Me.Label2.Tag = "59507"
        Me.Label2.Text = "分隔符:59507"
        '
        'txtSplitChars
        '
        '
        '
        '
        Me.txtSplitChars.CustomButton.Image = Nothing
        Me.txtSplitChars.CustomButton.Location = New System.Drawing.Point(224, 1)
        Me.txtSplitChars.CustomButton.Name = ""
        Me.txtSplitChars.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtSplitChars.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSplitChars.CustomButton.TabIndex = 1
        Me.txtSplitChars.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSplitChars.CustomButton.UseSelectable = True
        Me.txtSplitChars.CustomButton.Visible = False
        Me.txtSplitChars.Lines = New String() {"|"}
        Me.txtSplitChars.Location = New System.Drawing.Point(89, 32)
        Me.txtSplitChars.MaxLength = 100
        Me.txtSplitChars.Name = "txtSplitChars"
        Me.txtSplitChars.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSplitChars.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSplitChars.SelectedText = ""
        Me.txtSplitChars.SelectionLength = 0
        Me.txtSplitChars.SelectionStart = 0
        Me.txtSplitChars.ShortcutsEnabled = True
        Me.txtSplitChars.Size = New System.Drawing.Size(248, 25)
        Me.txtSplitChars.TabIndex = 28
        Me.txtSplitChars.Text = "|"
        Me.txtSplitChars.UseSelectable = True
        Me.txtSplitChars.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSplitChars.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSplitChars.WordWrap = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 29
        Me.Label3.Tag = "59506"
        Me.Label3.Text = "项数:59506"
        '
        'sptLogo
        '
        Me.sptLogo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sptLogo.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.sptLogo.IsSplitterFixed = True
        Me.sptLogo.Location = New System.Drawing.Point(0, 0)
        Me.sptLogo.Name = "sptLogo"
        Me.sptLogo.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'sptLogo.Panel1
        '
        Me.sptLogo.Panel1.Controls.Add(Me.Panel1)
        '
        'sptLogo.Panel2
        '
        Me.sptLogo.Panel2.Controls.Add(Me.Label7)
        Me.sptLogo.Panel2.Controls.Add(Me.grd)
        Me.sptLogo.Panel2.Controls.Add(Me.btnMoveUp)
        Me.sptLogo.Panel2.Controls.Add(Me.btnMoveDown)
        Me.sptLogo.Panel2.Controls.Add(Me.cmdDelete)
        Me.sptLogo.Size = New System.Drawing.Size(422, 299)
        Me.sptLogo.SplitterDistance = 94
        Me.sptLogo.SplitterWidth = 1
        Me.sptLogo.TabIndex = 36
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtWebUrl)
        Me.Panel1.Controls.Add(Me.picLogo)
        Me.Panel1.Controls.Add(Me.lblWebUrl)
        Me.Panel1.Controls.Add(Me.btnSelFile)
        Me.Panel1.Controls.Add(Me.chkLogo)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(422, 94)
        Me.Panel1.TabIndex = 35
        '
        'txtWebUrl
        '
        '
        '
        '
        Me.txtWebUrl.CustomButton.Image = Nothing
        Me.txtWebUrl.CustomButton.Location = New System.Drawing.Point(256, 1)
        Me.txtWebUrl.CustomButton.Name = ""
        Me.txtWebUrl.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtWebUrl.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtWebUrl.CustomButton.TabIndex = 1
        Me.txtWebUrl.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtWebUrl.CustomButton.UseSelectable = True
        Me.txtWebUrl.CustomButton.Visible = False
        Me.txtWebUrl.Lines = New String(-1) {}
        Me.txtWebUrl.Location = New System.Drawing.Point(113, 98)
        Me.txtWebUrl.MaxLength = 32767
        Me.txtWebUrl.Name = "txtWebUrl"
        Me.txtWebUrl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtWebUrl.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtWebUrl.SelectedText = ""
        Me.txtWebUrl.SelectionLength = 0
        Me.txtWebUrl.SelectionStart = 0
        Me.txtWebUrl.ShortcutsEnabled = True
        Me.txtWebUrl.Size = New System.Drawing.Size(280, 25)
        Me.txtWebUrl.TabIndex = 39
        Me.txtWebUrl.UseSelectable = True
        Me.txtWebUrl.Visible = False
        Me.txtWebUrl.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtWebUrl.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtWebUrl.WordWrap = True
        '
        'picLogo
        '
        Me.picLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picLogo.Location = New System.Drawing.Point(23, 27)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(56, 56)
        Me.picLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLogo.TabIndex = 38
        Me.picLogo.TabStop = False
        '
        'lblWebUrl
        '
        Me.lblWebUrl.AutoSize = True
        Me.lblWebUrl.Location = New System.Drawing.Point(5, 99)
        Me.lblWebUrl.Name = "lblWebUrl"
        Me.lblWebUrl.Size = New System.Drawing.Size(93, 20)
        Me.lblWebUrl.TabIndex = 27
        Me.lblWebUrl.Tag = "59553"
        Me.lblWebUrl.Text = "填报网站地址"
        Me.lblWebUrl.Visible = False
        '
        'btnSelFile
        '
        Me.btnSelFile.Enabled = False
        Me.btnSelFile.Location = New System.Drawing.Point(85, 58)
        Me.btnSelFile.Name = "btnSelFile"
        Me.btnSelFile.Size = New System.Drawing.Size(32, 25)
        Me.btnSelFile.TabIndex = 37
        Me.btnSelFile.Text = "..."
        Me.btnSelFile.UseSelectable = True
        '
        'chkLogo
        '
        Me.chkLogo.AutoSize = True
        Me.chkLogo.Location = New System.Drawing.Point(5, 5)
        Me.chkLogo.Name = "chkLogo"
        Me.chkLogo.Size = New System.Drawing.Size(144, 17)
        Me.chkLogo.TabIndex = 35
        Me.chkLogo.Tag = "R59531"
        Me.chkLogo.Text = "在二维码中间添加图标"
        Me.chkLogo.UseSelectable = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 20)
        Me.Label7.TabIndex = 31
        Me.Label7.Tag = "59508"
        Me.Label7.Text = "Content:59508"
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grd.AutoSort = True
        Me.grd.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ChkMultiSelect = False
        Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.DefaultCellStyle = DataGridViewCellStyle9
        Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grd.GridColor = System.Drawing.SystemColors.Control
        Me.grd.ImageValue = Nothing
        Me.grd.Location = New System.Drawing.Point(10, 25)
        Me.grd.MultiSelect = False
        Me.grd.MultiSelectChecked = False
        Me.grd.Name = "grd"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grd.RowHeadersWidth = 30
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        Me.grd.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grd.RowTemplate.Height = 23
        Me.grd.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd.Size = New System.Drawing.Size(327, 185)
        Me.grd.TabIndex = 26
        Me.grd.Value = Nothing
        Me.grd.ValueIsIcon = False
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDown.Location = New System.Drawing.Point(343, 56)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(75, 25)
        Me.btnMoveDown.TabIndex = 25
        Me.btnMoveDown.Tag = "R53608"
        Me.btnMoveDown.Text = "下移"
        Me.btnMoveDown.UseSelectable = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUp.Location = New System.Drawing.Point(343, 25)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(75, 25)
        Me.btnMoveUp.TabIndex = 24
        Me.btnMoveUp.Tag = "R53607"
        Me.btnMoveUp.Text = "上移"
        Me.btnMoveUp.UseSelectable = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(342, 254)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 25)
        Me.cmdDelete.TabIndex = 23
        Me.cmdDelete.Tag = "R53606"
        Me.cmdDelete.Text = "删除"
        Me.cmdDelete.UseSelectable = True
        Me.cmdDelete.Visible = False
        '
        'PageEncoder
        '
        Me.PageEncoder.BackColor = System.Drawing.SystemColors.Window
        Me.PageEncoder.Controls.Add(Me.btnDecodeOnEncoder)
        Me.PageEncoder.Controls.Add(Me.txtContent)
        Me.PageEncoder.Controls.Add(Me.Label8)
        Me.PageEncoder.Controls.Add(Me.btnEncoderSave)
        Me.PageEncoder.Controls.Add(Me.Label6)
        Me.PageEncoder.Controls.Add(Me.Label4)
        Me.PageEncoder.Controls.Add(Me.picEncodedBarCode)
        Me.PageEncoder.Controls.Add(Me.btnEncode)
        Me.PageEncoder.Controls.Add(Me.grdContent)
        Me.PageEncoder.Location = New System.Drawing.Point(4, 26)
        Me.PageEncoder.Name = "PageEncoder"
        Me.PageEncoder.Padding = New System.Windows.Forms.Padding(3)
        Me.PageEncoder.Size = New System.Drawing.Size(428, 368)
        Me.PageEncoder.TabIndex = 1
        Me.PageEncoder.Tag = "59504"
        Me.PageEncoder.Text = "测试生成59504"
        '
        'btnDecodeOnEncoder
        '
        Me.btnDecodeOnEncoder.Location = New System.Drawing.Point(211, 337)
        Me.btnDecodeOnEncoder.Name = "btnDecodeOnEncoder"
        Me.btnDecodeOnEncoder.Size = New System.Drawing.Size(107, 25)
        Me.btnDecodeOnEncoder.TabIndex = 35
        Me.btnDecodeOnEncoder.Tag = "59514"
        Me.btnDecodeOnEncoder.Text = "解析59514"
        Me.btnDecodeOnEncoder.UseSelectable = True
        '
        'txtContent
        '
        '
        '
        '
        Me.txtContent.CustomButton.Image = Nothing
        Me.txtContent.CustomButton.Location = New System.Drawing.Point(87, 1)
        Me.txtContent.CustomButton.Name = ""
        Me.txtContent.CustomButton.Size = New System.Drawing.Size(83, 83)
        Me.txtContent.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtContent.CustomButton.TabIndex = 1
        Me.txtContent.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtContent.CustomButton.UseSelectable = True
        Me.txtContent.CustomButton.Visible = False
        Me.txtContent.Lines = New String(-1) {}
        Me.txtContent.Location = New System.Drawing.Point(212, 184)
        Me.txtContent.MaxLength = 32767
        Me.txtContent.Multiline = True
        Me.txtContent.Name = "txtContent"
        Me.txtContent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtContent.SelectedText = ""
        Me.txtContent.SelectionLength = 0
        Me.txtContent.SelectionStart = 0
        Me.txtContent.ShortcutsEnabled = True
        Me.txtContent.Size = New System.Drawing.Size(171, 85)
        Me.txtContent.TabIndex = 34
        Me.txtContent.UseSelectable = True
        Me.txtContent.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtContent.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtContent.WordWrap = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(209, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 20)
        Me.Label8.TabIndex = 33
        Me.Label8.Tag = "59511"
        Me.Label8.Text = "二维码内容:59511"
        '
        'btnEncoderSave
        '
        Me.btnEncoderSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEncoderSave.Location = New System.Drawing.Point(211, 306)
        Me.btnEncoderSave.Name = "btnEncoderSave"
        Me.btnEncoderSave.Size = New System.Drawing.Size(107, 25)
        Me.btnEncoderSave.TabIndex = 32
        Me.btnEncoderSave.Tag = "59513"
        Me.btnEncoderSave.Text = "保存59513"
        Me.btnEncoderSave.UseSelectable = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 157)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 20)
        Me.Label6.TabIndex = 31
        Me.Label6.Tag = "59510"
        Me.Label6.Text = "二维码:59510"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 20)
        Me.Label4.TabIndex = 30
        Me.Label4.Tag = "59509"
        Me.Label4.Text = "输入测试值:59509"
        '
        'picEncodedBarCode
        '
        Me.picEncodedBarCode.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.picEncodedBarCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picEncodedBarCode.Location = New System.Drawing.Point(9, 184)
        Me.picEncodedBarCode.Name = "picEncodedBarCode"
        Me.picEncodedBarCode.Size = New System.Drawing.Size(196, 181)
        Me.picEncodedBarCode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picEncodedBarCode.TabIndex = 29
        Me.picEncodedBarCode.TabStop = False
        '
        'btnEncode
        '
        Me.btnEncode.Location = New System.Drawing.Point(211, 275)
        Me.btnEncode.Name = "btnEncode"
        Me.btnEncode.Size = New System.Drawing.Size(107, 25)
        Me.btnEncode.TabIndex = 28
        Me.btnEncode.Tag = "59512"
        Me.btnEncode.Text = "生成59512"
        Me.btnEncode.UseSelectable = True
        '
        'grdContent
        '
        Me.grdContent.AllowUserToAddRows = False
        Me.grdContent.AllowUserToDeleteRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdContent.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdContent.AutoSort = True
        Me.grdContent.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdContent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdContent.ChkMultiSelect = False
        Me.grdContent.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdContent.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdContent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdContent.DefaultCellStyle = DataGridViewCellStyle14
        Me.grdContent.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdContent.GridColor = System.Drawing.SystemColors.Control
        Me.grdContent.ImageValue = Nothing
        Me.grdContent.Location = New System.Drawing.Point(9, 38)
        Me.grdContent.MultiSelect = False
        Me.grdContent.MultiSelectChecked = False
        Me.grdContent.Name = "grdContent"
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdContent.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdContent.RowHeadersWidth = 30
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        Me.grdContent.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdContent.RowTemplate.Height = 23
        Me.grdContent.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdContent.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdContent.Size = New System.Drawing.Size(374, 106)
        Me.grdContent.TabIndex = 27
        Me.grdContent.Value = Nothing
        Me.grdContent.ValueIsIcon = False
        '
        'PageDecoder
        '
        Me.PageDecoder.BackColor = System.Drawing.SystemColors.Window
        Me.PageDecoder.Controls.Add(Me.txtDecoderContent)
        Me.PageDecoder.Controls.Add(Me.txtCodeType)
        Me.PageDecoder.Controls.Add(Me.btnExtendedResult)
        Me.PageDecoder.Controls.Add(Me.labType)
        Me.PageDecoder.Controls.Add(Me.grdContentOnPageDecoder)
        Me.PageDecoder.Controls.Add(Me.picBarcode)
        Me.PageDecoder.Controls.Add(Me.txtBarcodeImageFile)
        Me.PageDecoder.Controls.Add(Me.btnSelectBarcodeImageFileForDecoding)
        Me.PageDecoder.Controls.Add(Me.labBarcodeImageFile)
        Me.PageDecoder.Controls.Add(Me.btnDecodeOnDecoder)
        Me.PageDecoder.Controls.Add(Me.Label9)
        Me.PageDecoder.Controls.Add(Me.Label10)
        Me.PageDecoder.Controls.Add(Me.Label11)
        Me.PageDecoder.Location = New System.Drawing.Point(4, 26)
        Me.PageDecoder.Name = "PageDecoder"
        Me.PageDecoder.Size = New System.Drawing.Size(428, 368)
        Me.PageDecoder.TabIndex = 2
        Me.PageDecoder.Tag = "59505"
        Me.PageDecoder.Text = "测试解析59505"
        '
        'txtDecoderContent
        '
        '
        '
        '
        Me.txtDecoderContent.CustomButton.Image = Nothing
        Me.txtDecoderContent.CustomButton.Location = New System.Drawing.Point(120, 1)
        Me.txtDecoderContent.CustomButton.Name = ""
        Me.txtDecoderContent.CustomButton.Size = New System.Drawing.Size(85, 85)
        Me.txtDecoderContent.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtDecoderContent.CustomButton.TabIndex = 1
        Me.txtDecoderContent.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtDecoderContent.CustomButton.UseSelectable = True
        Me.txtDecoderContent.CustomButton.Visible = False
        Me.txtDecoderContent.Lines = New String(-1) {}
        Me.txtDecoderContent.Location = New System.Drawing.Point(210, 188)
        Me.txtDecoderContent.MaxLength = 32767
        Me.txtDecoderContent.Multiline = True
        Me.txtDecoderContent.Name = "txtDecoderContent"
        Me.txtDecoderContent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtDecoderContent.ReadOnly = True
        Me.txtDecoderContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDecoderContent.SelectedText = ""
        Me.txtDecoderContent.SelectionLength = 0
        Me.txtDecoderContent.SelectionStart = 0
        Me.txtDecoderContent.ShortcutsEnabled = True
        Me.txtDecoderContent.Size = New System.Drawing.Size(206, 87)
        Me.txtDecoderContent.TabIndex = 41
        Me.txtDecoderContent.UseSelectable = True
        Me.txtDecoderContent.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDecoderContent.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtDecoderContent.WordWrap = True
        '
        'txtCodeType
        '
        Me.txtCodeType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtCodeType.CustomButton.Image = Nothing
        Me.txtCodeType.CustomButton.Location = New System.Drawing.Point(182, 1)
        Me.txtCodeType.CustomButton.Name = ""
        Me.txtCodeType.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtCodeType.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtCodeType.CustomButton.TabIndex = 1
        Me.txtCodeType.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtCodeType.CustomButton.UseSelectable = True
        Me.txtCodeType.CustomButton.Visible = False
        Me.txtCodeType.Lines = New String(-1) {}
        Me.txtCodeType.Location = New System.Drawing.Point(210, 137)
        Me.txtCodeType.MaxLength = 32767
        Me.txtCodeType.Name = "txtCodeType"
        Me.txtCodeType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtCodeType.ReadOnly = True
        Me.txtCodeType.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtCodeType.SelectedText = ""
        Me.txtCodeType.SelectionLength = 0
        Me.txtCodeType.SelectionStart = 0
        Me.txtCodeType.ShortcutsEnabled = True
        Me.txtCodeType.Size = New System.Drawing.Size(206, 25)
        Me.txtCodeType.TabIndex = 47
        Me.txtCodeType.UseSelectable = True
        Me.txtCodeType.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtCodeType.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtCodeType.WordWrap = True
        '
        'btnExtendedResult
        '
        Me.btnExtendedResult.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExtendedResult.Location = New System.Drawing.Point(299, 96)
        Me.btnExtendedResult.Name = "btnExtendedResult"
        Me.btnExtendedResult.Size = New System.Drawing.Size(117, 23)
        Me.btnExtendedResult.TabIndex = 49
        Me.btnExtendedResult.Tag = "59517"
        Me.btnExtendedResult.Text = "Result59517"
        Me.btnExtendedResult.UseSelectable = True
        Me.btnExtendedResult.Visible = False
        '
        'labType
        '
        Me.labType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labType.AutoSize = True
        Me.labType.Location = New System.Drawing.Point(210, 114)
        Me.labType.Name = "labType"
        Me.labType.Size = New System.Drawing.Size(84, 20)
        Me.labType.TabIndex = 48
        Me.labType.Tag = "59516"
        Me.labType.Text = "Type:59516"
        '
        'grdContentOnPageDecoder
        '
        Me.grdContentOnPageDecoder.AllowUserToAddRows = False
        Me.grdContentOnPageDecoder.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdContentOnPageDecoder.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdContentOnPageDecoder.AutoSort = True
        Me.grdContentOnPageDecoder.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdContentOnPageDecoder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdContentOnPageDecoder.ChkMultiSelect = False
        Me.grdContentOnPageDecoder.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdContentOnPageDecoder.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdContentOnPageDecoder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdContentOnPageDecoder.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdContentOnPageDecoder.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdContentOnPageDecoder.GridColor = System.Drawing.SystemColors.Control
        Me.grdContentOnPageDecoder.ImageValue = Nothing
        Me.grdContentOnPageDecoder.Location = New System.Drawing.Point(9, 298)
        Me.grdContentOnPageDecoder.MultiSelect = False
        Me.grdContentOnPageDecoder.MultiSelectChecked = False
        Me.grdContentOnPageDecoder.Name = "grdContentOnPageDecoder"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdContentOnPageDecoder.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdContentOnPageDecoder.RowHeadersWidth = 30
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        Me.grdContentOnPageDecoder.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdContentOnPageDecoder.RowTemplate.Height = 23
        Me.grdContentOnPageDecoder.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdContentOnPageDecoder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdContentOnPageDecoder.Size = New System.Drawing.Size(407, 67)
        Me.grdContentOnPageDecoder.TabIndex = 36
        Me.grdContentOnPageDecoder.Value = Nothing
        Me.grdContentOnPageDecoder.ValueIsIcon = False
        '
        'picBarcode
        '
        Me.picBarcode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBarcode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picBarcode.Location = New System.Drawing.Point(9, 90)
        Me.picBarcode.Name = "picBarcode"
        Me.picBarcode.Size = New System.Drawing.Size(195, 185)
        Me.picBarcode.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picBarcode.TabIndex = 46
        Me.picBarcode.TabStop = False
        '
        'txtBarcodeImageFile
        '
        Me.txtBarcodeImageFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtBarcodeImageFile.CustomButton.Image = Nothing
        Me.txtBarcodeImageFile.CustomButton.Location = New System.Drawing.Point(353, 1)
        Me.txtBarcodeImageFile.CustomButton.Name = ""
        Me.txtBarcodeImageFile.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtBarcodeImageFile.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtBarcodeImageFile.CustomButton.TabIndex = 1
        Me.txtBarcodeImageFile.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtBarcodeImageFile.CustomButton.UseSelectable = True
        Me.txtBarcodeImageFile.CustomButton.Visible = False
        Me.txtBarcodeImageFile.Lines = New String(-1) {}
        Me.txtBarcodeImageFile.Location = New System.Drawing.Point(9, 35)
        Me.txtBarcodeImageFile.MaxLength = 32767
        Me.txtBarcodeImageFile.Name = "txtBarcodeImageFile"
        Me.txtBarcodeImageFile.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtBarcodeImageFile.ReadOnly = True
        Me.txtBarcodeImageFile.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtBarcodeImageFile.SelectedText = ""
        Me.txtBarcodeImageFile.SelectionLength = 0
        Me.txtBarcodeImageFile.SelectionStart = 0
        Me.txtBarcodeImageFile.ShortcutsEnabled = True
        Me.txtBarcodeImageFile.Size = New System.Drawing.Size(377, 25)
        Me.txtBarcodeImageFile.TabIndex = 43
        Me.txtBarcodeImageFile.UseSelectable = True
        Me.txtBarcodeImageFile.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtBarcodeImageFile.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtBarcodeImageFile.WordWrap = True
        '
        'btnSelectBarcodeImageFileForDecoding
        '
        Me.btnSelectBarcodeImageFileForDecoding.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectBarcodeImageFileForDecoding.Location = New System.Drawing.Point(390, 35)
        Me.btnSelectBarcodeImageFileForDecoding.Name = "btnSelectBarcodeImageFileForDecoding"
        Me.btnSelectBarcodeImageFileForDecoding.Size = New System.Drawing.Size(26, 25)
        Me.btnSelectBarcodeImageFileForDecoding.TabIndex = 45
        Me.btnSelectBarcodeImageFileForDecoding.Text = "..."
        Me.btnSelectBarcodeImageFileForDecoding.UseSelectable = True
        '
        'labBarcodeImageFile
        '
        Me.labBarcodeImageFile.AutoSize = True
        Me.labBarcodeImageFile.Location = New System.Drawing.Point(9, 12)
        Me.labBarcodeImageFile.Name = "labBarcodeImageFile"
        Me.labBarcodeImageFile.Size = New System.Drawing.Size(177, 20)
        Me.labBarcodeImageFile.TabIndex = 44
        Me.labBarcodeImageFile.Tag = "59515"
        Me.labBarcodeImageFile.Text = "Barcode Image File59515"
        '
        'btnDecodeOnDecoder
        '
        Me.btnDecodeOnDecoder.Location = New System.Drawing.Point(299, 67)
        Me.btnDecodeOnDecoder.Name = "btnDecodeOnDecoder"
        Me.btnDecodeOnDecoder.Size = New System.Drawing.Size(117, 23)
        Me.btnDecodeOnDecoder.TabIndex = 42
        Me.btnDecodeOnDecoder.Tag = "59514"
        Me.btnDecodeOnDecoder.Text = "解析59514"
        Me.btnDecodeOnDecoder.UseSelectable = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(210, 165)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 20)
        Me.Label9.TabIndex = 40
        Me.Label9.Tag = "59511"
        Me.Label9.Text = "二维码内容:59511"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 20)
        Me.Label10.TabIndex = 39
        Me.Label10.Tag = "59510"
        Me.Label10.Text = "二维码:59510"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 278)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 20)
        Me.Label11.TabIndex = 38
        Me.Label11.Tag = "59518"
        Me.Label11.Text = "解析结果:59518"
        '
        'TpgAdvanced
        '
        Me.TpgAdvanced.Controls.Add(Me.chkProtectiveStrip)
        Me.TpgAdvanced.Controls.Add(Me.cboErrorCorrectionLevel)
        Me.TpgAdvanced.Controls.Add(Me.lbl)
        Me.TpgAdvanced.Controls.Add(Me.grpTextStyle)
        Me.TpgAdvanced.Controls.Add(Me.chkPureBarcode)
        Me.TpgAdvanced.Location = New System.Drawing.Point(4, 26)
        Me.TpgAdvanced.Name = "tpgAdvanced"
        Me.TpgAdvanced.Padding = New System.Windows.Forms.Padding(3)
        Me.TpgAdvanced.Size = New System.Drawing.Size(428, 368)
        Me.TpgAdvanced.TabIndex = 3
        Me.TpgAdvanced.Tag = "59541"
        Me.TpgAdvanced.Text = "高级"
        Me.TpgAdvanced.UseVisualStyleBackColor = True
        '
        'chkProtectiveStrip
        '
        Me.chkProtectiveStrip.AutoSize = True
        Me.chkProtectiveStrip.FontSize = MetroFramework.MetroCheckBoxSize.Medium
        Me.chkProtectiveStrip.Location = New System.Drawing.Point(19, 196)
        Me.chkProtectiveStrip.Name = "chkProtectiveStrip"
        Me.chkProtectiveStrip.Size = New System.Drawing.Size(95, 20)
        Me.chkProtectiveStrip.TabIndex = 44
        Me.chkProtectiveStrip.Tag = "59548"
        Me.chkProtectiveStrip.Text = "生成防护条"
        Me.chkProtectiveStrip.UseSelectable = True
        '
        'cboErrorCorrectionLevel
        '
        Me.cboErrorCorrectionLevel.DisplayMember = "text"
        Me.cboErrorCorrectionLevel.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboErrorCorrectionLevel.ItemData = Nothing
        Me.cboErrorCorrectionLevel.ItemHeight = 22
        Me.cboErrorCorrectionLevel.Location = New System.Drawing.Point(85, 152)
        Me.cboErrorCorrectionLevel.Name = "cboErrorCorrectionLevel"
        Me.cboErrorCorrectionLevel.Size = New System.Drawing.Size(279, 28)
        Me.cboErrorCorrectionLevel.TabIndex = 43
        Me.cboErrorCorrectionLevel.UseSelectable = True
        Me.cboErrorCorrectionLevel.ValueMember = "item"
        '
        'lbl
        '
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.Location = New System.Drawing.Point(20, 155)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(90, 20)
        Me.lbl.TabIndex = 42
        Me.lbl.Tag = "59542"
        Me.lbl.Text = "容错率"
        '
        'grpTextStyle
        '
        Me.grpTextStyle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTextStyle.Controls.Add(Me.FontNameLabel)
        Me.grpTextStyle.Controls.Add(Me.BtnSelFont)
        Me.grpTextStyle.Controls.Add(Me.TxtFontName)
        Me.grpTextStyle.Controls.Add(Me.FontSize2)
        Me.grpTextStyle.Controls.Add(Me.FontSizeLabel)
        Me.grpTextStyle.Enabled = False
        Me.grpTextStyle.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpTextStyle.Location = New System.Drawing.Point(33, 49)
        Me.grpTextStyle.Name = "grpTextStyle"
        Me.grpTextStyle.Size = New System.Drawing.Size(387, 85)
        Me.grpTextStyle.TabIndex = 41
        Me.grpTextStyle.TabStop = False
        Me.grpTextStyle.Tag = "59540"
        Me.grpTextStyle.Text = "字体"
        '
        'FontNameLabel
        '
        Me.FontNameLabel.AutoSize = True
        Me.FontNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.FontNameLabel.Location = New System.Drawing.Point(17, 22)
        Me.FontNameLabel.Name = "Label21"
        Me.FontNameLabel.Size = New System.Drawing.Size(79, 20)
        Me.FontNameLabel.TabIndex = 39
        Me.FontNameLabel.Tag = "59538"
        Me.FontNameLabel.Text = "字体名称："
        '
        'BtnSelFont
        '
        Me.BtnSelFont.Location = New System.Drawing.Point(147, 45)
        Me.BtnSelFont.Name = "btnSelFont"
        Me.BtnSelFont.Size = New System.Drawing.Size(36, 25)
        Me.BtnSelFont.TabIndex = 37
        Me.BtnSelFont.Text = "..."
        Me.BtnSelFont.UseSelectable = True
        '
        'TxtFontName
        '
        '
        '
        '
        Me.TxtFontName.CustomButton.Image = Nothing
        Me.TxtFontName.CustomButton.Location = New System.Drawing.Point(100, 1)
        Me.TxtFontName.CustomButton.Name = ""
        Me.TxtFontName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.TxtFontName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.TxtFontName.CustomButton.TabIndex = 1
        Me.TxtFontName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.TxtFontName.CustomButton.UseSelectable = True
        Me.TxtFontName.CustomButton.Visible = False
        Me.TxtFontName.Lines = New String() {"Arial"}
        Me.TxtFontName.Location = New System.Drawing.Point(17, 45)
        Me.TxtFontName.MaxLength = 32767
        Me.TxtFontName.Name = "txtFontName"
        Me.TxtFontName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TxtFontName.ReadOnly = True
        Me.TxtFontName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TxtFontName.SelectedText = ""
        Me.TxtFontName.SelectionLength = 0
        Me.TxtFontName.SelectionStart = 0
        Me.TxtFontName.ShortcutsEnabled = True
        Me.TxtFontName.Size = New System.Drawing.Size(124, 25)
        Me.TxtFontName.TabIndex = 36
        Me.TxtFontName.Text = "Arial"
        Me.TxtFontName.UseSelectable = True
        Me.TxtFontName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TxtFontName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.TxtFontName.WordWrap = True
        '
        'FontSize2
        '
        Me.FontSize2.DecimalPlaces = 1
        Me.FontSize2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FontSize2.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.FontSize2.Location = New System.Drawing.Point(207, 44)
        Me.FontSize2.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.FontSize2.Minimum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.FontSize2.Name = "FontSize"
        Me.FontSize2.Size = New System.Drawing.Size(124, 26)
        Me.FontSize2.TabIndex = 38
        Me.FontSize2.Value = New Decimal(New Integer() {9, 0, 0, 0})
        '
        'FontSizeLabel
        '
        Me.FontSizeLabel.AutoSize = True
        Me.FontSizeLabel.BackColor = System.Drawing.Color.Transparent
        Me.FontSizeLabel.Location = New System.Drawing.Point(207, 22)
        Me.FontSizeLabel.Name = "Label20"
        Me.FontSizeLabel.Size = New System.Drawing.Size(79, 20)
        Me.FontSizeLabel.TabIndex = 40
        Me.FontSizeLabel.Tag = "59539"
        Me.FontSizeLabel.Text = "字体大小："
        '
        'chkPureBarcode
        '
        Me.chkPureBarcode.AutoSize = True
        Me.chkPureBarcode.FontSize = MetroFramework.MetroCheckBoxSize.Medium
        Me.chkPureBarcode.Location = New System.Drawing.Point(19, 23)
        Me.chkPureBarcode.Name = "chkPureBarcode"
        Me.chkPureBarcode.Size = New System.Drawing.Size(81, 20)
        Me.chkPureBarcode.TabIndex = 32
        Me.chkPureBarcode.Tag = "R59536"
        Me.chkPureBarcode.Text = "显示数据"
        Me.chkPureBarcode.UseSelectable = True
        '
        'lblClass
        '
        Me.lblClass.AutoSize = True
        Me.lblClass.BackColor = System.Drawing.Color.Transparent
        Me.lblClass.Location = New System.Drawing.Point(14, 112)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(110, 20)
        Me.lblClass.TabIndex = 21
        Me.lblClass.Tag = "59530"
        Me.lblClass.Text = "二维码模型分类:"
        '
        'txtClass
        '
        '
        '
        '
        Me.txtClass.CustomButton.Image = Nothing
        Me.txtClass.CustomButton.Location = New System.Drawing.Point(173, 1)
        Me.txtClass.CustomButton.Name = ""
        Me.txtClass.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtClass.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtClass.CustomButton.TabIndex = 1
        Me.txtClass.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtClass.CustomButton.UseSelectable = True
        Me.txtClass.CustomButton.Visible = False
        Me.txtClass.Lines = New String(-1) {}
        Me.txtClass.Location = New System.Drawing.Point(130, 110)
        Me.txtClass.MaxLength = 32767
        Me.txtClass.Name = "txtClass"
        Me.txtClass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtClass.ReadOnly = True
        Me.txtClass.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtClass.SelectedText = ""
        Me.txtClass.SelectionLength = 0
        Me.txtClass.SelectionStart = 0
        Me.txtClass.ShortcutsEnabled = True
        Me.txtClass.Size = New System.Drawing.Size(197, 25)
        Me.txtClass.TabIndex = 22
        Me.txtClass.UseSelectable = True
        Me.txtClass.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtClass.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtClass.WordWrap = True
        '
        'btnSelectStdClass
        '
        Me.btnSelectStdClass.Location = New System.Drawing.Point(333, 110)
        Me.btnSelectStdClass.Name = "btnSelectStdClass"
        Me.btnSelectStdClass.Size = New System.Drawing.Size(32, 25)
        Me.btnSelectStdClass.TabIndex = 23
        Me.btnSelectStdClass.Text = "..."
        Me.btnSelectStdClass.UseSelectable = True
        '
        'frmAdm_Std2dBarcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(462, 570)
        Me.Controls.Add(Me.btnSelectStdClass)
        Me.Controls.Add(Me.txtClass)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.tabCtrlMain)
        Me.Controls.Add(Me.cboCodeType)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.chkOtherCanChange)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmAdm_Std2dBarcode"
        Me.Resizable = False
        Me.Tag = "59500"
        Me.Text = "定义二维码模型59500"
        Me.tabCtrlMain.ResumeLayout(False)
        Me.PageContent.ResumeLayout(False)
        Me.SptMain.Panel1.ResumeLayout(False)
        Me.SptMain.Panel2.ResumeLayout(False)
        CType(Me.SptMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SptMain.ResumeLayout(False)
        Me.Panel2Host.ResumeLayout(False)
        Me.Panel2Host.PerformLayout()
        Me.sptLogo.Panel1.ResumeLayout(False)
        Me.sptLogo.Panel2.ResumeLayout(False)
        Me.sptLogo.Panel2.PerformLayout()
        CType(Me.sptLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sptLogo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageEncoder.ResumeLayout(False)
        Me.PageEncoder.PerformLayout()
        CType(Me.picEncodedBarCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdContent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PageDecoder.ResumeLayout(False)
        Me.PageDecoder.PerformLayout()
        CType(Me.grdContentOnPageDecoder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TpgAdvanced.ResumeLayout(False)
        Me.TpgAdvanced.PerformLayout()
        Me.grpTextStyle.ResumeLayout(False)
        Me.grpTextStyle.PerformLayout()
        CType(Me.FontSize2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents chkOtherCanChange As MetroFramework.Controls.MetroCheckBox
    Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Private WithEvents cboCodeType As ControlLibrary.MyNoEditCbo
    Private WithEvents tabCtrlMain As System.Windows.Forms.TabControl
    Private WithEvents PageContent As System.Windows.Forms.TabPage
    Private WithEvents Label7 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtPartNum As System.Windows.Forms.MaskedTextBox
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtSplitChars As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents grd As ControlLibrary.MyGrid
    Private WithEvents btnMoveDown As MetroFramework.Controls.MetroButton
    Private WithEvents btnMoveUp As MetroFramework.Controls.MetroButton
    Private WithEvents cmdDelete As MetroFramework.Controls.MetroButton
    Private WithEvents PageEncoder As System.Windows.Forms.TabPage
    Private WithEvents Label6 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents picEncodedBarCode As System.Windows.Forms.PictureBox
    Private WithEvents btnEncode As MetroFramework.Controls.MetroButton
    Private WithEvents grdContent As ControlLibrary.MyGrid
    Private WithEvents btnEncoderSave As MetroFramework.Controls.MetroButton
    Private WithEvents txtContent As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label8 As MetroFramework.Controls.MetroLabel
    Private WithEvents PageDecoder As System.Windows.Forms.TabPage
    Private WithEvents btnDecodeOnEncoder As MetroFramework.Controls.MetroButton
    Private WithEvents btnDecodeOnDecoder As MetroFramework.Controls.MetroButton
    Private WithEvents txtDecoderContent As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label9 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label10 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label11 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtBarcodeImageFile As MetroFramework.Controls.MetroTextBox
    Private WithEvents btnSelectBarcodeImageFileForDecoding As MetroFramework.Controls.MetroButton
    Private WithEvents labBarcodeImageFile As MetroFramework.Controls.MetroLabel
    Private WithEvents picBarcode As System.Windows.Forms.PictureBox
    Private WithEvents labType As MetroFramework.Controls.MetroLabel
    Private WithEvents txtCodeType As MetroFramework.Controls.MetroTextBox
    Private WithEvents btnExtendedResult As MetroFramework.Controls.MetroButton
    Private WithEvents grdContentOnPageDecoder As ControlLibrary.MyGrid
    Private WithEvents lblClass As MetroFramework.Controls.MetroLabel
    Private WithEvents txtClass As MetroFramework.Controls.MetroTextBox
    Private WithEvents btnSelectStdClass As MetroFramework.Controls.MetroButton
    Private WithEvents btnSelFile As MetroFramework.Controls.MetroButton
    Private WithEvents chkLogo As MetroFramework.Controls.MetroCheckBox
    Private WithEvents picLogo As System.Windows.Forms.PictureBox
    Private WithEvents sptLogo As System.Windows.Forms.SplitContainer
    Friend WithEvents SptMain As System.Windows.Forms.SplitContainer
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2Host As System.Windows.Forms.Panel
    Private WithEvents btnInsertSymbol As MetroFramework.Controls.MetroButton
    Friend WithEvents TpgAdvanced As System.Windows.Forms.TabPage
    Private WithEvents chkPureBarcode As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents BtnSelFont As MetroFramework.Controls.MetroButton
    Friend WithEvents FontSize2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents FontSizeLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents TxtFontName As MetroFramework.Controls.MetroTextBox
    Friend WithEvents FontNameLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents grpTextStyle As ControlLibrary.MyGroupBox
    Private WithEvents cboErrorCorrectionLevel As ControlLibrary.MyNoEditCbo
    Private WithEvents lbl As MetroFramework.Controls.MetroLabel
    Private WithEvents chkProtectiveStrip As MetroFramework.Controls.MetroCheckBox
    Private WithEvents txtWebUrl As MetroFramework.Controls.MetroTextBox
    Private WithEvents lblWebUrl As MetroFramework.Controls.MetroLabel
End Class
End Namespace
