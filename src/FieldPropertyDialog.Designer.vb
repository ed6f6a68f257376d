<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FieldPropertyDialog
    Inherits ObtaTor.BaseDialogForm

    '窗体重写 dispose 以清理组件列表。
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

    Private WithEvents cmdHelp As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents cboDataType As ControlLibrary.MyNoEditCbo
    Private WithEvents txtFldName As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtDataRng As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtDtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents chkSpecial As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkIsMerge As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkNoClear As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkLocked As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkNotNull As MetroFramework.Controls.MetroCheckBox
    Private WithEvents Frame1 As ControlLibrary.MyGroupBox
    Private WithEvents chkIsFindFld As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkHidden As MetroFramework.Controls.MetroCheckBox
    Private WithEvents Frame2 As ControlLibrary.MyGroupBox
    Private WithEvents txtSheetName As MetroFramework.Controls.MetroTextBox
    Private WithEvents TabPage0 As System.Windows.Forms.TabPage
    Private WithEvents Label10 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label9 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtAlias As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtPrompt As MetroFramework.Controls.MetroTextBox
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents tabs As System.Windows.Forms.TabControl
    Private WithEvents chkInputFinger As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TabPage2 As System.Windows.Forms.TabPage
    Private WithEvents GroupBox2 As ControlLibrary.MyGroupBox
    Private WithEvents Label11 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label8 As MetroFramework.Controls.MetroLabel
    Private WithEvents GroupBox1 As ControlLibrary.MyGroupBox
    Private WithEvents txtFailContent As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtSuccContent As MetroFramework.Controls.MetroTextBox
    Private WithEvents cboContentType As ControlLibrary.MyNoEditCbo
    Private WithEvents Label7 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label6 As MetroFramework.Controls.MetroLabel
    Private WithEvents cboFldMean As ControlLibrary.MyNoEditCbo
    Private WithEvents cboRtfld As ControlLibrary.MyNoEditCbo
    Private WithEvents rboRep As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rboDealWith As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rboAll As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rboLogin As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents FpSource1Radio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents FpSource0Radio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents SourceLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents FpTmpFieldFrame As ControlLibrary.MyGroupBox
    Friend WithEvents FailShowBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SuccShowBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents ShowFldCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents FpTmpFldCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents FpTmpTableCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents FailShowLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents SuccShowLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents SourceFieldLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents FpTemplateTableLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents txtFillPrompt As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Private WithEvents chkPropBind As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents PropBindTab As System.Windows.Forms.TabPage
    Private WithEvents grdBind As ControlLibrary.MyGrid
    Friend WithEvents PropBindHintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents chkDateAutoPopup As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkDataDecrypt As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkDataEncrypt As MetroFramework.Controls.MetroCheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.chkSpecial = New MetroFramework.Controls.MetroCheckBox()
        Me.chkIsMerge = New MetroFramework.Controls.MetroCheckBox()
        Me.cmdHelp = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.TabPage0 = New System.Windows.Forms.TabPage()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.Label5 = New MetroFramework.Controls.MetroLabel()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.cboDataType = New ControlLibrary.MyNoEditCbo()
        Me.txtFldName = New MetroFramework.Controls.MetroTextBox()
        Me.txtDataRng = New MetroFramework.Controls.MetroTextBox()
        Me.txtDtName = New MetroFramework.Controls.MetroTextBox()
        Me.Frame1 = New ControlLibrary.MyGroupBox(Me.components)
        Me.chkDataDecrypt = New MetroFramework.Controls.MetroCheckBox()
        Me.chkDataEncrypt = New MetroFramework.Controls.MetroCheckBox()
        Me.chkNoClear = New MetroFramework.Controls.MetroCheckBox()
        Me.chkDateAutoPopup = New MetroFramework.Controls.MetroCheckBox()
        Me.chkPropBind = New MetroFramework.Controls.MetroCheckBox()
        Me.chkInputFinger = New MetroFramework.Controls.MetroCheckBox()
        Me.chkLocked = New MetroFramework.Controls.MetroCheckBox()
        Me.chkNotNull = New MetroFramework.Controls.MetroCheckBox()
        Me.Frame2 = New ControlLibrary.MyGroupBox(Me.components)
        Me.chkIsFindFld = New MetroFramework.Controls.MetroCheckBox()
        Me.chkHidden = New MetroFramework.Controls.MetroCheckBox()
        Me.txtSheetName = New MetroFramework.Controls.MetroTextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtFillPrompt = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.txtPrompt = New MetroFramework.Controls.MetroTextBox()
        Me.txtAlias = New MetroFramework.Controls.MetroTextBox()
        Me.Label10 = New MetroFramework.Controls.MetroLabel()
        Me.Label9 = New MetroFramework.Controls.MetroLabel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FpSource1Radio = New MetroFramework.Controls.MetroRadioButton()
        Me.FpSource0Radio = New MetroFramework.Controls.MetroRadioButton()
        Me.SourceLabel = New MetroFramework.Controls.MetroLabel()
        Me.GroupBox1 = New ControlLibrary.MyGroupBox(Me.components)
        Me.txtFailContent = New MetroFramework.Controls.MetroTextBox()
        Me.txtSuccContent = New MetroFramework.Controls.MetroTextBox()
        Me.cboContentType = New ControlLibrary.MyNoEditCbo()
        Me.Label7 = New MetroFramework.Controls.MetroLabel()
        Me.Label6 = New MetroFramework.Controls.MetroLabel()
        Me.GroupBox2 = New ControlLibrary.MyGroupBox(Me.components)
        Me.cboFldMean = New ControlLibrary.MyNoEditCbo()
        Me.cboRtfld = New ControlLibrary.MyNoEditCbo()
        Me.rboRep = New MetroFramework.Controls.MetroRadioButton()
        Me.rboDealWith = New MetroFramework.Controls.MetroRadioButton()
        Me.rboAll = New MetroFramework.Controls.MetroRadioButton()
        Me.rboLogin = New MetroFramework.Controls.MetroRadioButton()
        Me.Label11 = New MetroFramework.Controls.MetroLabel()
        Me.Label8 = New MetroFramework.Controls.MetroLabel()
        Me.FpTmpFieldFrame = New ControlLibrary.MyGroupBox(Me.components)
        Me.FailShowBox = New MetroFramework.Controls.MetroTextBox()
        Me.SuccShowBox = New MetroFramework.Controls.MetroTextBox()
        Me.ShowFldCombo = New ControlLibrary.MyNoEditCbo()
        Me.FpTmpFldCombo = New ControlLibrary.MyNoEditCbo()
        Me.FpTmpTableCombo = New ControlLibrary.MyNoEditCbo()
        Me.FailShowLabel = New MetroFramework.Controls.MetroLabel()
        Me.SuccShowLabel = New MetroFramework.Controls.MetroLabel()
        Me.SourceFieldLabel = New MetroFramework.Controls.MetroLabel()
        Me.FpTemplateTableLabel = New MetroFramework.Controls.MetroLabel()
        Me.PropBindTab = New System.Windows.Forms.TabPage()
        Me.PropBindHintLabel = New MetroFramework.Controls.MetroLabel()
        Me.grdBind = New ControlLibrary.MyGrid()
        Me.tabs.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FpTmpFieldFrame.SuspendLayout()
        Me.PropBindTab.SuspendLayout()
        CType(Me.grdBind, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkSpecial
        '
        Me.chkSpecial.BackColor = System.Drawing.Color.Transparent
        Me.chkSpecial.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSpecial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecial.Location = New System.Drawing.Point(22, 94)
        Me.chkSpecial.Name = "chkSpecial"
        Me.chkSpecial.Size = New System.Drawing.Size(174, 17)
        Me.chkSpecial.TabIndex = 17
        Me.chkSpecial.Tag = "25672"
        Me.chkSpecial.Text = "特殊格式"
        Me.chkSpecial.UseSelectable = True
        '
        'chkIsMerge
        '
        Me.chkIsMerge.BackColor = System.Drawing.Color.Transparent
        Me.chkIsMerge.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIsMerge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIsMerge.Location = New System.Drawing.Point(22, 117)
        Me.chkIsMerge.Name = "chkIsMerge"
        Me.chkIsMerge.Size = New System.Drawing.Size(174, 17)
        Me.chkIsMerge.TabIndex = 16
        Me.chkIsMerge.Tag = "25617"
        Me.chkIsMerge.Text = "同值合并 25617"
        Me.chkIsMerge.UseSelectable = True
        '
        'cmdHelp
        '
        Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelp.Location = New System.Drawing.Point(451, 401)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(0, 0)
        Me.cmdHelp.TabIndex = 15
        Me.cmdHelp.Tag = "25607"
        Me.cmdHelp.Text = "帮助 25607"
        Me.cmdHelp.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(434, 488)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Tag = "25606"
        Me.cmdCancel.Text = "取消 25606"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(353, 488)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 13
        Me.cmdOk.Tag = "25605"
        Me.cmdOk.Text = "保存 25605"
        Me.cmdOk.UseSelectable = True
        '
        'tabs
        '
        Me.tabs.Controls.Add(Me.TabPage0)
        Me.tabs.Controls.Add(Me.TabPage1)
        Me.tabs.Controls.Add(Me.TabPage2)
        Me.tabs.Controls.Add(Me.PropBindTab)
        Me.tabs.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tabs.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabs.Location = New System.Drawing.Point(9, 40)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(504, 442)
        Me.tabs.TabIndex = 0
        '
        'TabPage0
        '
        Me.TabPage0.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage0.Controls.Add(Me.Label4)
        Me.TabPage0.Controls.Add(Me.Label2)
        Me.TabPage0.Controls.Add(Me.Label3)
        Me.TabPage0.Controls.Add(Me.Label5)
        Me.TabPage0.Controls.Add(Me.Label1)
        Me.TabPage0.Controls.Add(Me.cboDataType)
        Me.TabPage0.Controls.Add(Me.txtFldName)
        Me.TabPage0.Controls.Add(Me.txtDataRng)
        Me.TabPage0.Controls.Add(Me.txtDtName)
        Me.TabPage0.Controls.Add(Me.Frame1)
        Me.TabPage0.Controls.Add(Me.Frame2)
        Me.TabPage0.Controls.Add(Me.txtSheetName)
        Me.TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(496, 416)
        Me.TabPage0.TabIndex = 0
        Me.TabPage0.Tag = "R25601"
        Me.TabPage0.Text = "25601"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(223, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(133, 20)
        Me.Label4.TabIndex = 3
        Me.Label4.Tag = "25611"
        Me.Label4.Text = "所在工作表：25611"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(105, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "25609"
        Me.Label2.Text = "字段名：25609"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(15, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "25610"
        Me.Label3.Text = "区域：25610"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(15, 119)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Tag = "25612"
        Me.Label5.Text = "数据类型： 25612"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(15, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 20)
        Me.Label1.TabIndex = 23
        Me.Label1.Tag = "25608"
        Me.Label1.Text = "表名：25608"
        '
        'cboDataType
        '
        Me.cboDataType.DisplayMember = "text"
        Me.cboDataType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboDataType.ItemData = Nothing
        Me.cboDataType.ItemHeight = 22
        Me.cboDataType.Location = New System.Drawing.Point(101, 115)
        Me.cboDataType.Name = "cboDataType"
        Me.cboDataType.Size = New System.Drawing.Size(377, 28)
        Me.cboDataType.TabIndex = 26
        Me.cboDataType.UseSelectable = True
        Me.cboDataType.ValueMember = "item"
        '
        'txtFldName
        '
        Me.txtFldName.CustomButton.Image = Nothing
        Me.txtFldName.CustomButton.Location = New System.Drawing.Point(353, 1)
        Me.txtFldName.CustomButton.Name = ""
        Me.txtFldName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFldName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFldName.CustomButton.TabIndex = 1
        Me.txtFldName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFldName.CustomButton.UseSelectable = True
        Me.txtFldName.CustomButton.Visible = False
        Me.txtFldName.Lines = New String(-1) {}
        Me.txtFldName.Location = New System.Drawing.Point(101, 51)
        Me.txtFldName.MaxLength = 32767
        Me.txtFldName.Name = "txtFldName"
        Me.txtFldName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFldName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFldName.SelectedText = ""
        Me.txtFldName.SelectionLength = 0
        Me.txtFldName.SelectionStart = 0
        Me.txtFldName.ShortcutsEnabled = True
        Me.txtFldName.Size = New System.Drawing.Size(377, 25)
        Me.txtFldName.TabIndex = 25
        Me.txtFldName.UseSelectable = True
        Me.txtFldName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFldName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFldName.WordWrap = True
        '
        'txtDataRng
        '
        Me.txtDataRng.CustomButton.Image = Nothing
        Me.txtDataRng.CustomButton.Location = New System.Drawing.Point(93, 1)
        Me.txtDataRng.CustomButton.Name = ""
        Me.txtDataRng.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtDataRng.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtDataRng.CustomButton.TabIndex = 1
        Me.txtDataRng.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtDataRng.CustomButton.UseSelectable = True
        Me.txtDataRng.CustomButton.Visible = False
        Me.txtDataRng.Lines = New String(-1) {}
        Me.txtDataRng.Location = New System.Drawing.Point(101, 82)
        Me.txtDataRng.MaxLength = 32767
        Me.txtDataRng.Name = "txtDataRng"
        Me.txtDataRng.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtDataRng.ReadOnly = True
        Me.txtDataRng.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtDataRng.SelectedText = ""
        Me.txtDataRng.SelectionLength = 0
        Me.txtDataRng.SelectionStart = 0
        Me.txtDataRng.ShortcutsEnabled = True
        Me.txtDataRng.Size = New System.Drawing.Size(117, 25)
        Me.txtDataRng.TabIndex = 24
        Me.txtDataRng.UseSelectable = True
        Me.txtDataRng.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDataRng.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtDataRng.WordWrap = True
        '
        'txtDtName
        '
        Me.txtDtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtDtName.CustomButton.Image = Nothing
        Me.txtDtName.CustomButton.Location = New System.Drawing.Point(353, 1)
        Me.txtDtName.CustomButton.Name = ""
        Me.txtDtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtDtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtDtName.CustomButton.TabIndex = 1
        Me.txtDtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtDtName.CustomButton.UseSelectable = True
        Me.txtDtName.CustomButton.Visible = False
        Me.txtDtName.Lines = New String(-1) {}
        Me.txtDtName.Location = New System.Drawing.Point(101, 20)
        Me.txtDtName.MaxLength = 32767
        Me.txtDtName.Name = "txtDtName"
        Me.txtDtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtDtName.ReadOnly = True
        Me.txtDtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtDtName.SelectedText = ""
        Me.txtDtName.SelectionLength = 0
        Me.txtDtName.SelectionStart = 0
        Me.txtDtName.ShortcutsEnabled = True
        Me.txtDtName.Size = New System.Drawing.Size(377, 25)
        Me.txtDtName.TabIndex = 22
        Me.txtDtName.UseSelectable = True
        Me.txtDtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtDtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtDtName.WordWrap = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.chkDataDecrypt)
        Me.Frame1.Controls.Add(Me.chkDataEncrypt)
        Me.Frame1.Controls.Add(Me.chkNoClear)
        Me.Frame1.Controls.Add(Me.chkDateAutoPopup)
        Me.Frame1.Controls.Add(Me.chkPropBind)
        Me.Frame1.Controls.Add(Me.chkInputFinger)
        Me.Frame1.Controls.Add(Me.chkSpecial)
        Me.Frame1.Controls.Add(Me.chkIsMerge)
        Me.Frame1.Controls.Add(Me.chkLocked)
        Me.Frame1.Controls.Add(Me.chkNotNull)
        Me.Frame1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(15, 149)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(202, 264)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        Me.Frame1.Tag = "25613"
        Me.Frame1.Text = "填报控制 25613"
        '
        'chkDataDecrypt
        '
        Me.chkDataDecrypt.AutoSize = True
        Me.chkDataDecrypt.Location = New System.Drawing.Point(32, 232)
        Me.chkDataDecrypt.Name = "chkDataDecrypt"
        Me.chkDataDecrypt.Size = New System.Drawing.Size(72, 17)
        Me.chkDataDecrypt.TabIndex = 20
        Me.chkDataDecrypt.Tag = "R29481"
        Me.chkDataDecrypt.Text = "显示明文"
        Me.chkDataDecrypt.UseSelectable = True
        '
        'chkDataEncrypt
        '
        Me.chkDataEncrypt.AutoSize = True
        Me.chkDataEncrypt.Location = New System.Drawing.Point(22, 209)
        Me.chkDataEncrypt.Name = "chkDataEncrypt"
        Me.chkDataEncrypt.Size = New System.Drawing.Size(72, 17)
        Me.chkDataEncrypt.TabIndex = 19
        Me.chkDataEncrypt.Tag = "R29480"
        Me.chkDataEncrypt.Text = "加密存储"
        Me.chkDataEncrypt.UseSelectable = True
        '
        'chkNoClear
        '
        Me.chkNoClear.BackColor = System.Drawing.Color.Transparent
        Me.chkNoClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNoClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoClear.Location = New System.Drawing.Point(22, 71)
        Me.chkNoClear.Name = "chkNoClear"
        Me.chkNoClear.Size = New System.Drawing.Size(174, 17)
        Me.chkNoClear.TabIndex = 9
        Me.chkNoClear.Tag = "25616"
        Me.chkNoClear.Text = "连续填报时不清空 25616"
        Me.chkNoClear.UseSelectable = True
        '
        'chkDateAutoPopup
        '
        Me.chkDateAutoPopup.AutoSize = True
        Me.chkDateAutoPopup.Location = New System.Drawing.Point(22, 186)
        Me.chkDateAutoPopup.Name = "chkDateAutoPopup"
        Me.chkDateAutoPopup.Size = New System.Drawing.Size(96, 17)
        Me.chkDateAutoPopup.TabIndex = 18
        Me.chkDateAutoPopup.Tag = "R29470"
        Me.chkDateAutoPopup.Text = "日期自动弹出"
        Me.chkDateAutoPopup.UseSelectable = True
        '
        'chkPropBind
        '
        Me.chkPropBind.AutoSize = True
        Me.chkPropBind.Location = New System.Drawing.Point(22, 163)
        Me.chkPropBind.Name = "chkPropBind"
        Me.chkPropBind.Size = New System.Drawing.Size(96, 17)
        Me.chkPropBind.TabIndex = 13
        Me.chkPropBind.Tag = "R29483"
        Me.chkPropBind.Text = "高级属性绑定"
        Me.chkPropBind.UseSelectable = True
        '
        'chkInputFinger
        '
        Me.chkInputFinger.AutoSize = True
        Me.chkInputFinger.Location = New System.Drawing.Point(22, 140)
        Me.chkInputFinger.Name = "chkInputFinger"
        Me.chkInputFinger.Size = New System.Drawing.Size(139, 17)
        Me.chkInputFinger.TabIndex = 13
        Me.chkInputFinger.Tag = "R25693"
        Me.chkInputFinger.Text = "要求指纹录入R25693"
        Me.chkInputFinger.UseSelectable = True
        '
        'chkLocked
        '
        Me.chkLocked.BackColor = System.Drawing.Color.Transparent
        Me.chkLocked.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLocked.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLocked.Location = New System.Drawing.Point(22, 48)
        Me.chkLocked.Name = "chkLocked"
        Me.chkLocked.Size = New System.Drawing.Size(139, 17)
        Me.chkLocked.TabIndex = 8
        Me.chkLocked.Tag = "25615"
        Me.chkLocked.Text = "不可编辑 25615"
        Me.chkLocked.UseSelectable = True
        '
        'chkNotNull
        '
        Me.chkNotNull.BackColor = System.Drawing.Color.Transparent
        Me.chkNotNull.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNotNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNotNull.Location = New System.Drawing.Point(22, 25)
        Me.chkNotNull.Name = "chkNotNull"
        Me.chkNotNull.Size = New System.Drawing.Size(174, 17)
        Me.chkNotNull.TabIndex = 7
        Me.chkNotNull.Tag = "25614"
        Me.chkNotNull.Text = "必填 25614"
        Me.chkNotNull.UseSelectable = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.chkIsFindFld)
        Me.Frame2.Controls.Add(Me.chkHidden)
        Me.Frame2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(222, 149)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(255, 264)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        Me.Frame2.Tag = "25618"
        Me.Frame2.Text = "显示控制 25618"
        '
        'chkIsFindFld
        '
        Me.chkIsFindFld.BackColor = System.Drawing.Color.Transparent
        Me.chkIsFindFld.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIsFindFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIsFindFld.Location = New System.Drawing.Point(20, 65)
        Me.chkIsFindFld.Name = "chkIsFindFld"
        Me.chkIsFindFld.Size = New System.Drawing.Size(229, 21)
        Me.chkIsFindFld.TabIndex = 12
        Me.chkIsFindFld.Tag = "25620"
        Me.chkIsFindFld.Text = "在我的工作台上用作查找条件 25620"
        Me.chkIsFindFld.UseSelectable = True
        '
        'chkHidden
        '
        Me.chkHidden.BackColor = System.Drawing.Color.Transparent
        Me.chkHidden.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHidden.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHidden.Location = New System.Drawing.Point(20, 28)
        Me.chkHidden.Name = "chkHidden"
        Me.chkHidden.Size = New System.Drawing.Size(229, 21)
        Me.chkHidden.TabIndex = 11
        Me.chkHidden.Tag = "25619"
        Me.chkHidden.Text = "在我的工作台上隐藏 25619"
        Me.chkHidden.UseSelectable = True
        '
        'txtSheetName
        '
        Me.txtSheetName.CustomButton.Image = Nothing
        Me.txtSheetName.CustomButton.Location = New System.Drawing.Point(131, 1)
        Me.txtSheetName.CustomButton.Name = ""
        Me.txtSheetName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtSheetName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSheetName.CustomButton.TabIndex = 1
        Me.txtSheetName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSheetName.CustomButton.UseSelectable = True
        Me.txtSheetName.CustomButton.Visible = False
        Me.txtSheetName.Lines = New String(-1) {}
        Me.txtSheetName.Location = New System.Drawing.Point(323, 82)
        Me.txtSheetName.MaxLength = 32767
        Me.txtSheetName.Name = "txtSheetName"
        Me.txtSheetName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSheetName.ReadOnly = True
        Me.txtSheetName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSheetName.SelectedText = ""
        Me.txtSheetName.SelectionLength = 0
        Me.txtSheetName.SelectionStart = 0
        Me.txtSheetName.ShortcutsEnabled = True
        Me.txtSheetName.Size = New System.Drawing.Size(155, 25)
        Me.txtSheetName.TabIndex = 4
        Me.txtSheetName.UseSelectable = True
        Me.txtSheetName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSheetName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSheetName.WordWrap = True
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage1.Controls.Add(Me.txtFillPrompt)
        Me.TabPage1.Controls.Add(Me.MetroLabel1)
        Me.TabPage1.Controls.Add(Me.txtPrompt)
        Me.TabPage1.Controls.Add(Me.txtAlias)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(496, 416)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Tag = "R25604"
        Me.TabPage1.Text = "25604"
        '
        'txtFillPrompt
        '
        Me.txtFillPrompt.CustomButton.Image = Nothing
        Me.txtFillPrompt.CustomButton.Location = New System.Drawing.Point(301, 1)
        Me.txtFillPrompt.CustomButton.Name = ""
        Me.txtFillPrompt.CustomButton.Size = New System.Drawing.Size(81, 81)
        Me.txtFillPrompt.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFillPrompt.CustomButton.TabIndex = 1
        Me.txtFillPrompt.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFillPrompt.CustomButton.UseSelectable = True
        Me.txtFillPrompt.CustomButton.Visible = False
        Me.txtFillPrompt.Lines = New String(-1) {}
        Me.txtFillPrompt.Location = New System.Drawing.Point(102, 149)
        Me.txtFillPrompt.MaxLength = 32767
        Me.txtFillPrompt.Multiline = True
        Me.txtFillPrompt.Name = "txtFillPrompt"
        Me.txtFillPrompt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFillPrompt.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFillPrompt.SelectedText = ""
        Me.txtFillPrompt.SelectionLength = 0
        Me.txtFillPrompt.SelectionStart = 0
        Me.txtFillPrompt.ShortcutsEnabled = True
        Me.txtFillPrompt.Size = New System.Drawing.Size(383, 83)
        Me.txtFillPrompt.TabIndex = 22
        Me.txtFillPrompt.UseSelectable = True
        Me.txtFillPrompt.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFillPrompt.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFillPrompt.WordWrap = True
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel1.Location = New System.Drawing.Point(16, 149)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(79, 20)
        Me.MetroLabel1.TabIndex = 23
        Me.MetroLabel1.Tag = "29468"
        Me.MetroLabel1.Text = "填写提示："
        '
        'txtPrompt
        '
        Me.txtPrompt.CustomButton.Image = Nothing
        Me.txtPrompt.CustomButton.Location = New System.Drawing.Point(301, 1)
        Me.txtPrompt.CustomButton.Name = ""
        Me.txtPrompt.CustomButton.Size = New System.Drawing.Size(81, 81)
        Me.txtPrompt.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtPrompt.CustomButton.TabIndex = 1
        Me.txtPrompt.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtPrompt.CustomButton.UseSelectable = True
        Me.txtPrompt.CustomButton.Visible = False
        Me.txtPrompt.Lines = New String(-1) {}
        Me.txtPrompt.Location = New System.Drawing.Point(102, 60)
        Me.txtPrompt.MaxLength = 32767
        Me.txtPrompt.Multiline = True
        Me.txtPrompt.Name = "txtPrompt"
        Me.txtPrompt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtPrompt.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtPrompt.SelectedText = ""
        Me.txtPrompt.SelectionLength = 0
        Me.txtPrompt.SelectionStart = 0
        Me.txtPrompt.ShortcutsEnabled = True
        Me.txtPrompt.Size = New System.Drawing.Size(383, 83)
        Me.txtPrompt.TabIndex = 18
        Me.txtPrompt.UseSelectable = True
        Me.txtPrompt.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtPrompt.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtPrompt.WordWrap = True
        '
        'txtAlias
        '
        Me.txtAlias.CustomButton.Image = Nothing
        Me.txtAlias.CustomButton.Location = New System.Drawing.Point(133, 1)
        Me.txtAlias.CustomButton.Name = ""
        Me.txtAlias.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtAlias.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtAlias.CustomButton.TabIndex = 1
        Me.txtAlias.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtAlias.CustomButton.UseSelectable = True
        Me.txtAlias.CustomButton.Visible = False
        Me.txtAlias.Lines = New String(-1) {}
        Me.txtAlias.Location = New System.Drawing.Point(102, 29)
        Me.txtAlias.MaxLength = 32767
        Me.txtAlias.Name = "txtAlias"
        Me.txtAlias.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtAlias.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtAlias.SelectedText = ""
        Me.txtAlias.SelectionLength = 0
        Me.txtAlias.SelectionStart = 0
        Me.txtAlias.ShortcutsEnabled = True
        Me.txtAlias.Size = New System.Drawing.Size(157, 25)
        Me.txtAlias.TabIndex = 20
        Me.txtAlias.UseSelectable = True
        Me.txtAlias.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtAlias.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtAlias.WordWrap = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(16, 60)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Tag = "25644"
        Me.Label10.Text = "必填提示： 25644"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Tag = "25643"
        Me.Label9.Text = "显示别名： 25643"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage2.Controls.Add(Me.FpSource1Radio)
        Me.TabPage2.Controls.Add(Me.FpSource0Radio)
        Me.TabPage2.Controls.Add(Me.SourceLabel)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.FpTmpFieldFrame)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(496, 416)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Tag = "R25694"
        Me.TabPage2.Text = "指纹录入附加属性R25694"
        '
        'FpSource1Radio
        '
        Me.FpSource1Radio.AutoSize = True
        Me.FpSource1Radio.Location = New System.Drawing.Point(229, 35)
        Me.FpSource1Radio.Name = "OptFpTmpSource1"
        Me.FpSource1Radio.Size = New System.Drawing.Size(84, 17)
        Me.FpSource1Radio.TabIndex = 4
        Me.FpSource1Radio.TabStop = True
        Me.FpSource1Radio.Tag = "29429"
        Me.FpSource1Radio.Text = "表单数据项"
        Me.FpSource1Radio.UseSelectable = True
        '
        'FpSource0Radio
        '
        Me.FpSource0Radio.AutoSize = True
        Me.FpSource0Radio.Checked = True
        Me.FpSource0Radio.Location = New System.Drawing.Point(30, 35)
        Me.FpSource0Radio.Name = "OptFpTmpSource0"
        Me.FpSource0Radio.Size = New System.Drawing.Size(72, 17)
        Me.FpSource0Radio.TabIndex = 3
        Me.FpSource0Radio.TabStop = True
        Me.FpSource0Radio.Tag = "29428"
        Me.FpSource0Radio.Text = "用户信息"
        Me.FpSource0Radio.UseSelectable = True
        '
        'SourceLabel
        '
        Me.SourceLabel.AutoSize = True
        Me.SourceLabel.Location = New System.Drawing.Point(9, 12)
        Me.SourceLabel.Name = "Label12"
        Me.SourceLabel.Size = New System.Drawing.Size(79, 20)
        Me.SourceLabel.TabIndex = 2
        Me.SourceLabel.Tag = "29427"
        Me.SourceLabel.Text = "数据来源："
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtFailContent)
        Me.GroupBox1.Controls.Add(Me.txtSuccContent)
        Me.GroupBox1.Controls.Add(Me.cboContentType)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(472, 125)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "R25695"
        Me.GroupBox1.Text = "字段内容R25695"
        '
        'txtFailContent
        '
        Me.txtFailContent.CustomButton.Image = Nothing
        Me.txtFailContent.CustomButton.Location = New System.Drawing.Point(207, 1)
        Me.txtFailContent.CustomButton.Name = ""
        Me.txtFailContent.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFailContent.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFailContent.CustomButton.TabIndex = 1
        Me.txtFailContent.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFailContent.CustomButton.UseSelectable = True
        Me.txtFailContent.CustomButton.Visible = False
        Me.txtFailContent.Lines = New String(-1) {}
        Me.txtFailContent.Location = New System.Drawing.Point(226, 88)
        Me.txtFailContent.MaxLength = 256
        Me.txtFailContent.Name = "txtFailContent"
        Me.txtFailContent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFailContent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFailContent.SelectedText = ""
        Me.txtFailContent.SelectionLength = 0
        Me.txtFailContent.SelectionStart = 0
        Me.txtFailContent.ShortcutsEnabled = True
        Me.txtFailContent.Size = New System.Drawing.Size(231, 25)
        Me.txtFailContent.TabIndex = 4
        Me.txtFailContent.UseSelectable = True
        Me.txtFailContent.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFailContent.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFailContent.WordWrap = True
        '
        'txtSuccContent
        '
        Me.txtSuccContent.CustomButton.Image = Nothing
        Me.txtSuccContent.CustomButton.Location = New System.Drawing.Point(207, 1)
        Me.txtSuccContent.CustomButton.Name = ""
        Me.txtSuccContent.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtSuccContent.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSuccContent.CustomButton.TabIndex = 1
        Me.txtSuccContent.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSuccContent.CustomButton.UseSelectable = True
        Me.txtSuccContent.CustomButton.Visible = False
        Me.txtSuccContent.Lines = New String(-1) {}
        Me.txtSuccContent.Location = New System.Drawing.Point(226, 54)
        Me.txtSuccContent.MaxLength = 256
        Me.txtSuccContent.Name = "txtSuccContent"
        Me.txtSuccContent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSuccContent.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSuccContent.SelectedText = ""
        Me.txtSuccContent.SelectionLength = 0
        Me.txtSuccContent.SelectionStart = 0
        Me.txtSuccContent.ShortcutsEnabled = True
        Me.txtSuccContent.Size = New System.Drawing.Size(231, 25)
        Me.txtSuccContent.TabIndex = 3
        Me.txtSuccContent.UseSelectable = True
        Me.txtSuccContent.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSuccContent.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSuccContent.WordWrap = True
        '
        'cboContentType
        '
        Me.cboContentType.DisplayMember = "text"
        Me.cboContentType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboContentType.FormattingEnabled = True
        Me.cboContentType.ItemData = Nothing
        Me.cboContentType.ItemHeight = 22
        Me.cboContentType.Location = New System.Drawing.Point(19, 54)
        Me.cboContentType.Name = "cboContentType"
        Me.cboContentType.Size = New System.Drawing.Size(167, 28)
        Me.cboContentType.TabIndex = 2
        Me.cboContentType.UseSelectable = True
        Me.cboContentType.ValueMember = "item"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(209, 26)
        Me.Label7.TabIndex = 1
        Me.Label7.Tag = "R29400"
        Me.Label7.Text = "对比失败后，字段内容显示为：R29400"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(19, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(388, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Tag = "R25696"
        Me.Label6.Text = "录入指纹并成功比对后，字段内容显示为如下信息：R25696"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboFldMean)
        Me.GroupBox2.Controls.Add(Me.cboRtfld)
        Me.GroupBox2.Controls.Add(Me.rboRep)
        Me.GroupBox2.Controls.Add(Me.rboDealWith)
        Me.GroupBox2.Controls.Add(Me.rboAll)
        Me.GroupBox2.Controls.Add(Me.rboLogin)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(10, 194)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(472, 205)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "R29402"
        Me.GroupBox2.Text = "为提高指纹比对效率，对进行比对的用户范围做如下限定R29402"
        '
        'cboFldMean
        '
        Me.cboFldMean.DisplayMember = "text"
        Me.cboFldMean.Enabled = False
        Me.cboFldMean.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboFldMean.FormattingEnabled = True
        Me.cboFldMean.ItemData = Nothing
        Me.cboFldMean.ItemHeight = 22
        Me.cboFldMean.Location = New System.Drawing.Point(123, 168)
        Me.cboFldMean.Name = "cboFldMean"
        Me.cboFldMean.Size = New System.Drawing.Size(230, 28)
        Me.cboFldMean.TabIndex = 7
        Me.cboFldMean.UseSelectable = True
        Me.cboFldMean.ValueMember = "item"
        '
        'cboRtfld
        '
        Me.cboRtfld.DisplayMember = "text"
        Me.cboRtfld.Enabled = False
        Me.cboRtfld.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboRtfld.FormattingEnabled = True
        Me.cboRtfld.ItemData = Nothing
        Me.cboRtfld.ItemHeight = 22
        Me.cboRtfld.Location = New System.Drawing.Point(123, 134)
        Me.cboRtfld.Name = "cboRtfld"
        Me.cboRtfld.Size = New System.Drawing.Size(230, 28)
        Me.cboRtfld.TabIndex = 6
        Me.cboRtfld.UseSelectable = True
        Me.cboRtfld.ValueMember = "item"
        '
        'rboRep
        '
        Me.rboRep.AutoSize = True
        Me.rboRep.Location = New System.Drawing.Point(19, 109)
        Me.rboRep.Name = "rboRep"
        Me.rboRep.Size = New System.Drawing.Size(163, 17)
        Me.rboRep.TabIndex = 5
        Me.rboRep.TabStop = True
        Me.rboRep.Tag = "R29406"
        Me.rboRep.Text = "根据表单内容决定R29406"
        Me.rboRep.UseSelectable = True
        '
        'rboDealWith
        '
        Me.rboDealWith.AutoSize = True
        Me.rboDealWith.Location = New System.Drawing.Point(19, 82)
        Me.rboDealWith.Name = "rboDealWith"
        Me.rboDealWith.Size = New System.Drawing.Size(223, 17)
        Me.rboDealWith.TabIndex = 4
        Me.rboDealWith.TabStop = True
        Me.rboDealWith.Tag = "R29405"
        Me.rboDealWith.Text = "工作流当前步骤的所有代办人R29405"
        Me.rboDealWith.UseSelectable = True
        '
        'rboAll
        '
        Me.rboAll.AutoSize = True
        Me.rboAll.Location = New System.Drawing.Point(19, 55)
        Me.rboAll.Name = "rboAll"
        Me.rboAll.Size = New System.Drawing.Size(211, 17)
        Me.rboAll.TabIndex = 3
        Me.rboAll.TabStop = True
        Me.rboAll.Tag = "R29404"
        Me.rboAll.Text = "所有允许做指纹登录的用户R29404"
        Me.rboAll.UseSelectable = True
        '
        'rboLogin
        '
        Me.rboLogin.AutoSize = True
        Me.rboLogin.Location = New System.Drawing.Point(19, 28)
        Me.rboLogin.Name = "rboLogin"
        Me.rboLogin.Size = New System.Drawing.Size(151, 17)
        Me.rboLogin.TabIndex = 2
        Me.rboLogin.TabStop = True
        Me.rboLogin.Tag = "R29403"
        Me.rboLogin.Text = "仅当前登录用户R29403"
        Me.rboLogin.UseSelectable = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(38, 172)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.TabIndex = 1
        Me.Label11.Tag = "R29408"
        Me.Label11.Text = "代表：R29408"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(38, 138)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Tag = "R29407"
        Me.Label8.Text = "此数据项：R29407"
        '
        'FpTmpFieldFrame
        '
        Me.FpTmpFieldFrame.Controls.Add(Me.FailShowBox)
        Me.FpTmpFieldFrame.Controls.Add(Me.SuccShowBox)
        Me.FpTmpFieldFrame.Controls.Add(Me.ShowFldCombo)
        Me.FpTmpFieldFrame.Controls.Add(Me.FpTmpFldCombo)
        Me.FpTmpFieldFrame.Controls.Add(Me.FpTmpTableCombo)
        Me.FpTmpFieldFrame.Controls.Add(Me.FailShowLabel)
        Me.FpTmpFieldFrame.Controls.Add(Me.SuccShowLabel)
        Me.FpTmpFieldFrame.Controls.Add(Me.SourceFieldLabel)
        Me.FpTmpFieldFrame.Controls.Add(Me.FpTemplateTableLabel)
        Me.FpTmpFieldFrame.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FpTmpFieldFrame.Location = New System.Drawing.Point(11, 63)
        Me.FpTmpFieldFrame.Name = "FramFldTmp"
        Me.FpTmpFieldFrame.Size = New System.Drawing.Size(472, 336)
        Me.FpTmpFieldFrame.TabIndex = 5
        Me.FpTmpFieldFrame.TabStop = False
        Me.FpTmpFieldFrame.Tag = "25695"
        Me.FpTmpFieldFrame.Text = "字段内容"
        '
        'FailShowBox
        '
        Me.FailShowBox.CustomButton.Image = Nothing
        Me.FailShowBox.CustomButton.Location = New System.Drawing.Point(204, 1)
        Me.FailShowBox.CustomButton.Name = ""
        Me.FailShowBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.FailShowBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FailShowBox.CustomButton.TabIndex = 1
        Me.FailShowBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FailShowBox.CustomButton.UseSelectable = True
        Me.FailShowBox.CustomButton.Visible = False
        Me.FailShowBox.Lines = New String(-1) {}
        Me.FailShowBox.Location = New System.Drawing.Point(218, 232)
        Me.FailShowBox.MaxLength = 256
        Me.FailShowBox.Name = "txtFailShowContent"
        Me.FailShowBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FailShowBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FailShowBox.SelectedText = ""
        Me.FailShowBox.SelectionLength = 0
        Me.FailShowBox.SelectionStart = 0
        Me.FailShowBox.ShortcutsEnabled = True
        Me.FailShowBox.Size = New System.Drawing.Size(228, 25)
        Me.FailShowBox.TabIndex = 8
        Me.FailShowBox.UseSelectable = True
        Me.FailShowBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FailShowBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FailShowBox.WordWrap = True
        '
        'SuccShowBox
        '
        Me.SuccShowBox.CustomButton.Image = Nothing
        Me.SuccShowBox.CustomButton.Location = New System.Drawing.Point(204, 1)
        Me.SuccShowBox.CustomButton.Name = ""
        Me.SuccShowBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.SuccShowBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SuccShowBox.CustomButton.TabIndex = 1
        Me.SuccShowBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SuccShowBox.CustomButton.UseSelectable = True
        Me.SuccShowBox.CustomButton.Visible = False
        Me.SuccShowBox.Enabled = False
        Me.SuccShowBox.Lines = New String(-1) {}
        Me.SuccShowBox.Location = New System.Drawing.Point(218, 186)
        Me.SuccShowBox.MaxLength = 256
        Me.SuccShowBox.Name = "txtSuccShowContent"
        Me.SuccShowBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SuccShowBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SuccShowBox.SelectedText = ""
        Me.SuccShowBox.SelectionLength = 0
        Me.SuccShowBox.SelectionStart = 0
        Me.SuccShowBox.ShortcutsEnabled = True
        Me.SuccShowBox.Size = New System.Drawing.Size(228, 25)
        Me.SuccShowBox.TabIndex = 7
        Me.SuccShowBox.UseSelectable = True
        Me.SuccShowBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SuccShowBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.SuccShowBox.WordWrap = True
        '
        'ShowFldCombo
        '
        Me.ShowFldCombo.DisplayMember = "text"
        Me.ShowFldCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ShowFldCombo.FormattingEnabled = True
        Me.ShowFldCombo.ItemData = Nothing
        Me.ShowFldCombo.Location = New System.Drawing.Point(22, 187)
        Me.ShowFldCombo.Name = "CboShowFld"
        Me.ShowFldCombo.Size = New System.Drawing.Size(176, 27)
        Me.ShowFldCombo.TabIndex = 6
        Me.ShowFldCombo.UseSelectable = True
        Me.ShowFldCombo.ValueMember = "item"
        '
        'FpTmpFldCombo
        '
        Me.FpTmpFldCombo.DisplayMember = "text"
        Me.FpTmpFldCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FpTmpFldCombo.FormattingEnabled = True
        Me.FpTmpFldCombo.ItemData = Nothing
        Me.FpTmpFldCombo.Location = New System.Drawing.Point(201, 74)
        Me.FpTmpFldCombo.Name = "CboFpTmpFld"
        Me.FpTmpFldCombo.Size = New System.Drawing.Size(245, 27)
        Me.FpTmpFldCombo.TabIndex = 5
        Me.FpTmpFldCombo.UseSelectable = True
        Me.FpTmpFldCombo.ValueMember = "item"
        '
        'FpTmpTableCombo
        '
        Me.FpTmpTableCombo.DisplayMember = "text"
        Me.FpTmpTableCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FpTmpTableCombo.FormattingEnabled = True
        Me.FpTmpTableCombo.ItemData = Nothing
        Me.FpTmpTableCombo.Location = New System.Drawing.Point(201, 36)
        Me.FpTmpTableCombo.Name = "CboFpTmpTable"
        Me.FpTmpTableCombo.Size = New System.Drawing.Size(245, 27)
        Me.FpTmpTableCombo.TabIndex = 4
        Me.FpTmpTableCombo.UseSelectable = True
        Me.FpTmpTableCombo.ValueMember = "item"
        '
        'FailShowLabel
        '
        Me.FailShowLabel.AutoSize = True
        Me.FailShowLabel.Location = New System.Drawing.Point(20, 232)
        Me.FailShowLabel.Name = "Label16"
        Me.FailShowLabel.Size = New System.Drawing.Size(245, 20)
        Me.FailShowLabel.TabIndex = 3
        Me.FailShowLabel.Tag = "29400"
        Me.FailShowLabel.Text = "比对失败后，字段内容显示为：29400"
        '
        'SuccShowLabel
        '
        Me.SuccShowLabel.AutoSize = True
        Me.SuccShowLabel.Location = New System.Drawing.Point(20, 161)
        Me.SuccShowLabel.Name = "Label15"
        Me.SuccShowLabel.Size = New System.Drawing.Size(371, 20)
        Me.SuccShowLabel.TabIndex = 2
        Me.SuccShowLabel.Tag = "25696"
        Me.SuccShowLabel.Text = "录入指纹并成功比对后，字段内容显示为如下信息：25696"
        '
        'SourceFieldLabel
        '
        Me.SourceFieldLabel.AutoSize = True
        Me.SourceFieldLabel.Location = New System.Drawing.Point(20, 77)
        Me.SourceFieldLabel.Name = "Label14"
        Me.SourceFieldLabel.Size = New System.Drawing.Size(79, 20)
        Me.SourceFieldLabel.TabIndex = 1
        Me.SourceFieldLabel.Tag = "29431"
        Me.SourceFieldLabel.Text = "来源字段："
        '
        'FpTemplateTableLabel
        '
        Me.FpTemplateTableLabel.AutoSize = True
        Me.FpTemplateTableLabel.Location = New System.Drawing.Point(20, 36)
        Me.FpTemplateTableLabel.Name = "Label13"
        Me.FpTemplateTableLabel.Size = New System.Drawing.Size(149, 20)
        Me.FpTemplateTableLabel.TabIndex = 0
        Me.FpTemplateTableLabel.Tag = "29430"
        Me.FpTemplateTableLabel.Text = "指纹模板来源数据表："
        '
        'PropBindTab
        '
        Me.PropBindTab.Controls.Add(Me.PropBindHintLabel)
        Me.PropBindTab.Controls.Add(Me.grdBind)
        Me.PropBindTab.Location = New System.Drawing.Point(4, 22)
        Me.PropBindTab.Name = "tabPropBind"
        Me.PropBindTab.Size = New System.Drawing.Size(496, 416)
        Me.PropBindTab.TabIndex = 3
        Me.PropBindTab.Tag = "R29466"
        Me.PropBindTab.Text = "文件附加属性"
        Me.PropBindTab.UseVisualStyleBackColor = True
        '
        'PropBindHintLabel
        '
        Me.PropBindHintLabel.AutoSize = True
        Me.PropBindHintLabel.Location = New System.Drawing.Point(15, 12)
        Me.PropBindHintLabel.Name = "MetroLabel2"
        Me.PropBindHintLabel.Size = New System.Drawing.Size(233, 20)
        Me.PropBindHintLabel.TabIndex = 14
        Me.PropBindHintLabel.Tag = "R29485"
        Me.PropBindHintLabel.Text = "提取本字段高级属性到本表其他字段"
        '
        'grdBind
        '
        Me.grdBind.AllowUserToAddRows = False
        Me.grdBind.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdBind.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdBind.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBind.AutoSort = True
        Me.grdBind.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdBind.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdBind.CanPaste2Popup = False
        Me.grdBind.ChkMultiSelect = False
        Me.grdBind.ClickCellToChecked = True
        Me.grdBind.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdBind.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdBind.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBind.CtrlShiftSelectMode = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBind.DefaultCellStyle = DataGridViewCellStyle8
        Me.grdBind.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBind.GridColor = System.Drawing.SystemColors.Control
        Me.grdBind.ImageValue = Nothing
        Me.grdBind.Location = New System.Drawing.Point(15, 43)
        Me.grdBind.MultiSelect = False
        Me.grdBind.MultiSelectChecked = False
        Me.grdBind.Name = "grdBind"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdBind.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdBind.RowHeadersVisible = False
        Me.grdBind.RowHeadersWidth = 30
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        Me.grdBind.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdBind.RowTemplate.Height = 23
        Me.grdBind.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBind.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBind.Size = New System.Drawing.Size(466, 353)
        Me.grdBind.TabIndex = 11
        Me.grdBind.Value = Nothing
        Me.grdBind.ValueIsIcon = False
        '
        'FieldPropertyDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 529)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.tabs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmDgn_FldProp"
        Me.Resizable = False
        Me.Tag = "R25600"
        Me.Text = "数据项属性 25600"
        Me.tabs.ResumeLayout(False)
        Me.TabPage0.ResumeLayout(False)
        Me.TabPage0.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.FpTmpFieldFrame.ResumeLayout(False)
        Me.FpTmpFieldFrame.PerformLayout()
        Me.PropBindTab.ResumeLayout(False)
        Me.PropBindTab.PerformLayout()
        CType(Me.grdBind, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
