Namespace ObtaTor
Partial Class frmAdm_WebApiNew
    Inherits ObtaTor.BaseDialogForm

#Region " Windows 窗体设计器生成的代码 "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle11 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle12 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle13 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle14 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle15 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle16 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle17 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle18 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle19 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle20 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MainTab = New System.Windows.Forms.TabControl()
        Me.Page1 = New System.Windows.Forms.TabPage()
        Me.AddParamButton = New MetroFramework.Controls.MetroButton()
        Me.OtherCanUpdateCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New MetroFramework.Controls.MetroLabel()
        Me.MethodCombo = New ControlLibrary.MyNoEditCbo()
        Me.SelectClassButton = New MetroFramework.Controls.MetroButton()
        Me.StdClassBox = New MetroFramework.Controls.MetroTextBox()
        Me.NameBox = New MetroFramework.Controls.MetroTextBox()
        Me.ApiUrlBox = New MetroFramework.Controls.MetroTextBox()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.CaptionLabel = New MetroFramework.Controls.MetroLabel()
        Me.Page2 = New System.Windows.Forms.TabPage()
        Me.RequestTabs = New System.Windows.Forms.TabControl()
        Me.RequestParamPage = New System.Windows.Forms.TabPage()
        Me.AddParamRowButton = New System.Windows.Forms.Button()
        Me.DeleteParamRowButton = New System.Windows.Forms.Button()
        Me.ParseRequestButton = New MetroFramework.Controls.MetroButton()
        Me.RequestSearchBox = New ControlLibrary.SearchBoxControl()
        Me.RequestGrid = New ControlLibrary.MyGrid()
        Me.RequestQueryPage = New System.Windows.Forms.TabPage()
        Me.AddQueryRowButton = New System.Windows.Forms.Button()
        Me.DeleteQueryRowButton = New System.Windows.Forms.Button()
        Me.RequestQueryGrid = New ControlLibrary.MyGrid()
        Me.Label7 = New MetroFramework.Controls.MetroLabel()
        Me.RequestHeadersPage = New System.Windows.Forms.TabPage()
        Me.AddHeaderRowButton = New System.Windows.Forms.Button()
        Me.DeleteHeaderRowButton = New System.Windows.Forms.Button()
        Me.RequestHeadersGrid = New ControlLibrary.MyGrid()
        Me.Label13 = New MetroFramework.Controls.MetroLabel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New MetroFramework.Controls.MetroLabel()
        Me.Page3 = New System.Windows.Forms.TabPage()
        Me.ResponseTabs = New System.Windows.Forms.TabControl()
        Me.ResponseJsonPage = New System.Windows.Forms.TabPage()
        Me.ResponseText = New System.Windows.Forms.RichTextBox()
        Me.ParseResponseButton = New MetroFramework.Controls.MetroButton()
        Me.Label11 = New MetroFramework.Controls.MetroLabel()
        Me.ResponseParamPage = New System.Windows.Forms.TabPage()
        Me.RespTabNameCombo = New ControlLibrary.MyNoEditCbo()
        Me.AddParamRespRowButton = New System.Windows.Forms.Button()
        Me.DeleteParamRespRowButton = New System.Windows.Forms.Button()
        Me.ResponseSearchBox = New ControlLibrary.SearchBoxControl()
        Me.DataSourceCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.ResponseGrid = New ControlLibrary.MyGrid()
        Me.Label12 = New MetroFramework.Controls.MetroLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label10 = New MetroFramework.Controls.MetroLabel()
        Me.Page4 = New System.Windows.Forms.TabPage()
        Me.DefinitionText = New System.Windows.Forms.RichTextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label14 = New MetroFramework.Controls.MetroLabel()
        Me.WizardBar = New ControlLibrary.MyWizardBar()
        Me.MainTab.SuspendLayout()
        Me.Page1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Page2.SuspendLayout()
        Me.RequestTabs.SuspendLayout()
        Me.RequestParamPage.SuspendLayout()
        CType(Me.RequestGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RequestQueryPage.SuspendLayout()
        CType(Me.RequestQueryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RequestHeadersPage.SuspendLayout()
        CType(Me.RequestHeadersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Page3.SuspendLayout()
        Me.ResponseTabs.SuspendLayout()
        Me.ResponseJsonPage.SuspendLayout()
        Me.ResponseParamPage.SuspendLayout()
        CType(Me.ResponseGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Page4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainTab
        '
        Me.MainTab.Controls.Add(Me.Page1)
        Me.MainTab.Controls.Add(Me.Page2)
        Me.MainTab.Controls.Add(Me.Page3)
        Me.MainTab.Controls.Add(Me.Page4)
        Me.MainTab.Location = New System.Drawing.Point(23, 42)
        Me.MainTab.Name = "tab"
        Me.MainTab.SelectedIndex = 0
        Me.MainTab.Size = New System.Drawing.Size(716, 424)
        Me.MainTab.TabIndex = 0
        '
        'Page1
        '
        Me.Page1.BackColor = System.Drawing.SystemColors.Control
        Me.Page1.Controls.Add(Me.AddParamButton)
        Me.Page1.Controls.Add(Me.OtherCanUpdateCheck)
        Me.Page1.Controls.Add(Me.Panel1)
        Me.Page1.Controls.Add(Me.MethodCombo)
        Me.Page1.Controls.Add(Me.SelectClassButton)
        Me.Page1.Controls.Add(Me.StdClassBox)
        Me.Page1.Controls.Add(Me.NameBox)
        Me.Page1.Controls.Add(Me.ApiUrlBox)
        Me.Page1.Controls.Add(Me.Label3)
        Me.Page1.Controls.Add(Me.Label2)
        Me.Page1.Controls.Add(Me.Label1)
        Me.Page1.Controls.Add(Me.Label4)
        Me.Page1.Controls.Add(Me.CaptionLabel)
        Me.Page1.Location = New System.Drawing.Point(4, 22)
        Me.Page1.Name = "TabPage1"
        Me.Page1.Padding = New System.Windows.Forms.Padding(3)
        Me.Page1.Size = New System.Drawing.Size(708, 398)
        Me.Page1.TabIndex = 0
        Me.Page1.Tag = "85652"
        Me.Page1.Text = "基本信息"
        '
        'AddParamButton
        '
        Me.AddParamButton.Location = New System.Drawing.Point(607, 99)
        Me.AddParamButton.Name = "btnAddPara"
        Me.AddParamButton.Size = New System.Drawing.Size(75, 25)
        Me.AddParamButton.TabIndex = 28
        Me.AddParamButton.Tag = "29458"
        Me.AddParamButton.Text = "插入变量"
        Me.AddParamButton.UseSelectable = True
        '
        'OtherCanUpdateCheck
        '
        Me.OtherCanUpdateCheck.BackColor = System.Drawing.Color.Transparent
        Me.OtherCanUpdateCheck.Checked = True
        Me.OtherCanUpdateCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OtherCanUpdateCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.OtherCanUpdateCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtherCanUpdateCheck.Location = New System.Drawing.Point(101, 285)
        Me.OtherCanUpdateCheck.Name = "chkOtherCanUpd"
        Me.OtherCanUpdateCheck.Size = New System.Drawing.Size(205, 18)
        Me.OtherCanUpdateCheck.TabIndex = 27
        Me.OtherCanUpdateCheck.Tag = "24012"
        Me.OtherCanUpdateCheck.Text = "允许其它设计者修改 24012"
        Me.OtherCanUpdateCheck.UseSelectable = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(-1, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 67)
        Me.Panel1.TabIndex = 26
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 22)
        Me.Label5.Name = "MetroLabel5"
        Me.Label5.Size = New System.Drawing.Size(629, 20)
        Me.Label5.TabIndex = 2
        Me.Label5.Tag = "85651"
        Me.Label5.Text = "WebApi描述第三方系统的开放接口，通过调用该接口，可实现Excel服务器系统与第三方系统的联动"
        '
        'MethodCombo
        '
        Me.MethodCombo.DisplayMember = "text"
        Me.MethodCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.MethodCombo.FormattingEnabled = True
        Me.MethodCombo.ItemData = Nothing
        Me.MethodCombo.ItemHeight = 22
        Me.MethodCombo.Items.AddRange(New Object() {"POST", "GET", "HEAD", "PUT", "DELETE", "OPTIONS", "TRACE", "CONNECT"})
        Me.MethodCombo.Location = New System.Drawing.Point(101, 158)
        Me.MethodCombo.Name = "cboMethod"
        Me.MethodCombo.Size = New System.Drawing.Size(316, 28)
        Me.MethodCombo.TabIndex = 25
        Me.MethodCombo.UseSelectable = True
        Me.MethodCombo.ValueMember = "item"
        '
        'SelectClassButton
        '
        Me.SelectClassButton.Location = New System.Drawing.Point(423, 242)
        Me.SelectClassButton.Name = "btnSelectClass"
        Me.SelectClassButton.Size = New System.Drawing.Size(46, 25)
        Me.SelectClassButton.TabIndex = 24
        Me.SelectClassButton.Text = "..."
        Me.SelectClassButton.UseSelectable = True
        '
        'StdClassBox
        '
        '
        '
        '
        Me.StdClassBox.CustomButton.Image = Nothing
        Me.StdClassBox.CustomButton.Location = New System.Drawing.Point(292, 1)
        Me.StdClassBox.CustomButton.Name = ""
        Me.StdClassBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.StdClassBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.StdClassBox.CustomButton.TabIndex = 1
        Me.StdClassBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.StdClassBox.CustomButton.UseSelectable = True
        Me.StdClassBox.CustomButton.Visible = False
        Me.StdClassBox.Lines = New String(-1) {}
        Me.StdClassBox.Location = New System.Drawing.Point(101, 242)
        Me.StdClassBox.MaxLength = 32767
        Me.StdClassBox.Name = "txtStdClass"
        Me.StdClassBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.StdClassBox.ReadOnly = True
        Me.StdClassBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.StdClassBox.SelectedText = ""
        Me.StdClassBox.SelectionLength = 0
        Me.StdClassBox.SelectionStart = 0
        Me.StdClassBox.ShortcutsEnabled = True
        Me.StdClassBox.Size = New System.Drawing.Size(316, 25)
        Me.StdClassBox.TabIndex = 23
        Me.StdClassBox.UseSelectable = True
        Me.StdClassBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.StdClassBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.StdClassBox.WordWrap = True
        '
        'NameBox
        '
        '
        '
        '
        Me.NameBox.CustomButton.Image = Nothing
        Me.NameBox.CustomButton.Location = New System.Drawing.Point(292, 1)
        Me.NameBox.CustomButton.Name = ""
        Me.NameBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.NameBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.NameBox.CustomButton.TabIndex = 1
        Me.NameBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.NameBox.CustomButton.UseSelectable = True
        Me.NameBox.CustomButton.Visible = False
        Me.NameBox.Lines = New String(-1) {}
        Me.NameBox.Location = New System.Drawing.Point(101, 201)
        Me.NameBox.MaxLength = 32767
        Me.NameBox.Name = "txtName"
        Me.NameBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NameBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NameBox.SelectedText = ""
        Me.NameBox.SelectionLength = 0
        Me.NameBox.SelectionStart = 0
        Me.NameBox.ShortcutsEnabled = True
        Me.NameBox.Size = New System.Drawing.Size(316, 25)
        Me.NameBox.TabIndex = 2
        Me.NameBox.UseSelectable = True
        Me.NameBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NameBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.NameBox.WordWrap = True
        '
        'ApiUrlBox
        '
        '
        '
        '
        Me.ApiUrlBox.CustomButton.Image = Nothing
        Me.ApiUrlBox.CustomButton.Location = New System.Drawing.Point(476, 1)
        Me.ApiUrlBox.CustomButton.Name = ""
        Me.ApiUrlBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.ApiUrlBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ApiUrlBox.CustomButton.TabIndex = 1
        Me.ApiUrlBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ApiUrlBox.CustomButton.UseSelectable = True
        Me.ApiUrlBox.CustomButton.Visible = False
        Me.ApiUrlBox.Lines = New String(-1) {}
        Me.ApiUrlBox.Location = New System.Drawing.Point(101, 99)
        Me.ApiUrlBox.MaxLength = 32767
        Me.ApiUrlBox.Name = "txtApiUrl"
        Me.ApiUrlBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ApiUrlBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ApiUrlBox.SelectedText = ""
        Me.ApiUrlBox.SelectionLength = 0
        Me.ApiUrlBox.SelectionStart = 0
        Me.ApiUrlBox.ShortcutsEnabled = True
        Me.ApiUrlBox.Size = New System.Drawing.Size(500, 25)
        Me.ApiUrlBox.TabIndex = 2
        Me.ApiUrlBox.UseSelectable = True
        Me.ApiUrlBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ApiUrlBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ApiUrlBox.WordWrap = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 244)
        Me.Label3.Name = "MetroLabel3"
        Me.Label3.Size = New System.Drawing.Size(89, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Tag = "85657"
        Me.Label3.Text = "分类"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 202)
        Me.Label2.Name = "MetroLabel2"
        Me.Label2.Size = New System.Drawing.Size(89, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "85614"
        Me.Label2.Text = "名称"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 162)
        Me.Label1.Name = "MetroLabel1"
        Me.Label1.Size = New System.Drawing.Size(89, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Tag = "85655"
        Me.Label1.Text = "调用方法"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(101, 127)
        Me.Label4.Name = "MetroLabel4"
        Me.Label4.Size = New System.Drawing.Size(195, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Tag = "85654"
        Me.Label4.Text = "是一个url，由第三方系统提供"
        '
        'CaptionLabel
        '
        Me.CaptionLabel.Location = New System.Drawing.Point(6, 101)
        Me.CaptionLabel.Name = "Label2"
        Me.CaptionLabel.Size = New System.Drawing.Size(89, 20)
        Me.CaptionLabel.TabIndex = 1
        Me.CaptionLabel.Tag = "85653"
        Me.CaptionLabel.Text = "接口地址"
        Me.CaptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Page2
        '
        Me.Page2.BackColor = System.Drawing.SystemColors.Control
        Me.Page2.Controls.Add(Me.RequestTabs)
        Me.Page2.Controls.Add(Me.Panel2)
        Me.Page2.Location = New System.Drawing.Point(4, 22)
        Me.Page2.Name = "TabPage2"
        Me.Page2.Padding = New System.Windows.Forms.Padding(3)
        Me.Page2.Size = New System.Drawing.Size(708, 398)
        Me.Page2.TabIndex = 1
        Me.Page2.Tag = "85658"
        Me.Page2.Text = "请求参数"
        '
        'RequestTabs
        '
        Me.RequestTabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RequestTabs.Controls.Add(Me.RequestParamPage)
        Me.RequestTabs.Controls.Add(Me.RequestQueryPage)
        Me.RequestTabs.Controls.Add(Me.RequestHeadersPage)
        Me.RequestTabs.Location = New System.Drawing.Point(6, 73)
        Me.RequestTabs.Name = "tabReq"
        Me.RequestTabs.SelectedIndex = 0
        Me.RequestTabs.Size = New System.Drawing.Size(696, 319)
        Me.RequestTabs.TabIndex = 31
        '
        'RequestParamPage
        '
        Me.RequestParamPage.Controls.Add(Me.AddParamRowButton)
        Me.RequestParamPage.Controls.Add(Me.DeleteParamRowButton)
        Me.RequestParamPage.Controls.Add(Me.ParseRequestButton)
        Me.RequestParamPage.Controls.Add(Me.RequestSearchBox)
        Me.RequestParamPage.Controls.Add(Me.RequestGrid)
        Me.RequestParamPage.Location = New System.Drawing.Point(4, 22)
        Me.RequestParamPage.Name = "tpgReqParam"
        Me.RequestParamPage.Padding = New System.Windows.Forms.Padding(3)
        Me.RequestParamPage.Size = New System.Drawing.Size(688, 293)
        Me.RequestParamPage.TabIndex = 1
        Me.RequestParamPage.Tag = "85685"
        Me.RequestParamPage.Text = "Body参数"
        Me.RequestParamPage.UseVisualStyleBackColor = True
        '
        'AddParamRowButton
        '
        Me.AddParamRowButton.Location = New System.Drawing.Point(229, 8)
        Me.AddParamRowButton.Name = "btnAddRowParam"
        Me.AddParamRowButton.Size = New System.Drawing.Size(22, 22)
        Me.AddParamRowButton.TabIndex = 39
        Me.AddParamRowButton.Text = "+"
        Me.AddParamRowButton.UseVisualStyleBackColor = True
        '
        'DeleteParamRowButton
        '
        Me.DeleteParamRowButton.Location = New System.Drawing.Point(253, 8)
        Me.DeleteParamRowButton.Name = "btnDelRowParam"
        Me.DeleteParamRowButton.Size = New System.Drawing.Size(22, 22)
        Me.DeleteParamRowButton.TabIndex = 38
        Me.DeleteParamRowButton.Text = "-"
        Me.DeleteParamRowButton.UseVisualStyleBackColor = True
        '
        'ParseRequestButton
        '
        Me.ParseRequestButton.BackColor = System.Drawing.SystemColors.Control
        Me.ParseRequestButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ParseRequestButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ParseRequestButton.Location = New System.Drawing.Point(6, 6)
        Me.ParseRequestButton.Name = "btnParseRequest"
        Me.ParseRequestButton.Size = New System.Drawing.Size(217, 25)
        Me.ParseRequestButton.TabIndex = 35
        Me.ParseRequestButton.Tag = "85683"
        Me.ParseRequestButton.Text = "根据接口文档自动识别..."
        Me.ParseRequestButton.UseSelectable = True
        '
        'RequestSearchBox
        '
        Me.RequestSearchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RequestSearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.RequestSearchBox.BackColor = System.Drawing.SystemColors.Control
        Me.RequestSearchBox.CanCollopse = False
        Me.RequestSearchBox.CanUpDownWhenNoResult = False
        Me.RequestSearchBox.CircularSearch = True
        Me.RequestSearchBox.Collopsed = False
        Me.RequestSearchBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.RequestSearchBox.Grid = Nothing
        Me.RequestSearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RequestSearchBox.Location = New System.Drawing.Point(337, 8)
        Me.RequestSearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.RequestSearchBox.Name = "SearchBoxReq"
        Me.RequestSearchBox.SearchTxtContent = ""
        Me.RequestSearchBox.SelectedIndex = 1
        Me.RequestSearchBox.Size = New System.Drawing.Size(345, 23)
        Me.RequestSearchBox.TabIndex = 34
        '
        'RequestGrid
        '
        Me.RequestGrid.AllowUserToAddRows = False
        Me.RequestGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.RequestGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.RequestGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RequestGrid.AutoSort = True
        Me.RequestGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.RequestGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RequestGrid.ChkMultiSelect = False
        Me.RequestGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.RequestGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.RequestGrid.ColumnHeadersHeight = 30
        Me.RequestGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RequestGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.RequestGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.RequestGrid.GridColor = System.Drawing.SystemColors.Control
        Me.RequestGrid.ImageValue = Nothing
        Me.RequestGrid.Location = New System.Drawing.Point(6, 37)
        Me.RequestGrid.MultiSelect = False
        Me.RequestGrid.MultiSelectChecked = False
        Me.RequestGrid.Name = "grdRequest"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.RequestGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.RequestGrid.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.RequestGrid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.RequestGrid.RowTemplate.Height = 23
        Me.RequestGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RequestGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RequestGrid.Size = New System.Drawing.Size(676, 250)
        Me.RequestGrid.TabIndex = 31
        Me.RequestGrid.Value = Nothing
        Me.RequestGrid.ValueIsIcon = False
        '
        'RequestQueryPage
        '
        Me.RequestQueryPage.Controls.Add(Me.AddQueryRowButton)
        Me.RequestQueryPage.Controls.Add(Me.DeleteQueryRowButton)
        Me.RequestQueryPage.Controls.Add(Me.RequestQueryGrid)
        Me.RequestQueryPage.Controls.Add(Me.Label7)
        Me.RequestQueryPage.Location = New System.Drawing.Point(4, 22)
        Me.RequestQueryPage.Name = "tpgReqQuery"
        Me.RequestQueryPage.Padding = New System.Windows.Forms.Padding(3)
        Me.RequestQueryPage.Size = New System.Drawing.Size(688, 293)
        Me.RequestQueryPage.TabIndex = 3
        Me.RequestQueryPage.Tag = "85684"
        Me.RequestQueryPage.Text = "Query参数"
        Me.RequestQueryPage.UseVisualStyleBackColor = True
        '
        'AddQueryRowButton
        '
        Me.AddQueryRowButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddQueryRowButton.Location = New System.Drawing.Point(636, 3)
        Me.AddQueryRowButton.Name = "btnAddRowQuery"
        Me.AddQueryRowButton.Size = New System.Drawing.Size(22, 22)
        Me.AddQueryRowButton.TabIndex = 41
        Me.AddQueryRowButton.Text = "+"
        Me.AddQueryRowButton.UseVisualStyleBackColor = True
        '
        'DeleteQueryRowButton
        '
        Me.DeleteQueryRowButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteQueryRowButton.Location = New System.Drawing.Point(660, 3)
        Me.DeleteQueryRowButton.Name = "btnDelRowQuery"
        Me.DeleteQueryRowButton.Size = New System.Drawing.Size(22, 22)
        Me.DeleteQueryRowButton.TabIndex = 40
        Me.DeleteQueryRowButton.Text = "-"
        Me.DeleteQueryRowButton.UseVisualStyleBackColor = True
        '
        'RequestQueryGrid
        '
        Me.RequestQueryGrid.AllowUserToAddRows = False
        Me.RequestQueryGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.RequestQueryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.RequestQueryGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RequestQueryGrid.AutoSort = True
        Me.RequestQueryGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.RequestQueryGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RequestQueryGrid.ChkMultiSelect = False
        Me.RequestQueryGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.RequestQueryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.RequestQueryGrid.ColumnHeadersHeight = 30
        Me.RequestQueryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RequestQueryGrid.DefaultCellStyle = DataGridViewCellStyle8
        Me.RequestQueryGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.RequestQueryGrid.GridColor = System.Drawing.SystemColors.Control
        Me.RequestQueryGrid.ImageValue = Nothing
        Me.RequestQueryGrid.Location = New System.Drawing.Point(6, 26)
        Me.RequestQueryGrid.MultiSelect = False
        Me.RequestQueryGrid.MultiSelectChecked = False
        Me.RequestQueryGrid.Name = "grdRequestQuery"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.RequestQueryGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.RequestQueryGrid.RowHeadersWidth = 30
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        Me.RequestQueryGrid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.RequestQueryGrid.RowTemplate.Height = 23
        Me.RequestQueryGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RequestQueryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RequestQueryGrid.Size = New System.Drawing.Size(676, 261)
        Me.RequestQueryGrid.TabIndex = 39
        Me.RequestQueryGrid.Value = Nothing
        Me.RequestQueryGrid.ValueIsIcon = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 3)
        Me.Label7.Name = "MetroLabel7"
        Me.Label7.Size = New System.Drawing.Size(387, 20)
        Me.Label7.TabIndex = 38
        Me.Label7.Tag = "85686"
        Me.Label7.Text = "点击右侧【+】或【-】增减Query参数，别忘了选择参数类型"
        '
        'RequestHeadersPage
        '
        Me.RequestHeadersPage.Controls.Add(Me.AddHeaderRowButton)
        Me.RequestHeadersPage.Controls.Add(Me.DeleteHeaderRowButton)
        Me.RequestHeadersPage.Controls.Add(Me.RequestHeadersGrid)
        Me.RequestHeadersPage.Controls.Add(Me.Label13)
        Me.RequestHeadersPage.Location = New System.Drawing.Point(4, 22)
        Me.RequestHeadersPage.Name = "tpgReqHeaders"
        Me.RequestHeadersPage.Padding = New System.Windows.Forms.Padding(3)
        Me.RequestHeadersPage.Size = New System.Drawing.Size(688, 293)
        Me.RequestHeadersPage.TabIndex = 2
        Me.RequestHeadersPage.Tag = ""
        Me.RequestHeadersPage.Text = "Headers"
        Me.RequestHeadersPage.UseVisualStyleBackColor = True
        '
        'AddHeaderRowButton
        '
        Me.AddHeaderRowButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddHeaderRowButton.Location = New System.Drawing.Point(636, 3)
        Me.AddHeaderRowButton.Name = "btnAddRowHeaders"
        Me.AddHeaderRowButton.Size = New System.Drawing.Size(22, 22)
        Me.AddHeaderRowButton.TabIndex = 37
        Me.AddHeaderRowButton.Text = "+"
        Me.AddHeaderRowButton.UseVisualStyleBackColor = True
        '
        'DeleteHeaderRowButton
        '
        Me.DeleteHeaderRowButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteHeaderRowButton.Location = New System.Drawing.Point(660, 3)
        Me.DeleteHeaderRowButton.Name = "btnDelRowHeaders"
        Me.DeleteHeaderRowButton.Size = New System.Drawing.Size(22, 22)
        Me.DeleteHeaderRowButton.TabIndex = 36
        Me.DeleteHeaderRowButton.Text = "-"
        Me.DeleteHeaderRowButton.UseVisualStyleBackColor = True
        '
        'RequestHeadersGrid
        '
        Me.RequestHeadersGrid.AllowUserToAddRows = False
        Me.RequestHeadersGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.RequestHeadersGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.RequestHeadersGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RequestHeadersGrid.AutoSort = True
        Me.RequestHeadersGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.RequestHeadersGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RequestHeadersGrid.ChkMultiSelect = False
        Me.RequestHeadersGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.RequestHeadersGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.RequestHeadersGrid.ColumnHeadersHeight = 30
        Me.RequestHeadersGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RequestHeadersGrid.DefaultCellStyle = DataGridViewCellStyle13
        Me.RequestHeadersGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.RequestHeadersGrid.GridColor = System.Drawing.SystemColors.Control
        Me.RequestHeadersGrid.ImageValue = Nothing
        Me.RequestHeadersGrid.Location = New System.Drawing.Point(6, 26)
        Me.RequestHeadersGrid.MultiSelect = False
        Me.RequestHeadersGrid.MultiSelectChecked = False
        Me.RequestHeadersGrid.Name = "grdRequestHeaders"
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.RequestHeadersGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.RequestHeadersGrid.RowHeadersWidth = 30
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        Me.RequestHeadersGrid.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.RequestHeadersGrid.RowTemplate.Height = 23
        Me.RequestHeadersGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RequestHeadersGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RequestHeadersGrid.Size = New System.Drawing.Size(676, 261)
        Me.RequestHeadersGrid.TabIndex = 35
        Me.RequestHeadersGrid.Value = Nothing
        Me.RequestHeadersGrid.ValueIsIcon = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 3)
        Me.Label13.Name = "MetroLabel13"
        Me.Label13.Size = New System.Drawing.Size(374, 20)
        Me.Label13.TabIndex = 34
        Me.Label13.Tag = "85687"
        Me.Label13.Text = "点击右侧【+】或【-】增减Headers，别忘了选择参数类型"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(-1, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(710, 67)
        Me.Panel2.TabIndex = 27
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 22)
        Me.Label6.Name = "MetroLabel6"
        Me.Label6.Size = New System.Drawing.Size(247, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Tag = "85659"
        Me.Label6.Text = "设置需要传递给第三方接口的请求参数"
        '
        'Page3
        '
        Me.Page3.BackColor = System.Drawing.SystemColors.Control
        Me.Page3.Controls.Add(Me.ResponseTabs)
        Me.Page3.Controls.Add(Me.Panel3)
        Me.Page3.Location = New System.Drawing.Point(4, 22)
        Me.Page3.Name = "TabPage3"
        Me.Page3.Padding = New System.Windows.Forms.Padding(3)
        Me.Page3.Size = New System.Drawing.Size(708, 398)
        Me.Page3.TabIndex = 2
        Me.Page3.Tag = "85666"
        Me.Page3.Text = "返回参数"
        '
        'ResponseTabs
        '
        Me.ResponseTabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResponseTabs.Controls.Add(Me.ResponseJsonPage)
        Me.ResponseTabs.Controls.Add(Me.ResponseParamPage)
        Me.ResponseTabs.Location = New System.Drawing.Point(6, 73)
        Me.ResponseTabs.Name = "tabRes"
        Me.ResponseTabs.SelectedIndex = 0
        Me.ResponseTabs.Size = New System.Drawing.Size(696, 319)
        Me.ResponseTabs.TabIndex = 32
        '
        'ResponseJsonPage
        '
        Me.ResponseJsonPage.Controls.Add(Me.ResponseText)
        Me.ResponseJsonPage.Controls.Add(Me.ParseResponseButton)
        Me.ResponseJsonPage.Controls.Add(Me.Label11)
        Me.ResponseJsonPage.Location = New System.Drawing.Point(4, 22)
        Me.ResponseJsonPage.Name = "tpgResJson"
        Me.ResponseJsonPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ResponseJsonPage.Size = New System.Drawing.Size(688, 293)
        Me.ResponseJsonPage.TabIndex = 0
        Me.ResponseJsonPage.Tag = "85690"
        Me.ResponseJsonPage.Text = "返回参数示例"
        Me.ResponseJsonPage.UseVisualStyleBackColor = True
        '
        'ResponseText
        '
        Me.ResponseText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResponseText.Location = New System.Drawing.Point(6, 62)
        Me.ResponseText.Name = "rtxResponse"
        Me.ResponseText.Size = New System.Drawing.Size(676, 225)
        Me.ResponseText.TabIndex = 31
        Me.ResponseText.Text = ""
        '
        'ParseResponseButton
        '
        Me.ParseResponseButton.BackColor = System.Drawing.SystemColors.Control
        Me.ParseResponseButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.ParseResponseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ParseResponseButton.Location = New System.Drawing.Point(6, 31)
        Me.ParseResponseButton.Name = "btnParseResponse"
        Me.ParseResponseButton.Size = New System.Drawing.Size(75, 25)
        Me.ParseResponseButton.TabIndex = 30
        Me.ParseResponseButton.Tag = "85689"
        Me.ParseResponseButton.Text = "自动识别"
        Me.ParseResponseButton.UseSelectable = True
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 8)
        Me.Label11.Name = "MetroLabel11"
        Me.Label11.Size = New System.Drawing.Size(675, 20)
        Me.Label11.TabIndex = 29
        Me.Label11.Tag = "85688"
        Me.Label11.Text = "查看接口文档，如果其中包含JSON格式的返回结果示例，将其拷贝粘贴到下面区域，然后点击【自动识别】"
        '
        'ResponseParamPage
        '
        Me.ResponseParamPage.Controls.Add(Me.RespTabNameCombo)
        Me.ResponseParamPage.Controls.Add(Me.AddParamRespRowButton)
        Me.ResponseParamPage.Controls.Add(Me.DeleteParamRespRowButton)
        Me.ResponseParamPage.Controls.Add(Me.ResponseSearchBox)
        Me.ResponseParamPage.Controls.Add(Me.DataSourceCheck)
        Me.ResponseParamPage.Controls.Add(Me.ResponseGrid)
        Me.ResponseParamPage.Controls.Add(Me.Label12)
        Me.ResponseParamPage.Location = New System.Drawing.Point(4, 22)
        Me.ResponseParamPage.Name = "tpgResParam"
        Me.ResponseParamPage.Padding = New System.Windows.Forms.Padding(3)
        Me.ResponseParamPage.Size = New System.Drawing.Size(688, 293)
        Me.ResponseParamPage.TabIndex = 1
        Me.ResponseParamPage.Tag = "85664"
        Me.ResponseParamPage.Text = "参数集"
        Me.ResponseParamPage.UseVisualStyleBackColor = True
        '
        'RespTabNameCombo
        '
        Me.RespTabNameCombo.DisplayMember = "text"
        Me.RespTabNameCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RespTabNameCombo.FormattingEnabled = True
        Me.RespTabNameCombo.ItemData = Nothing
        Me.RespTabNameCombo.ItemHeight = 22
        Me.RespTabNameCombo.Location = New System.Drawing.Point(63, 3)
        Me.RespTabNameCombo.Name = "cboRespTabName"
        Me.RespTabNameCombo.Size = New System.Drawing.Size(183, 28)
        Me.RespTabNameCombo.TabIndex = 42
        Me.RespTabNameCombo.UseSelectable = True
        Me.RespTabNameCombo.ValueMember = "item"
        '
        'AddParamRespRowButton
        '
        Me.AddParamRespRowButton.Location = New System.Drawing.Point(252, 6)
        Me.AddParamRespRowButton.Name = "btnAddRowParamResp"
        Me.AddParamRespRowButton.Size = New System.Drawing.Size(22, 22)
        Me.AddParamRespRowButton.TabIndex = 41
        Me.AddParamRespRowButton.Text = "+"
        Me.AddParamRespRowButton.UseVisualStyleBackColor = True
        '
        'DeleteParamRespRowButton
        '
        Me.DeleteParamRespRowButton.Location = New System.Drawing.Point(280, 6)
        Me.DeleteParamRespRowButton.Name = "btnDelRowParamResp"
        Me.DeleteParamRespRowButton.Size = New System.Drawing.Size(22, 22)
        Me.DeleteParamRespRowButton.TabIndex = 40
        Me.DeleteParamRespRowButton.Text = "-"
        Me.DeleteParamRespRowButton.UseVisualStyleBackColor = True
        '
        'ResponseSearchBox
        '
        Me.ResponseSearchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResponseSearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ResponseSearchBox.BackColor = System.Drawing.SystemColors.Control
        Me.ResponseSearchBox.CanCollopse = False
        Me.ResponseSearchBox.CanUpDownWhenNoResult = False
        Me.ResponseSearchBox.CircularSearch = True
        Me.ResponseSearchBox.Collopsed = False
        Me.ResponseSearchBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ResponseSearchBox.Grid = Nothing
        Me.ResponseSearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ResponseSearchBox.Location = New System.Drawing.Point(337, 8)
        Me.ResponseSearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ResponseSearchBox.Name = "SearchBoxResp"
        Me.ResponseSearchBox.SearchTxtContent = ""
        Me.ResponseSearchBox.SelectedIndex = 1
        Me.ResponseSearchBox.Size = New System.Drawing.Size(345, 23)
        Me.ResponseSearchBox.TabIndex = 33
        '
        'DataSourceCheck
        '
        Me.DataSourceCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataSourceCheck.AutoSize = True
        Me.DataSourceCheck.BackColor = System.Drawing.Color.Transparent
        Me.DataSourceCheck.Checked = True
        Me.DataSourceCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DataSourceCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.DataSourceCheck.FontSize = MetroFramework.MetroCheckBoxSize.Medium
        Me.DataSourceCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DataSourceCheck.Location = New System.Drawing.Point(6, 267)
        Me.DataSourceCheck.Name = "chkDataSource"
        Me.DataSourceCheck.Size = New System.Drawing.Size(459, 20)
        Me.DataSourceCheck.TabIndex = 32
        Me.DataSourceCheck.Tag = "85670"
        Me.DataSourceCheck.Text = "返回参数存入数据库，每个子集都会创建成一个数据表，表名为子集名"
        Me.DataSourceCheck.UseSelectable = True
        '
        'ResponseGrid
        '
        Me.ResponseGrid.AllowUserToAddRows = False
        Me.ResponseGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.ResponseGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.ResponseGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResponseGrid.AutoSort = True
        Me.ResponseGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ResponseGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ResponseGrid.ChkMultiSelect = False
        Me.ResponseGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.ResponseGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.ResponseGrid.ColumnHeadersHeight = 30
        Me.ResponseGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ResponseGrid.DefaultCellStyle = DataGridViewCellStyle18
        Me.ResponseGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.ResponseGrid.GridColor = System.Drawing.SystemColors.Control
        Me.ResponseGrid.ImageValue = Nothing
        Me.ResponseGrid.Location = New System.Drawing.Point(6, 37)
        Me.ResponseGrid.MultiSelect = False
        Me.ResponseGrid.MultiSelectChecked = False
        Me.ResponseGrid.Name = "grdResponse"
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle19.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.ResponseGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.ResponseGrid.RowHeadersWidth = 30
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        Me.ResponseGrid.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.ResponseGrid.RowTemplate.Height = 23
        Me.ResponseGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ResponseGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ResponseGrid.Size = New System.Drawing.Size(676, 224)
        Me.ResponseGrid.TabIndex = 31
        Me.ResponseGrid.Value = Nothing
        Me.ResponseGrid.ValueIsIcon = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 6)
        Me.Label12.Name = "MetroLabel12"
        Me.Label12.Size = New System.Drawing.Size(51, 20)
        Me.Label12.TabIndex = 30
        Me.Label12.Tag = "85691"
        Me.Label12.Text = "子集："
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.SystemColors.Window
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Location = New System.Drawing.Point(-1, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(710, 67)
        Me.Panel3.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 22)
        Me.Label10.Name = "MetroLabel10"
        Me.Label10.Size = New System.Drawing.Size(219, 20)
        Me.Label10.TabIndex = 2
        Me.Label10.Tag = "85667"
        Me.Label10.Text = "设置从第三方接口获得的返回参数"
        '
        'Page4
        '
        Me.Page4.BackColor = System.Drawing.SystemColors.Control
        Me.Page4.Controls.Add(Me.DefinitionText)
        Me.Page4.Controls.Add(Me.Panel4)
        Me.Page4.Location = New System.Drawing.Point(4, 22)
        Me.Page4.Name = "TabPage4"
        Me.Page4.Padding = New System.Windows.Forms.Padding(3)
        Me.Page4.Size = New System.Drawing.Size(708, 398)
        Me.Page4.TabIndex = 3
        Me.Page4.Tag = "85656"
        Me.Page4.Text = "完整定义"
        '
        'DefinitionText
        '
        Me.DefinitionText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DefinitionText.Location = New System.Drawing.Point(6, 73)
        Me.DefinitionText.Name = "rtxDef"
        Me.DefinitionText.ReadOnly = True
        Me.DefinitionText.Size = New System.Drawing.Size(696, 319)
        Me.DefinitionText.TabIndex = 32
        Me.DefinitionText.Text = ""
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.SystemColors.Window
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Location = New System.Drawing.Point(-1, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(710, 67)
        Me.Panel4.TabIndex = 29
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 22)
        Me.Label14.Name = "MetroLabel14"
        Me.Label14.Size = New System.Drawing.Size(629, 20)
        Me.Label14.TabIndex = 2
        Me.Label14.Tag = "85651"
        Me.Label14.Text = "WebApi描述第三方系统的开放接口，通过调用该接口，可实现Excel服务器系统与第三方系统的联动"
        '
        'WizardBar
        '
        Me.WizardBar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WizardBar.Location = New System.Drawing.Point(1, 30)
        Me.WizardBar.Name = "wizardBar"
        Me.WizardBar.Size = New System.Drawing.Size(795, 483)
        Me.WizardBar.TabIndex = 1
        '
        'frmAdm_WebApiNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(797, 514)
        Me.Controls.Add(Me.MainTab)
        Me.Controls.Add(Me.WizardBar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmAdm_WebApiNew"
        Me.Resizable = False
        Me.ShowInTaskbar = False
        Me.Tag = "85601"
        Me.Text = "定义WebApi"
        Me.MainTab.ResumeLayout(False)
        Me.Page1.ResumeLayout(False)
        Me.Page1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Page2.ResumeLayout(False)
        Me.RequestTabs.ResumeLayout(False)
        Me.RequestParamPage.ResumeLayout(False)
        CType(Me.RequestGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RequestQueryPage.ResumeLayout(False)
        Me.RequestQueryPage.PerformLayout()
        CType(Me.RequestQueryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RequestHeadersPage.ResumeLayout(False)
        Me.RequestHeadersPage.PerformLayout()
        CType(Me.RequestHeadersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Page3.ResumeLayout(False)
        Me.ResponseTabs.ResumeLayout(False)
        Me.ResponseJsonPage.ResumeLayout(False)
        Me.ResponseJsonPage.PerformLayout()
        Me.ResponseParamPage.ResumeLayout(False)
        Me.ResponseParamPage.PerformLayout()
        CType(Me.ResponseGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Page4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
End Namespace
