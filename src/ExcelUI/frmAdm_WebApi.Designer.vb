Namespace ExcelUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdm_WebApi
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents grdRequestFld As ControlLibrary.MyGrid
    Private WithEvents pnlRequestTab As System.Windows.Forms.Panel
    Private WithEvents SSTab1 As System.Windows.Forms.TabControl
    Private WithEvents chkOtherCanUpd As MetroFramework.Controls.MetroCheckBox
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents btnOK As MetroFramework.Controls.MetroButton
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim IdrGrdStyle_AlternatingRowsDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_ColumnHeadersDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_DefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_RowHeadersDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_RowsDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_AlternatingRowsDefaultCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_ColumnHeadersDefaultCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_DefaultCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_RowHeadersDefaultCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_RowsDefaultCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_AlternatingRowsDefaultCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_ColumnHeadersDefaultCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_DefaultCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_RowHeadersDefaultCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_RowsDefaultCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_AlternatingRowsDefaultCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_ColumnHeadersDefaultCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_DefaultCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_RowHeadersDefaultCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim IdrGrdStyle_RowsDefaultCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.pnlRequestTab = New System.Windows.Forms.Panel()
        Me.grdRequestTab = New ControlLibrary.MyGrid()
        Me.grdRequestFld = New ControlLibrary.MyGrid()
        Me.pnlRequestData = New System.Windows.Forms.Panel()
        Me.RequestRichBox = New System.Windows.Forms.RichTextBox()
        Me.RequestFileLabel = New MetroFramework.Controls.MetroLabel()
        Me.RequestPasteLabel = New MetroFramework.Controls.MetroLabel()
        Me.txtFileNameRequest = New MetroFramework.Controls.MetroTextBox()
        Me.btnFileRequest = New MetroFramework.Controls.MetroButton()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnRequestNext = New MetroFramework.Controls.MetroButton()
        Me.btnRequestPrev = New MetroFramework.Controls.MetroButton()
        Me.ResponseTabPage = New System.Windows.Forms.TabPage()
        Me.btnResponseNext = New MetroFramework.Controls.MetroButton()
        Me.btnResponsePrev = New MetroFramework.Controls.MetroButton()
        Me.pnlResponseData = New System.Windows.Forms.Panel()
        Me.ResponseRichBox = New System.Windows.Forms.RichTextBox()
        Me.ResponseFileLabel = New MetroFramework.Controls.MetroLabel()
        Me.ResponsePasteLabel = New MetroFramework.Controls.MetroLabel()
        Me.txtFileNameResponse = New MetroFramework.Controls.MetroTextBox()
        Me.btnFileResponse = New MetroFramework.Controls.MetroButton()
        Me.pnlResponseTab = New System.Windows.Forms.Panel()
        Me.grdResponseTab = New ControlLibrary.MyGrid()
        Me.grdResponseFld = New ControlLibrary.MyGrid()
        Me.AdvancedTabPage = New System.Windows.Forms.TabPage()
        Me.chkDataSource = New MetroFramework.Controls.MetroCheckBox()
        Me.chkOtherCanUpd = New MetroFramework.Controls.MetroCheckBox()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.btnOK = New MetroFramework.Controls.MetroButton()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.DropDownClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.StdClassTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SelectClassButton = New MetroFramework.Controls.MetroButton()
        Me.ApiUrlLabel = New MetroFramework.Controls.MetroLabel()
        Me.txtApiUrl = New MetroFramework.Controls.MetroTextBox()
        Me.pnlRequestTab.SuspendLayout()
        CType(Me.grdRequestTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRequestFld, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRequestData.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.ResponseTabPage.SuspendLayout()
        Me.pnlResponseData.SuspendLayout()
        Me.pnlResponseTab.SuspendLayout()
        CType(Me.grdResponseTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdResponseFld, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AdvancedTabPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtName
        '
        '
        '
        '
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(274, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(131, 43)
        Me.txtName.MaxLength = 32767
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(298, 25)
        Me.txtName.TabIndex = 0
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtName.WordWrap = True
        '
        'pnlRequestTab
        '
        Me.pnlRequestTab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRequestTab.BackColor = System.Drawing.Color.Transparent
        Me.pnlRequestTab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRequestTab.Controls.Add(Me.grdRequestTab)
        Me.pnlRequestTab.Controls.Add(Me.grdRequestFld)
        Me.pnlRequestTab.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlRequestTab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlRequestTab.Location = New System.Drawing.Point(2, 6)
        Me.pnlRequestTab.Name = "pnlRequestTab"
        Me.pnlRequestTab.Size = New System.Drawing.Size(657, 363)
        Me.pnlRequestTab.TabIndex = 13
        Me.pnlRequestTab.TabStop = True
        '
        'grdRequestTab
        '
        Me.grdRequestTab.AllowUserToAddRows = False
        Me.grdRequestTab.AllowUserToDeleteRows = False
        IdrGrdStyle_AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdRequestTab.AlternatingRowsDefaultCellStyle = IdrGrdStyle_AlternatingRowsDefaultCellStyle
        Me.grdRequestTab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRequestTab.AutoSort = True
        Me.grdRequestTab.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdRequestTab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRequestTab.ChkMultiSelect = False
        Me.grdRequestTab.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        IdrGrdStyle_ColumnHeadersDefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        IdrGrdStyle_ColumnHeadersDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        IdrGrdStyle_ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_ColumnHeadersDefaultCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        IdrGrdStyle_ColumnHeadersDefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_ColumnHeadersDefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRequestTab.ColumnHeadersDefaultCellStyle = IdrGrdStyle_ColumnHeadersDefaultCellStyle
        Me.grdRequestTab.ColumnHeadersHeight = 30
        Me.grdRequestTab.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        IdrGrdStyle_DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        IdrGrdStyle_DefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        IdrGrdStyle_DefaultCellStyle.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_DefaultCellStyle.ForeColor = System.Drawing.SystemColors.ControlText
        IdrGrdStyle_DefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_DefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        IdrGrdStyle_DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRequestTab.DefaultCellStyle = IdrGrdStyle_DefaultCellStyle
        Me.grdRequestTab.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRequestTab.GridColor = System.Drawing.SystemColors.Control
        Me.grdRequestTab.ImageValue = Nothing
        Me.grdRequestTab.Location = New System.Drawing.Point(4, 3)
        Me.grdRequestTab.MultiSelect = False
        Me.grdRequestTab.MultiSelectChecked = False
        Me.grdRequestTab.Name = "grdRequestTab"
        IdrGrdStyle_RowHeadersDefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        IdrGrdStyle_RowHeadersDefaultCellStyle.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_RowHeadersDefaultCellStyle.ForeColor = System.Drawing.SystemColors.WindowText
        IdrGrdStyle_RowHeadersDefaultCellStyle.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_RowHeadersDefaultCellStyle.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRequestTab.RowHeadersDefaultCellStyle = IdrGrdStyle_RowHeadersDefaultCellStyle
        Me.grdRequestTab.RowHeadersWidth = 30
        IdrGrdStyle_RowsDefaultCellStyle.BackColor = System.Drawing.SystemColors.Window
        Me.grdRequestTab.RowsDefaultCellStyle = IdrGrdStyle_RowsDefaultCellStyle
        Me.grdRequestTab.RowTemplate.Height = 23
        Me.grdRequestTab.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRequestTab.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRequestTab.Size = New System.Drawing.Size(648, 161)
        Me.grdRequestTab.TabIndex = 15
        Me.grdRequestTab.Value = Nothing
        Me.grdRequestTab.ValueIsIcon = False
        '
        'grdRequestFld
        '
        Me.grdRequestFld.AllowUserToAddRows = False
        Me.grdRequestFld.AllowUserToDeleteRows = False
        IdrGrdStyle_AlternatingRowsDefaultCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdRequestFld.AlternatingRowsDefaultCellStyle = IdrGrdStyle_AlternatingRowsDefaultCellStyle1
        Me.grdRequestFld.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRequestFld.AutoSort = True
        Me.grdRequestFld.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdRequestFld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRequestFld.ChkMultiSelect = False
        Me.grdRequestFld.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        IdrGrdStyle_ColumnHeadersDefaultCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        IdrGrdStyle_ColumnHeadersDefaultCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        IdrGrdStyle_ColumnHeadersDefaultCellStyle1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_ColumnHeadersDefaultCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        IdrGrdStyle_ColumnHeadersDefaultCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_ColumnHeadersDefaultCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRequestFld.ColumnHeadersDefaultCellStyle = IdrGrdStyle_ColumnHeadersDefaultCellStyle1
        Me.grdRequestFld.ColumnHeadersHeight = 30
        Me.grdRequestFld.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        IdrGrdStyle_DefaultCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        IdrGrdStyle_DefaultCellStyle1.BackColor = System.Drawing.SystemColors.Window
        IdrGrdStyle_DefaultCellStyle1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_DefaultCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        IdrGrdStyle_DefaultCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_DefaultCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        IdrGrdStyle_DefaultCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRequestFld.DefaultCellStyle = IdrGrdStyle_DefaultCellStyle1
        Me.grdRequestFld.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRequestFld.GridColor = System.Drawing.SystemColors.Control
        Me.grdRequestFld.ImageValue = Nothing
        Me.grdRequestFld.Location = New System.Drawing.Point(4, 170)
        Me.grdRequestFld.MultiSelect = False
        Me.grdRequestFld.MultiSelectChecked = False
        Me.grdRequestFld.Name = "grdRequestFld"
        IdrGrdStyle_RowHeadersDefaultCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        IdrGrdStyle_RowHeadersDefaultCellStyle1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_RowHeadersDefaultCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        IdrGrdStyle_RowHeadersDefaultCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_RowHeadersDefaultCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRequestFld.RowHeadersDefaultCellStyle = IdrGrdStyle_RowHeadersDefaultCellStyle1
        Me.grdRequestFld.RowHeadersWidth = 30
        IdrGrdStyle_RowsDefaultCellStyle1.BackColor = System.Drawing.SystemColors.Window
        Me.grdRequestFld.RowsDefaultCellStyle = IdrGrdStyle_RowsDefaultCellStyle1
        Me.grdRequestFld.RowTemplate.Height = 23
        Me.grdRequestFld.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRequestFld.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRequestFld.Size = New System.Drawing.Size(648, 188)
        Me.grdRequestFld.TabIndex = 14
        Me.grdRequestFld.Value = Nothing
        Me.grdRequestFld.ValueIsIcon = False
        '
        'pnlRequestData
        '
        Me.pnlRequestData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRequestData.BackColor = System.Drawing.Color.Transparent
        Me.pnlRequestData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRequestData.Controls.Add(Me.RequestRichBox)
        Me.pnlRequestData.Controls.Add(Me.RequestFileLabel)
        Me.pnlRequestData.Controls.Add(Me.RequestPasteLabel)
        Me.pnlRequestData.Controls.Add(Me.txtFileNameRequest)
        Me.pnlRequestData.Controls.Add(Me.btnFileRequest)
        Me.pnlRequestData.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlRequestData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlRequestData.Location = New System.Drawing.Point(2, 6)
        Me.pnlRequestData.Name = "pnlRequestData"
        Me.pnlRequestData.Size = New System.Drawing.Size(657, 363)
        Me.pnlRequestData.TabIndex = 16
        Me.pnlRequestData.TabStop = True
        '
        'RequestRichBox
        '
        Me.RequestRichBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RequestRichBox.Location = New System.Drawing.Point(16, 91)
        Me.RequestRichBox.Name = "rtxRequest"
        Me.RequestRichBox.Size = New System.Drawing.Size(626, 267)
        Me.RequestRichBox.TabIndex = 26
        Me.RequestRichBox.Text = ""
        '
        'RequestFileLabel
        '
        Me.RequestFileLabel.AutoSize = True
        Me.RequestFileLabel.BackColor = System.Drawing.Color.Transparent
        Me.RequestFileLabel.Location = New System.Drawing.Point(16, 17)
        Me.RequestFileLabel.Name = "MetroLabel3"
        Me.RequestFileLabel.Size = New System.Drawing.Size(163, 20)
        Me.RequestFileLabel.TabIndex = 25
        Me.RequestFileLabel.Tag = "85608"
        Me.RequestFileLabel.Text = "选择请求数据格式文件："
        '
        'RequestPasteLabel
        '
        Me.RequestPasteLabel.AutoSize = True
        Me.RequestPasteLabel.BackColor = System.Drawing.Color.Transparent
        Me.RequestPasteLabel.Location = New System.Drawing.Point(16, 68)
        Me.RequestPasteLabel.Name = "MetroLabel2"
        Me.RequestPasteLabel.Size = New System.Drawing.Size(107, 20)
        Me.RequestPasteLabel.TabIndex = 24
        Me.RequestPasteLabel.Tag = "85609"
        Me.RequestPasteLabel.Text = "或直接粘贴至："
        '
        'txtFileNameRequest
        '
        '
        '
        '
        Me.txtFileNameRequest.CustomButton.Image = Nothing
        Me.txtFileNameRequest.CustomButton.Location = New System.Drawing.Point(378, 1)
        Me.txtFileNameRequest.CustomButton.Name = ""
        Me.txtFileNameRequest.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFileNameRequest.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFileNameRequest.CustomButton.TabIndex = 1
        Me.txtFileNameRequest.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFileNameRequest.CustomButton.UseSelectable = True
        Me.txtFileNameRequest.CustomButton.Visible = False
        Me.txtFileNameRequest.Lines = New String(-1) {}
        Me.txtFileNameRequest.Location = New System.Drawing.Point(16, 40)
        Me.txtFileNameRequest.MaxLength = 32767
        Me.txtFileNameRequest.Name = "txtFileNameRequest"
        Me.txtFileNameRequest.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFileNameRequest.ReadOnly = True
        Me.txtFileNameRequest.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFileNameRequest.SelectedText = ""
        Me.txtFileNameRequest.SelectionLength = 0
        Me.txtFileNameRequest.SelectionStart = 0
        Me.txtFileNameRequest.ShortcutsEnabled = True
        Me.txtFileNameRequest.Size = New System.Drawing.Size(402, 25)
        Me.txtFileNameRequest.TabIndex = 12
        Me.txtFileNameRequest.UseSelectable = True
        Me.txtFileNameRequest.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFileNameRequest.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFileNameRequest.WordWrap = True
        '
        'btnFileRequest
        '
        Me.btnFileRequest.BackColor = System.Drawing.SystemColors.Control
        Me.btnFileRequest.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFileRequest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFileRequest.Location = New System.Drawing.Point(424, 40)
        Me.btnFileRequest.Name = "btnFileRequest"
        Me.btnFileRequest.Size = New System.Drawing.Size(33, 25)
        Me.btnFileRequest.TabIndex = 11
        Me.btnFileRequest.Text = "..."
        Me.btnFileRequest.UseSelectable = True
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me.TabPage1)
        Me.SSTab1.Controls.Add(Me.ResponseTabPage)
        Me.SSTab1.Controls.Add(Me.AdvancedTabPage)
        Me.SSTab1.Location = New System.Drawing.Point(7, 135)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(670, 434)
        Me.SSTab1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage1.Controls.Add(Me.btnRequestNext)
        Me.TabPage1.Controls.Add(Me.btnRequestPrev)
        Me.TabPage1.Controls.Add(Me.pnlRequestData)
        Me.TabPage1.Controls.Add(Me.pnlRequestTab)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(662, 408)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "85605"
        Me.TabPage1.Text = "请求"
        '
        'btnRequestNext
        '
        Me.btnRequestNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRequestNext.BackColor = System.Drawing.SystemColors.Control
        Me.btnRequestNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRequestNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRequestNext.Highlight = True
        Me.btnRequestNext.Location = New System.Drawing.Point(580, 375)
        Me.btnRequestNext.Name = "btnRequestNext"
        Me.btnRequestNext.Size = New System.Drawing.Size(75, 25)
        Me.btnRequestNext.TabIndex = 18
        Me.btnRequestNext.Tag = "85611"
        Me.btnRequestNext.Text = "下一步"
        Me.btnRequestNext.UseSelectable = True
        '
        'btnRequestPrev
        '
        Me.btnRequestPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRequestPrev.BackColor = System.Drawing.SystemColors.Control
        Me.btnRequestPrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRequestPrev.Enabled = False
        Me.btnRequestPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRequestPrev.Highlight = True
        Me.btnRequestPrev.Location = New System.Drawing.Point(499, 375)
        Me.btnRequestPrev.Name = "btnRequestPrev"
        Me.btnRequestPrev.Size = New System.Drawing.Size(75, 25)
        Me.btnRequestPrev.TabIndex = 17
        Me.btnRequestPrev.Tag = "85610"
        Me.btnRequestPrev.Text = "上一步"
        Me.btnRequestPrev.UseSelectable = True
        '
        'ResponseTabPage
        '
        Me.ResponseTabPage.Controls.Add(Me.btnResponseNext)
        Me.ResponseTabPage.Controls.Add(Me.btnResponsePrev)
        Me.ResponseTabPage.Controls.Add(Me.pnlResponseData)
        Me.ResponseTabPage.Controls.Add(Me.pnlResponseTab)
        Me.ResponseTabPage.Location = New System.Drawing.Point(4, 22)
        Me.ResponseTabPage.Name = "TabPage2"
        Me.ResponseTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ResponseTabPage.Size = New System.Drawing.Size(662, 408)
        Me.ResponseTabPage.TabIndex = 1
        Me.ResponseTabPage.Tag = "85606"
        Me.ResponseTabPage.Text = "返回"
        Me.ResponseTabPage.UseVisualStyleBackColor = True
        '
        'btnResponseNext
        '
        Me.btnResponseNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResponseNext.BackColor = System.Drawing.SystemColors.Control
        Me.btnResponseNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnResponseNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnResponseNext.Highlight = True
        Me.btnResponseNext.Location = New System.Drawing.Point(580, 375)
        Me.btnResponseNext.Name = "btnResponseNext"
        Me.btnResponseNext.Size = New System.Drawing.Size(75, 25)
        Me.btnResponseNext.TabIndex = 22
        Me.btnResponseNext.Tag = ""
        Me.btnResponseNext.Text = "下一步"
        Me.btnResponseNext.UseSelectable = True
        '
        'btnResponsePrev
        '
        Me.btnResponsePrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResponsePrev.BackColor = System.Drawing.SystemColors.Control
        Me.btnResponsePrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnResponsePrev.Enabled = False
        Me.btnResponsePrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnResponsePrev.Highlight = True
        Me.btnResponsePrev.Location = New System.Drawing.Point(499, 375)
        Me.btnResponsePrev.Name = "btnResponsePrev"
        Me.btnResponsePrev.Size = New System.Drawing.Size(75, 25)
        Me.btnResponsePrev.TabIndex = 21
        Me.btnResponsePrev.Tag = ""
        Me.btnResponsePrev.Text = "上一步"
        Me.btnResponsePrev.UseSelectable = True
        '
        'pnlResponseData
        '
        Me.pnlResponseData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlResponseData.BackColor = System.Drawing.Color.Transparent
        Me.pnlResponseData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlResponseData.Controls.Add(Me.ResponseRichBox)
        Me.pnlResponseData.Controls.Add(Me.ResponseFileLabel)
        Me.pnlResponseData.Controls.Add(Me.ResponsePasteLabel)
        Me.pnlResponseData.Controls.Add(Me.txtFileNameResponse)
        Me.pnlResponseData.Controls.Add(Me.btnFileResponse)
        Me.pnlResponseData.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlResponseData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlResponseData.Location = New System.Drawing.Point(2, 6)
        Me.pnlResponseData.Name = "pnlResponseData"
        Me.pnlResponseData.Size = New System.Drawing.Size(657, 363)
        Me.pnlResponseData.TabIndex = 20
        Me.pnlResponseData.TabStop = True
        '
        'ResponseRichBox
        '
        Me.ResponseRichBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResponseRichBox.Location = New System.Drawing.Point(16, 91)
        Me.ResponseRichBox.Name = "rtxResponse"
        Me.ResponseRichBox.Size = New System.Drawing.Size(626, 267)
        Me.ResponseRichBox.TabIndex = 26
        Me.ResponseRichBox.Text = ""
        '
        'ResponseFileLabel
        '
        Me.ResponseFileLabel.AutoSize = True
        Me.ResponseFileLabel.BackColor = System.Drawing.Color.Transparent
        Me.ResponseFileLabel.Location = New System.Drawing.Point(16, 17)
        Me.ResponseFileLabel.Name = "MetroLabel4"
        Me.ResponseFileLabel.Size = New System.Drawing.Size(163, 20)
        Me.ResponseFileLabel.TabIndex = 25
        Me.ResponseFileLabel.Tag = "85612"
        Me.ResponseFileLabel.Text = "选择返回数据格式文件："
        '
        'ResponsePasteLabel
        '
        Me.ResponsePasteLabel.AutoSize = True
        Me.ResponsePasteLabel.BackColor = System.Drawing.Color.Transparent
        Me.ResponsePasteLabel.Location = New System.Drawing.Point(16, 68)
        Me.ResponsePasteLabel.Name = "MetroLabel5"
        Me.ResponsePasteLabel.Size = New System.Drawing.Size(107, 20)
        Me.ResponsePasteLabel.TabIndex = 24
        Me.ResponsePasteLabel.Tag = "85609"
        Me.ResponsePasteLabel.Text = "或直接粘贴至："
        '
        'txtFileNameResponse
        '
        '
        '
        '
        Me.txtFileNameResponse.CustomButton.Image = Nothing
        Me.txtFileNameResponse.CustomButton.Location = New System.Drawing.Point(378, 1)
        Me.txtFileNameResponse.CustomButton.Name = ""
        Me.txtFileNameResponse.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFileNameResponse.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFileNameResponse.CustomButton.TabIndex = 1
        Me.txtFileNameResponse.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFileNameResponse.CustomButton.UseSelectable = True
        Me.txtFileNameResponse.CustomButton.Visible = False
        Me.txtFileNameResponse.Lines = New String(-1) {}
        Me.txtFileNameResponse.Location = New System.Drawing.Point(16, 40)
        Me.txtFileNameResponse.MaxLength = 32767
        Me.txtFileNameResponse.Name = "txtFileNameResponse"
        Me.txtFileNameResponse.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFileNameResponse.ReadOnly = True
        Me.txtFileNameResponse.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFileNameResponse.SelectedText = ""
        Me.txtFileNameResponse.SelectionLength = 0
        Me.txtFileNameResponse.SelectionStart = 0
        Me.txtFileNameResponse.ShortcutsEnabled = True
        Me.txtFileNameResponse.Size = New System.Drawing.Size(402, 25)
        Me.txtFileNameResponse.TabIndex = 12
        Me.txtFileNameResponse.UseSelectable = True
        Me.txtFileNameResponse.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFileNameResponse.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFileNameResponse.WordWrap = True
        '
        'btnFileResponse
        '
        Me.btnFileResponse.BackColor = System.Drawing.SystemColors.Control
        Me.btnFileResponse.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnFileResponse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFileResponse.Location = New System.Drawing.Point(424, 40)
        Me.btnFileResponse.Name = "btnFileResponse"
        Me.btnFileResponse.Size = New System.Drawing.Size(33, 25)
        Me.btnFileResponse.TabIndex = 11
        Me.btnFileResponse.Text = "..."
        Me.btnFileResponse.UseSelectable = True
        '
        'pnlResponseTab
        '
        Me.pnlResponseTab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlResponseTab.BackColor = System.Drawing.Color.Transparent
        Me.pnlResponseTab.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlResponseTab.Controls.Add(Me.grdResponseTab)
        Me.pnlResponseTab.Controls.Add(Me.grdResponseFld)
        Me.pnlResponseTab.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlResponseTab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlResponseTab.Location = New System.Drawing.Point(2, 6)
        Me.pnlResponseTab.Name = "pnlResponseTab"
        Me.pnlResponseTab.Size = New System.Drawing.Size(657, 363)
        Me.pnlResponseTab.TabIndex = 19
        Me.pnlResponseTab.TabStop = True
        '
        'grdResponseTab
        '
        Me.grdResponseTab.AllowUserToAddRows = False
        Me.grdResponseTab.AllowUserToDeleteRows = False
        IdrGrdStyle_AlternatingRowsDefaultCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdResponseTab.AlternatingRowsDefaultCellStyle = IdrGrdStyle_AlternatingRowsDefaultCellStyle2
        Me.grdResponseTab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdResponseTab.AutoSort = True
        Me.grdResponseTab.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdResponseTab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdResponseTab.ChkMultiSelect = False
        Me.grdResponseTab.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        IdrGrdStyle_ColumnHeadersDefaultCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        IdrGrdStyle_ColumnHeadersDefaultCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        IdrGrdStyle_ColumnHeadersDefaultCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_ColumnHeadersDefaultCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        IdrGrdStyle_ColumnHeadersDefaultCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_ColumnHeadersDefaultCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdResponseTab.ColumnHeadersDefaultCellStyle = IdrGrdStyle_ColumnHeadersDefaultCellStyle2
        Me.grdResponseTab.ColumnHeadersHeight = 30
        Me.grdResponseTab.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        IdrGrdStyle_DefaultCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        IdrGrdStyle_DefaultCellStyle2.BackColor = System.Drawing.SystemColors.Window
        IdrGrdStyle_DefaultCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_DefaultCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        IdrGrdStyle_DefaultCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_DefaultCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        IdrGrdStyle_DefaultCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdResponseTab.DefaultCellStyle = IdrGrdStyle_DefaultCellStyle2
        Me.grdResponseTab.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdResponseTab.GridColor = System.Drawing.SystemColors.Control
        Me.grdResponseTab.ImageValue = Nothing
        Me.grdResponseTab.Location = New System.Drawing.Point(4, 3)
        Me.grdResponseTab.MultiSelect = False
        Me.grdResponseTab.MultiSelectChecked = False
        Me.grdResponseTab.Name = "grdResponseTab"
        IdrGrdStyle_RowHeadersDefaultCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        IdrGrdStyle_RowHeadersDefaultCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_RowHeadersDefaultCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        IdrGrdStyle_RowHeadersDefaultCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_RowHeadersDefaultCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdResponseTab.RowHeadersDefaultCellStyle = IdrGrdStyle_RowHeadersDefaultCellStyle2
        Me.grdResponseTab.RowHeadersWidth = 30
        IdrGrdStyle_RowsDefaultCellStyle2.BackColor = System.Drawing.SystemColors.Window
        Me.grdResponseTab.RowsDefaultCellStyle = IdrGrdStyle_RowsDefaultCellStyle2
        Me.grdResponseTab.RowTemplate.Height = 23
        Me.grdResponseTab.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdResponseTab.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdResponseTab.Size = New System.Drawing.Size(648, 161)
        Me.grdResponseTab.TabIndex = 30
        Me.grdResponseTab.Value = Nothing
        Me.grdResponseTab.ValueIsIcon = False
        '
        'grdResponseFld
        '
        Me.grdResponseFld.AllowUserToAddRows = False
        Me.grdResponseFld.AllowUserToDeleteRows = False
        IdrGrdStyle_AlternatingRowsDefaultCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdResponseFld.AlternatingRowsDefaultCellStyle = IdrGrdStyle_AlternatingRowsDefaultCellStyle3
        Me.grdResponseFld.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdResponseFld.AutoSort = True
        Me.grdResponseFld.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdResponseFld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdResponseFld.ChkMultiSelect = False
        Me.grdResponseFld.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        IdrGrdStyle_ColumnHeadersDefaultCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        IdrGrdStyle_ColumnHeadersDefaultCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        IdrGrdStyle_ColumnHeadersDefaultCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_ColumnHeadersDefaultCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        IdrGrdStyle_ColumnHeadersDefaultCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_ColumnHeadersDefaultCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdResponseFld.ColumnHeadersDefaultCellStyle = IdrGrdStyle_ColumnHeadersDefaultCellStyle3
        Me.grdResponseFld.ColumnHeadersHeight = 30
        Me.grdResponseFld.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        IdrGrdStyle_DefaultCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        IdrGrdStyle_DefaultCellStyle3.BackColor = System.Drawing.SystemColors.Window
        IdrGrdStyle_DefaultCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_DefaultCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        IdrGrdStyle_DefaultCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_DefaultCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        IdrGrdStyle_DefaultCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdResponseFld.DefaultCellStyle = IdrGrdStyle_DefaultCellStyle3
        Me.grdResponseFld.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdResponseFld.GridColor = System.Drawing.SystemColors.Control
        Me.grdResponseFld.ImageValue = Nothing
        Me.grdResponseFld.Location = New System.Drawing.Point(4, 170)
        Me.grdResponseFld.MultiSelect = False
        Me.grdResponseFld.MultiSelectChecked = False
        Me.grdResponseFld.Name = "grdResponseFld"
        IdrGrdStyle_RowHeadersDefaultCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        IdrGrdStyle_RowHeadersDefaultCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        IdrGrdStyle_RowHeadersDefaultCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        IdrGrdStyle_RowHeadersDefaultCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        IdrGrdStyle_RowHeadersDefaultCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdResponseFld.RowHeadersDefaultCellStyle = IdrGrdStyle_RowHeadersDefaultCellStyle3
        Me.grdResponseFld.RowHeadersWidth = 30
        IdrGrdStyle_RowsDefaultCellStyle3.BackColor = System.Drawing.SystemColors.Window
        Me.grdResponseFld.RowsDefaultCellStyle = IdrGrdStyle_RowsDefaultCellStyle3
        Me.grdResponseFld.RowTemplate.Height = 23
        Me.grdResponseFld.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdResponseFld.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdResponseFld.Size = New System.Drawing.Size(648, 188)
        Me.grdResponseFld.TabIndex = 29
        Me.grdResponseFld.Value = Nothing
        Me.grdResponseFld.ValueIsIcon = False
        '
        'AdvancedTabPage
        '
        Me.AdvancedTabPage.Controls.Add(Me.chkDataSource)
        Me.AdvancedTabPage.Location = New System.Drawing.Point(4, 22)
        Me.AdvancedTabPage.Name = "TabPage3"
        Me.AdvancedTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedTabPage.Size = New System.Drawing.Size(662, 408)
        Me.AdvancedTabPage.TabIndex = 2
        Me.AdvancedTabPage.Tag = "85607"
        Me.AdvancedTabPage.Text = "高级"
        Me.AdvancedTabPage.UseVisualStyleBackColor = True
        '
        'chkDataSource
        '
        Me.chkDataSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDataSource.BackColor = System.Drawing.Color.Transparent
        Me.chkDataSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDataSource.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDataSource.Location = New System.Drawing.Point(26, 23)
        Me.chkDataSource.Name = "chkDataSource"
        Me.chkDataSource.Size = New System.Drawing.Size(615, 18)
        Me.chkDataSource.TabIndex = 5
        Me.chkDataSource.Tag = "85613"
        Me.chkDataSource.Text = "可做为数据源（勾选后，每当执行完此Api，返回结果会保存到数据库中）"
        Me.chkDataSource.UseSelectable = True
        '
        'chkOtherCanUpd
        '
        Me.chkOtherCanUpd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkOtherCanUpd.BackColor = System.Drawing.Color.Transparent
        Me.chkOtherCanUpd.Checked = True
        Me.chkOtherCanUpd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOtherCanUpd.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOtherCanUpd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOtherCanUpd.Location = New System.Drawing.Point(7, 579)
        Me.chkOtherCanUpd.Name = "chkOtherCanUpd"
        Me.chkOtherCanUpd.Size = New System.Drawing.Size(205, 18)
        Me.chkOtherCanUpd.TabIndex = 4
        Me.chkOtherCanUpd.Tag = "24012"
        Me.chkOtherCanUpd.Text = "允许其它设计者修改 24012"
        Me.chkOtherCanUpd.UseSelectable = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(602, 575)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Tag = "2"
        Me.btnCancel.Text = "Cancel 2"
        Me.btnCancel.UseSelectable = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Highlight = True
        Me.btnOK.Location = New System.Drawing.Point(521, 575)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Tag = "1"
        Me.btnOK.Text = "OK 1"
        Me.btnOK.UseSelectable = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Tag = "85602"
        Me.Label1.Text = "WebApi名称："
        '
        'DropDownClassLabel
        '
        Me.DropDownClassLabel.AutoSize = True
        Me.DropDownClassLabel.BackColor = System.Drawing.Color.Transparent
        Me.DropDownClassLabel.Location = New System.Drawing.Point(14, 75)
        Me.DropDownClassLabel.Name = "lblDropDownClass"
        Me.DropDownClassLabel.Size = New System.Drawing.Size(105, 20)
        Me.DropDownClassLabel.TabIndex = 20
        Me.DropDownClassLabel.Tag = "85603"
        Me.DropDownClassLabel.Text = "WebApi分类："
        '
        'StdClassTextBox
        '
        '
        '
        '
        Me.StdClassTextBox.CustomButton.Image = Nothing
        Me.StdClassTextBox.CustomButton.Location = New System.Drawing.Point(274, 1)
        Me.StdClassTextBox.CustomButton.Name = ""
        Me.StdClassTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.StdClassTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.StdClassTextBox.CustomButton.TabIndex = 1
        Me.StdClassTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.StdClassTextBox.CustomButton.UseSelectable = True
        Me.StdClassTextBox.CustomButton.Visible = False
        Me.StdClassTextBox.Lines = New String(-1) {}
        Me.StdClassTextBox.Location = New System.Drawing.Point(131, 73)
        Me.StdClassTextBox.MaxLength = 32767
        Me.StdClassTextBox.Name = "txtStdClass"
        Me.StdClassTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.StdClassTextBox.ReadOnly = True
        Me.StdClassTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.StdClassTextBox.SelectedText = ""
        Me.StdClassTextBox.SelectionLength = 0
        Me.StdClassTextBox.SelectionStart = 0
        Me.StdClassTextBox.ShortcutsEnabled = True
        Me.StdClassTextBox.Size = New System.Drawing.Size(298, 25)
        Me.StdClassTextBox.TabIndex = 1
        Me.StdClassTextBox.UseSelectable = True
        Me.StdClassTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.StdClassTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.StdClassTextBox.WordWrap = True
        '
        'SelectClassButton
        '
        Me.SelectClassButton.Location = New System.Drawing.Point(435, 73)
        Me.SelectClassButton.Name = "btnSelectClass"
        Me.SelectClassButton.Size = New System.Drawing.Size(46, 25)
        Me.SelectClassButton.TabIndex = 22
        Me.SelectClassButton.Text = "..."
        Me.SelectClassButton.UseSelectable = True
        '
        'ApiUrlLabel
        '
        Me.ApiUrlLabel.AutoSize = True
        Me.ApiUrlLabel.BackColor = System.Drawing.Color.Transparent
        Me.ApiUrlLabel.Location = New System.Drawing.Point(14, 107)
        Me.ApiUrlLabel.Name = "lblApiUrl"
        Me.ApiUrlLabel.Size = New System.Drawing.Size(79, 20)
        Me.ApiUrlLabel.TabIndex = 23
        Me.ApiUrlLabel.Tag = "85604"
        Me.ApiUrlLabel.Text = "请求地址："
        '
        'txtApiUrl
        '
        '
        '
        '
        Me.txtApiUrl.CustomButton.Image = Nothing
        Me.txtApiUrl.CustomButton.Location = New System.Drawing.Point(274, 1)
        Me.txtApiUrl.CustomButton.Name = ""
        Me.txtApiUrl.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtApiUrl.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtApiUrl.CustomButton.TabIndex = 1
        Me.txtApiUrl.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtApiUrl.CustomButton.UseSelectable = True
        Me.txtApiUrl.CustomButton.Visible = False
        Me.txtApiUrl.Lines = New String(-1) {}
        Me.txtApiUrl.Location = New System.Drawing.Point(131, 104)
        Me.txtApiUrl.MaxLength = 32767
        Me.txtApiUrl.Name = "txtApiUrl"
        Me.txtApiUrl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtApiUrl.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtApiUrl.SelectedText = ""
        Me.txtApiUrl.SelectionLength = 0
        Me.txtApiUrl.SelectionStart = 0
        Me.txtApiUrl.ShortcutsEnabled = True
        Me.txtApiUrl.Size = New System.Drawing.Size(298, 25)
        Me.txtApiUrl.TabIndex = 2
        Me.txtApiUrl.UseSelectable = True
        Me.txtApiUrl.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtApiUrl.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtApiUrl.WordWrap = True
        '
        'frmAdm_WebApi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(687, 625)
        Me.Controls.Add(Me.txtApiUrl)
        Me.Controls.Add(Me.ApiUrlLabel)
        Me.Controls.Add(Me.SelectClassButton)
        Me.Controls.Add(Me.StdClassTextBox)
        Me.Controls.Add(Me.DropDownClassLabel)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.chkOtherCanUpd)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SSTab1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Name = "frmAdm_WebApi"
        Me.Resizable = False
        Me.ShowInTaskbar = False
        Me.Tag = "85601"
        Me.Text = "定义WebApi"
        Me.pnlRequestTab.ResumeLayout(False)
        CType(Me.grdRequestTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRequestFld, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRequestData.ResumeLayout(False)
        Me.pnlRequestData.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResponseTabPage.ResumeLayout(False)
        Me.pnlResponseData.ResumeLayout(False)
        Me.pnlResponseData.PerformLayout()
        Me.pnlResponseTab.ResumeLayout(False)
        CType(Me.grdResponseTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdResponseFld, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AdvancedTabPage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents pnlRequestData As System.Windows.Forms.Panel
    Friend WithEvents DropDownClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents StdClassTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SelectClassButton As MetroFramework.Controls.MetroButton
    Friend WithEvents ResponseTabPage As System.Windows.Forms.TabPage
    Friend WithEvents ApiUrlLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents txtApiUrl As MetroFramework.Controls.MetroTextBox
    Private WithEvents grdRequestTab As ControlLibrary.MyGrid
    Friend WithEvents RequestFileLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents RequestPasteLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents txtFileNameRequest As MetroFramework.Controls.MetroTextBox
    Private WithEvents btnFileRequest As MetroFramework.Controls.MetroButton
    Friend WithEvents RequestRichBox As System.Windows.Forms.RichTextBox
    Private WithEvents btnRequestNext As MetroFramework.Controls.MetroButton
    Private WithEvents btnRequestPrev As MetroFramework.Controls.MetroButton
    Private WithEvents btnResponseNext As MetroFramework.Controls.MetroButton
    Private WithEvents btnResponsePrev As MetroFramework.Controls.MetroButton
    Private WithEvents pnlResponseData As System.Windows.Forms.Panel
    Friend WithEvents ResponseRichBox As System.Windows.Forms.RichTextBox
    Friend WithEvents ResponseFileLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents ResponsePasteLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents txtFileNameResponse As MetroFramework.Controls.MetroTextBox
    Private WithEvents btnFileResponse As MetroFramework.Controls.MetroButton
    Private WithEvents pnlResponseTab As System.Windows.Forms.Panel
    Private WithEvents grdResponseTab As ControlLibrary.MyGrid
    Private WithEvents grdResponseFld As ControlLibrary.MyGrid
    Friend WithEvents AdvancedTabPage As System.Windows.Forms.TabPage
    Private WithEvents chkDataSource As MetroFramework.Controls.MetroCheckBox
End Class
End Namespace
