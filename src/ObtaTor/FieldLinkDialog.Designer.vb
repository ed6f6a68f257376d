Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FieldLinkDialog
    Inherits ObtaTor.BaseDialogForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdSelTmp As MetroFramework.Controls.MetroButton
    Private WithEvents cboLinkType As ControlLibrary.MyNoEditCbo
    Private WithEvents txtUrl As MetroFramework.Controls.MetroTextBox
    Private WithEvents lblTmp As MetroFramework.Controls.MetroLabel

    Private WithEvents Label6 As MetroFramework.Controls.MetroLabel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.TabHost = New System.Windows.Forms.TabControl()
        Me.LinkTab = New System.Windows.Forms.TabPage()
        Me.chkCloseOriCase = New MetroFramework.Controls.MetroCheckBox()
        Me.CheckAuthCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.grdPara = New ControlLibrary.MyGrid()
        Me.cmdNewRow = New MetroFramework.Controls.MetroButton()
        Me.chkIgnoreFill = New MetroFramework.Controls.MetroCheckBox()
        Me.cmdDelRow = New MetroFramework.Controls.MetroButton()
        Me.ActionLabel = New MetroFramework.Controls.MetroLabel()
        Me.OpenTypeCombo = New ControlLibrary.MyNoEditCbo()
        Me.lblPara = New MetroFramework.Controls.MetroLabel()
        Me.TmplGrid = New ControlLibrary.MyGrid()
        Me.cmdSelTmp = New MetroFramework.Controls.MetroButton()
        Me.cboLinkType = New ControlLibrary.MyNoEditCbo()
        Me.txtUrl = New MetroFramework.Controls.MetroTextBox()
        Me.lblTmp = New MetroFramework.Controls.MetroLabel()
        Me.Label6 = New MetroFramework.Controls.MetroLabel()
        Me.AddParaButton = New MetroFramework.Controls.MetroButton()
        Me.optOpenType = New MetroFramework.Controls.MetroRadioButton()
        Me.TabHost.SuspendLayout()
        Me.LinkTab.SuspendLayout()
        CType(Me.grdPara, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmplGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(13, 649)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(73, 25)
        Me.cmdOk.TabIndex = 14
        Me.cmdOk.Tag = "R1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(92, 648)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 25)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Tag = "R2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'TabHost
        '
        Me.TabHost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabHost.Controls.Add(Me.LinkTab)
        Me.TabHost.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TabHost.Location = New System.Drawing.Point(13, 116)
        Me.TabHost.Name = "tabHp"
        Me.TabHost.SelectedIndex = 0
        Me.TabHost.Size = New System.Drawing.Size(661, 527)
        Me.TabHost.TabIndex = 9
        '
        'LinkTab
        '
        Me.LinkTab.BackColor = System.Drawing.SystemColors.Window
        Me.LinkTab.Controls.Add(Me.chkCloseOriCase)
        Me.LinkTab.Controls.Add(Me.CheckAuthCheck)
        Me.LinkTab.Controls.Add(Me.grdPara)
        Me.LinkTab.Controls.Add(Me.cmdNewRow)
        Me.LinkTab.Controls.Add(Me.chkIgnoreFill)
        Me.LinkTab.Controls.Add(Me.cmdDelRow)
        Me.LinkTab.Controls.Add(Me.ActionLabel)
        Me.LinkTab.Controls.Add(Me.OpenTypeCombo)
        Me.LinkTab.Controls.Add(Me.lblPara)
        Me.LinkTab.Controls.Add(Me.TmplGrid)
        Me.LinkTab.Location = New System.Drawing.Point(4, 26)
        Me.LinkTab.Name = "TabPage1"
        Me.LinkTab.Padding = New System.Windows.Forms.Padding(3)
        Me.LinkTab.Size = New System.Drawing.Size(653, 497)
        Me.LinkTab.TabIndex = 0
        Me.LinkTab.Tag = "R29417"
        Me.LinkTab.Text = "链接设置"
        '
        'chkCloseOriCase
        '
        Me.chkCloseOriCase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkCloseOriCase.AutoSize = True
        Me.chkCloseOriCase.BackColor = System.Drawing.Color.Transparent
        Me.chkCloseOriCase.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCloseOriCase.Enabled = False
        Me.chkCloseOriCase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCloseOriCase.Location = New System.Drawing.Point(88, 463)
        Me.chkCloseOriCase.Name = "chkCloseOriCase"
        Me.chkCloseOriCase.Size = New System.Drawing.Size(180, 17)
        Me.chkCloseOriCase.TabIndex = 24
        Me.chkCloseOriCase.Tag = "29475"
        Me.chkCloseOriCase.Text = "新建或修改打开后关闭原表单"
        Me.chkCloseOriCase.UseSelectable = True
        '
        'CheckAuthCheck
        '
        Me.CheckAuthCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckAuthCheck.AutoSize = True
        Me.CheckAuthCheck.Enabled = False
        Me.CheckAuthCheck.Location = New System.Drawing.Point(88, 417)
        Me.CheckAuthCheck.Name = "chkCheckAuth"
        Me.CheckAuthCheck.Size = New System.Drawing.Size(216, 17)
        Me.CheckAuthCheck.TabIndex = 23
        Me.CheckAuthCheck.Tag = "R29434"
        Me.CheckAuthCheck.Text = "仅有权限的用户才可使用此链接行为"
        Me.CheckAuthCheck.UseSelectable = True
        '
        'grdPara
        '
        Me.grdPara.AllowUserToAddRows = False
        Me.grdPara.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdPara.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdPara.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPara.AutoSort = True
        Me.grdPara.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdPara.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPara.ChkMultiSelect = False
        Me.grdPara.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdPara.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdPara.ColumnHeadersHeight = 30
        Me.grdPara.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPara.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdPara.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdPara.GridColor = System.Drawing.SystemColors.Control
        Me.grdPara.ImageValue = Nothing
        Me.grdPara.Location = New System.Drawing.Point(1, 208)
        Me.grdPara.MultiSelectChecked = False
        Me.grdPara.Name = "grdPara"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdPara.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdPara.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.grdPara.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdPara.RowTemplate.Height = 23
        Me.grdPara.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPara.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPara.Size = New System.Drawing.Size(597, 165)
        Me.grdPara.TabIndex = 8
        Me.grdPara.Value = Nothing
        Me.grdPara.ValueIsIcon = False
        '
        'cmdNewRow
        '
        Me.cmdNewRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNewRow.BackColor = System.Drawing.Color.Transparent
        Me.cmdNewRow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewRow.Location = New System.Drawing.Point(602, 208)
        Me.cmdNewRow.Name = "cmdNewRow"
        Me.cmdNewRow.Size = New System.Drawing.Size(41, 23)
        Me.cmdNewRow.TabIndex = 6
        Me.cmdNewRow.Tag = "R25635"
        Me.cmdNewRow.Text = "加行"
        Me.cmdNewRow.UseSelectable = True
        '
        'chkIgnoreFill
        '
        Me.chkIgnoreFill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkIgnoreFill.AutoSize = True
        Me.chkIgnoreFill.BackColor = System.Drawing.Color.Transparent
        Me.chkIgnoreFill.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkIgnoreFill.Enabled = False
        Me.chkIgnoreFill.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIgnoreFill.Location = New System.Drawing.Point(88, 440)
        Me.chkIgnoreFill.Name = "chkIgnoreFill"
        Me.chkIgnoreFill.Size = New System.Drawing.Size(108, 17)
        Me.chkIgnoreFill.TabIndex = 22
        Me.chkIgnoreFill.Tag = "R25675"
        Me.chkIgnoreFill.Text = "编辑时忽略填充"
        Me.chkIgnoreFill.UseSelectable = True
        '
        'cmdDelRow
        '
        Me.cmdDelRow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelRow.BackColor = System.Drawing.Color.Transparent
        Me.cmdDelRow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelRow.Location = New System.Drawing.Point(602, 246)
        Me.cmdDelRow.Name = "cmdDelRow"
        Me.cmdDelRow.Size = New System.Drawing.Size(41, 23)
        Me.cmdDelRow.TabIndex = 5
        Me.cmdDelRow.Tag = "R25636"
        Me.cmdDelRow.Text = "删行"
        Me.cmdDelRow.UseSelectable = True
        '
        'ActionLabel
        '
        Me.ActionLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionLabel.AutoSize = True
        Me.ActionLabel.Location = New System.Drawing.Point(3, 387)
        Me.ActionLabel.Name = "lblAction"
        Me.ActionLabel.Size = New System.Drawing.Size(79, 20)
        Me.ActionLabel.TabIndex = 21
        Me.ActionLabel.Tag = "29418"
        Me.ActionLabel.Text = "链接行为："
        '
        'OpenTypeCombo
        '
        Me.OpenTypeCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OpenTypeCombo.DisplayMember = "text"
        Me.OpenTypeCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OpenTypeCombo.FormattingEnabled = True
        Me.OpenTypeCombo.ItemData = Nothing
        Me.OpenTypeCombo.ItemHeight = 22
        Me.OpenTypeCombo.Location = New System.Drawing.Point(88, 383)
        Me.OpenTypeCombo.Name = "cboOpenType"
        Me.OpenTypeCombo.Size = New System.Drawing.Size(177, 28)
        Me.OpenTypeCombo.TabIndex = 20
        Me.OpenTypeCombo.UseSelectable = True
        Me.OpenTypeCombo.ValueMember = "item"
        '
        'lblPara
        '
        Me.lblPara.AutoSize = True
        Me.lblPara.BackColor = System.Drawing.Color.Transparent
        Me.lblPara.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPara.Location = New System.Drawing.Point(3, 185)
        Me.lblPara.Name = "lblPara"
        Me.lblPara.Size = New System.Drawing.Size(205, 20)
        Me.lblPara.TabIndex = 9
        Me.lblPara.Tag = "R25641"
        Me.lblPara.Text = "本模板和链接模板的对应关系："
        '
        'TmplGrid
        '
        Me.TmplGrid.AllowUserToAddRows = False
        Me.TmplGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TmplGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.TmplGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TmplGrid.AutoSort = True
        Me.TmplGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.TmplGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TmplGrid.ChkMultiSelect = False
        Me.TmplGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.TmplGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.TmplGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TmplGrid.DefaultCellStyle = DataGridViewCellStyle8
        Me.TmplGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.TmplGrid.GridColor = System.Drawing.SystemColors.Control
        Me.TmplGrid.ImageValue = Nothing
        Me.TmplGrid.Location = New System.Drawing.Point(1, 8)
        Me.TmplGrid.MultiSelectChecked = False
        Me.TmplGrid.Name = "grdTmp"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.TmplGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.TmplGrid.RowHeadersWidth = 30
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        Me.TmplGrid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.TmplGrid.RowTemplate.Height = 23
        Me.TmplGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TmplGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TmplGrid.Size = New System.Drawing.Size(597, 165)
        Me.TmplGrid.TabIndex = 11
        Me.TmplGrid.Value = Nothing
        Me.TmplGrid.ValueIsIcon = False
        '
        'cmdSelTmp
        '
        Me.cmdSelTmp.BackColor = System.Drawing.Color.Transparent
        Me.cmdSelTmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelTmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTmp.Location = New System.Drawing.Point(599, 78)
        Me.cmdSelTmp.Name = "cmdSelTmp"
        Me.cmdSelTmp.Size = New System.Drawing.Size(30, 25)
        Me.cmdSelTmp.TabIndex = 9
        Me.cmdSelTmp.Tag = "25640"
        Me.cmdSelTmp.Text = "…"
        Me.cmdSelTmp.UseSelectable = True
        '
        'cboLinkType
        '
        Me.cboLinkType.DisplayMember = "text"
        Me.cboLinkType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboLinkType.ItemData = Nothing
        Me.cboLinkType.ItemHeight = 22
        Me.cboLinkType.Location = New System.Drawing.Point(170, 44)
        Me.cboLinkType.Name = "cboLinkType"
        Me.cboLinkType.Size = New System.Drawing.Size(311, 28)
        Me.cboLinkType.TabIndex = 2
        Me.cboLinkType.UseSelectable = True
        Me.cboLinkType.ValueMember = "item"
        '
        'txtUrl
        '
        '
        '
        '
        Me.txtUrl.CustomButton.Image = Nothing
        Me.txtUrl.CustomButton.Location = New System.Drawing.Point(402, 1)
        Me.txtUrl.CustomButton.Name = ""
        Me.txtUrl.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtUrl.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtUrl.CustomButton.TabIndex = 1
        Me.txtUrl.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtUrl.CustomButton.UseSelectable = True
        Me.txtUrl.CustomButton.Visible = False
        Me.txtUrl.Lines = New String(-1) {}
        Me.txtUrl.Location = New System.Drawing.Point(170, 78)
        Me.txtUrl.MaxLength = 32767
        Me.txtUrl.Name = "txtUrl"
        Me.txtUrl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtUrl.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtUrl.SelectedText = ""
        Me.txtUrl.SelectionLength = 0
        Me.txtUrl.SelectionStart = 0
        Me.txtUrl.ShortcutsEnabled = True
        Me.txtUrl.Size = New System.Drawing.Size(426, 25)
        Me.txtUrl.TabIndex = 10
        Me.txtUrl.UseSelectable = True
        Me.txtUrl.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUrl.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtUrl.WordWrap = True
        '
        'lblTmp
        '
        Me.lblTmp.AutoSize = True
        Me.lblTmp.BackColor = System.Drawing.Color.Transparent
        Me.lblTmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTmp.Location = New System.Drawing.Point(13, 80)
        Me.lblTmp.Name = "lblTmp"
        Me.lblTmp.Size = New System.Drawing.Size(117, 20)
        Me.lblTmp.TabIndex = 11
        Me.lblTmp.Tag = "R25639"
        Me.lblTmp.Text = "Template name:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(13, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(154, 20)
        Me.Label6.TabIndex = 3
        Me.Label6.Tag = "R25632"
        Me.Label6.Text = "Hyperlink in the field:"
        '
        'AddParaButton
        '
        Me.AddParaButton.Location = New System.Drawing.Point(599, 78)
        Me.AddParaButton.Name = "btnAddPara"
        Me.AddParaButton.Size = New System.Drawing.Size(75, 25)
        Me.AddParaButton.TabIndex = 13
        Me.AddParaButton.Tag = "29458"
        Me.AddParaButton.Text = "插入变量"
        Me.AddParaButton.UseSelectable = True
        '
        'optOpenType
        '
        Me.optOpenType.Location = New System.Drawing.Point(0, 0)
        Me.optOpenType.Name = "optOpenType"
        Me.optOpenType.Size = New System.Drawing.Size(104, 24)
        Me.optOpenType.TabIndex = 0
        Me.optOpenType.UseSelectable = True
        '
        'FieldLinkDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(690, 689)
        Me.Controls.Add(Me.TabHost)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdSelTmp)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cboLinkType)
        Me.Controls.Add(Me.txtUrl)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblTmp)
        Me.Controls.Add(Me.AddParaButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = True
        Me.MinimumSize = New System.Drawing.Size(690, 627)
        Me.Name = "frmDgn_FldHpl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "R25603"
        Me.Text = "字段链接设置"
        Me.TabHost.ResumeLayout(False)
        Me.LinkTab.ResumeLayout(False)
        Me.LinkTab.PerformLayout()
        CType(Me.grdPara, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmplGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabHost As System.Windows.Forms.TabControl
    Friend WithEvents LinkTab As System.Windows.Forms.TabPage
    Private WithEvents lblPara As MetroFramework.Controls.MetroLabel
    Private WithEvents grdPara As ControlLibrary.MyGrid
    Friend WithEvents TmplGrid As ControlLibrary.MyGrid
    Private WithEvents chkIgnoreFill As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents ActionLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents OpenTypeCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents cmdNewRow As MetroFramework.Controls.MetroButton
    Private WithEvents cmdDelRow As MetroFramework.Controls.MetroButton
    Friend WithEvents CheckAuthCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents AddParaButton As MetroFramework.Controls.MetroButton
    Private WithEvents optOpenType As MetroFramework.Controls.MetroRadioButton
    Private WithEvents chkCloseOriCase As MetroFramework.Controls.MetroCheckBox
End Class
End Namespace
