Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class DataFormatDialog
    Inherits ObtaTor.BaseDialogForm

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.NumeralTab = New System.Windows.Forms.TabPage()
        Me.tvClass = New ControlLibrary.MyTree()
        Me.SampleGroup = New ControlLibrary.MyGroupBox(Me.components)
        Me.SampleLabel = New MetroFramework.Controls.MetroLabel()
        Me.CategoryLabel = New MetroFramework.Controls.MetroLabel()
        Me.DatePanel = New System.Windows.Forms.Panel()
        Me.tvDateTimeType = New ControlLibrary.MyTree()
        Me.TypeLabel = New MetroFramework.Controls.MetroLabel()
        Me.tvTimeType = New ControlLibrary.MyTree()
        Me.CustomPanel = New System.Windows.Forms.Panel()
        Me.CustomNoteLabel = New MetroFramework.Controls.MetroLabel()
        Me.CustomList = New System.Windows.Forms.ListBox()
        Me.CustomText = New MetroFramework.Controls.MetroTextBox()
        Me.CustomTypeLabel = New MetroFramework.Controls.MetroLabel()
        Me.NumeralPanel = New System.Windows.Forms.Panel()
        Me.ThousandCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.DigitsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.DecimalsLabel = New MetroFramework.Controls.MetroLabel()
        Me.tvNegative = New ControlLibrary.MyTree()
        Me.NegativeLabel = New MetroFramework.Controls.MetroLabel()
        Me.AlignTab = New System.Windows.Forms.TabPage()
        Me.AlignGroup = New ControlLibrary.MyGroupBox(Me.components)
        Me.cboAlign = New ControlLibrary.MyNoEditCbo()
        Me.HorizontalAlignLabel = New MetroFramework.Controls.MetroLabel()
        Me.FontTab = New System.Windows.Forms.TabPage()
        Me.cboTxtFont = New ControlLibrary.MyNoEditCbo()
        Me.TextColorCombo = New System.Windows.Forms.ComboBox()
        Me.TextColorLabel = New MetroFramework.Controls.MetroLabel()
        Me.GlyphLabel = New MetroFramework.Controls.MetroLabel()
        Me.FillTab = New System.Windows.Forms.TabPage()
        Me.BgColorCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.BgColorCombo = New System.Windows.Forms.ComboBox()
        Me.ConditionTab = New System.Windows.Forms.TabPage()
        Me.cmdDel = New MetroFramework.Controls.MetroButton()
        Me.cmdAdd = New MetroFramework.Controls.MetroButton()
        Me.DownButton = New MetroFramework.Controls.MetroButton()
        Me.UpButton = New MetroFramework.Controls.MetroButton()
        Me.grd = New ControlLibrary.MyGrid()
        Me.ConditionCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.ColorPicker = New System.Windows.Forms.ColorDialog()
        Me.ApplyStdCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.MainTabs.SuspendLayout()
        Me.NumeralTab.SuspendLayout()
        Me.SampleGroup.SuspendLayout()
        Me.DatePanel.SuspendLayout()
        Me.CustomPanel.SuspendLayout()
        Me.NumeralPanel.SuspendLayout()
        CType(Me.DigitsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AlignTab.SuspendLayout()
        Me.AlignGroup.SuspendLayout()
        Me.FontTab.SuspendLayout()
        Me.FillTab.SuspendLayout()
        Me.ConditionTab.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.NumeralTab)
        Me.MainTabs.Controls.Add(Me.AlignTab)
        Me.MainTabs.Controls.Add(Me.FontTab)
        Me.MainTabs.Controls.Add(Me.FillTab)
        Me.MainTabs.Controls.Add(Me.ConditionTab)
        Me.MainTabs.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.MainTabs.Location = New System.Drawing.Point(11, 44)
        Me.MainTabs.Name = "TabControl1"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(598, 349)
        Me.MainTabs.TabIndex = 0
        '
        'NumeralTab
        '
        Me.NumeralTab.BackColor = System.Drawing.SystemColors.Window
        Me.NumeralTab.Controls.Add(Me.tvClass)
        Me.NumeralTab.Controls.Add(Me.SampleGroup)
        Me.NumeralTab.Controls.Add(Me.CategoryLabel)
        Me.NumeralTab.Controls.Add(Me.DatePanel)
        Me.NumeralTab.Controls.Add(Me.CustomPanel)
        Me.NumeralTab.Controls.Add(Me.NumeralPanel)
        Me.NumeralTab.Location = New System.Drawing.Point(4, 26)
        Me.NumeralTab.Name = "tpgNumeral"
        Me.NumeralTab.Padding = New System.Windows.Forms.Padding(3)
        Me.NumeralTab.Size = New System.Drawing.Size(590, 319)
        Me.NumeralTab.TabIndex = 0
        Me.NumeralTab.Tag = "60801"
        Me.NumeralTab.Text = "数字"
        '
        'tvClass
        '
        Me.tvClass.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvClass.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvClass.FullRowSelect = True
        Me.tvClass.HideSelection = False
        Me.tvClass.HotTracking = True
        Me.tvClass.ItemHeight = 23
        Me.tvClass.LeafOnly = False
        Me.tvClass.Location = New System.Drawing.Point(3, 28)
        Me.tvClass.MultiSelect = False
        Me.tvClass.Name = "tvClass"
        Me.tvClass.NeedDrawNodeCustom = False
        Me.tvClass.ShowLines = False
        Me.tvClass.Size = New System.Drawing.Size(159, 285)
        Me.tvClass.TabIndex = 1
        '
        'SampleGroup
        '
        Me.SampleGroup.BackColor = System.Drawing.SystemColors.Window
        Me.SampleGroup.Controls.Add(Me.SampleLabel)
        Me.SampleGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SampleGroup.Location = New System.Drawing.Point(168, 20)
        Me.SampleGroup.Name = "GroupBox1"
        Me.SampleGroup.Size = New System.Drawing.Size(416, 44)
        Me.SampleGroup.TabIndex = 3
        Me.SampleGroup.TabStop = False
        Me.SampleGroup.Tag = "60803"
        Me.SampleGroup.Text = "示例"
        '
        'SampleLabel
        '
        Me.SampleLabel.AutoSize = True
        Me.SampleLabel.Location = New System.Drawing.Point(7, 20)
        Me.SampleLabel.Name = "lblSample"
        Me.SampleLabel.Size = New System.Drawing.Size(36, 20)
        Me.SampleLabel.TabIndex = 0
        Me.SampleLabel.Text = "1.00"
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = True
        Me.CategoryLabel.Location = New System.Drawing.Point(6, 7)
        Me.CategoryLabel.Name = "Label1"
        Me.CategoryLabel.Size = New System.Drawing.Size(51, 20)
        Me.CategoryLabel.TabIndex = 2
        Me.CategoryLabel.Tag = "60802"
        Me.CategoryLabel.Text = "分类："
        '
        'DatePanel
        '
        Me.DatePanel.Controls.Add(Me.tvDateTimeType)
        Me.DatePanel.Controls.Add(Me.TypeLabel)
        Me.DatePanel.Controls.Add(Me.tvTimeType)
        Me.DatePanel.Location = New System.Drawing.Point(168, 68)
        Me.DatePanel.Name = "pnlDate"
        Me.DatePanel.Size = New System.Drawing.Size(416, 245)
        Me.DatePanel.TabIndex = 6
        '
        'tvDateTimeType
        '
        Me.tvDateTimeType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvDateTimeType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvDateTimeType.FullRowSelect = True
        Me.tvDateTimeType.HideSelection = False
        Me.tvDateTimeType.HotTracking = True
        Me.tvDateTimeType.ItemHeight = 23
        Me.tvDateTimeType.LeafOnly = False
        Me.tvDateTimeType.Location = New System.Drawing.Point(3, 35)
        Me.tvDateTimeType.MultiSelect = False
        Me.tvDateTimeType.Name = "tvDateTimeType"
        Me.tvDateTimeType.NeedDrawNodeCustom = False
        Me.tvDateTimeType.ShowLines = False
        Me.tvDateTimeType.Size = New System.Drawing.Size(410, 210)
        Me.tvDateTimeType.TabIndex = 1
        '
        'TypeLabel
        '
        Me.TypeLabel.AutoSize = True
        Me.TypeLabel.Location = New System.Drawing.Point(3, 12)
        Me.TypeLabel.Name = "Label4"
        Me.TypeLabel.Size = New System.Drawing.Size(51, 20)
        Me.TypeLabel.TabIndex = 2
        Me.TypeLabel.Tag = "60804"
        Me.TypeLabel.Text = "类型："
        '
        'tvTimeType
        '
        Me.tvTimeType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvTimeType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvTimeType.FullRowSelect = True
        Me.tvTimeType.HideSelection = False
        Me.tvTimeType.HotTracking = True
        Me.tvTimeType.ItemHeight = 23
        Me.tvTimeType.LeafOnly = False
        Me.tvTimeType.Location = New System.Drawing.Point(3, 35)
        Me.tvTimeType.MultiSelect = False
        Me.tvTimeType.Name = "tvTimeType"
        Me.tvTimeType.NeedDrawNodeCustom = False
        Me.tvTimeType.ShowLines = False
        Me.tvTimeType.Size = New System.Drawing.Size(410, 210)
        Me.tvTimeType.TabIndex = 3
        '
        'CustomPanel
        '
        Me.CustomPanel.Controls.Add(Me.CustomNoteLabel)
        Me.CustomPanel.Controls.Add(Me.CustomList)
        Me.CustomPanel.Controls.Add(Me.CustomText)
        Me.CustomPanel.Controls.Add(Me.CustomTypeLabel)
        Me.CustomPanel.Location = New System.Drawing.Point(168, 68)
        Me.CustomPanel.Name = "pnlCustom"
        Me.CustomPanel.Size = New System.Drawing.Size(416, 249)
        Me.CustomPanel.TabIndex = 7
        '
        'CustomNoteLabel
        '
        Me.CustomNoteLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.CustomNoteLabel.Location = New System.Drawing.Point(6, 169)
        Me.CustomNoteLabel.Name = "Label7"
        Me.CustomNoteLabel.Size = New System.Drawing.Size(405, 66)
        Me.CustomNoteLabel.TabIndex = 3
        Me.CustomNoteLabel.Tag = "60827"
        Me.CustomNoteLabel.Text = "注意：(1)此处设置于Excel单元格自定义相同。(2)日期格式中月份应使用" & Global.Microsoft.VisualBasic.ChrW(34) & "M" & Global.Microsoft.VisualBasic.ChrW(34)
        Me.CustomNoteLabel.WrapToLine = True
        '
        'CustomList
        '
        Me.CustomList.FormattingEnabled = True
        Me.CustomList.ItemHeight = 17
        Me.CustomList.Items.AddRange(New Object() {"#,##0.00", "#,##0;-#,##0", "#,##0;[红色]-#,##0", "¥#,##0.00;[红色]¥-#,##0.00", "##0.0E+0", "yyyy" & Global.Microsoft.VisualBasic.ChrW(34) & "年" & Global.Microsoft.VisualBasic.ChrW(34) & "M" & Global.Microsoft.VisualBasic.ChrW(34) & "月" & Global.Microsoft.VisualBasic.ChrW(34) & _
                    "", "yyyy" & Global.Microsoft.VisualBasic.ChrW(34) & "年" & Global.Microsoft.VisualBasic.ChrW(34) & "M" & Global.Microsoft.VisualBasic.ChrW(34) & "月" & Global.Microsoft.VisualBasic.ChrW(34) & "d" & Global.Microsoft.VisualBasic.ChrW(34) & "日" & Global.Microsoft.VisualBasic.ChrW(34) & ""})
        Me.CustomList.Location = New System.Drawing.Point(6, 60)
        Me.CustomList.Name = "lstCustom"
        Me.CustomList.Size = New System.Drawing.Size(405, 89)
        Me.CustomList.TabIndex = 2
        '
        'CustomText
        '
        '
        '
        '
        Me.CustomText.CustomButton.Image = Nothing
        Me.CustomText.CustomButton.Location = New System.Drawing.Point(381, 1)
        Me.CustomText.CustomButton.Name = ""
        Me.CustomText.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.CustomText.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.CustomText.CustomButton.TabIndex = 1
        Me.CustomText.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.CustomText.CustomButton.UseSelectable = True
        Me.CustomText.CustomButton.Visible = False
        Me.CustomText.Lines = New String(-1) {}
        Me.CustomText.Location = New System.Drawing.Point(6, 29)
        Me.CustomText.MaxLength = 32767
        Me.CustomText.Name = "txtCustom"
        Me.CustomText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CustomText.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.CustomText.SelectedText = ""
        Me.CustomText.SelectionLength = 0
        Me.CustomText.SelectionStart = 0
        Me.CustomText.ShortcutsEnabled = True
        Me.CustomText.Size = New System.Drawing.Size(405, 25)
        Me.CustomText.TabIndex = 1
        Me.CustomText.UseSelectable = True
        Me.CustomText.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.CustomText.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.CustomText.WordWrap = True
        '
        'CustomTypeLabel
        '
        Me.CustomTypeLabel.AutoSize = True
        Me.CustomTypeLabel.Location = New System.Drawing.Point(6, 6)
        Me.CustomTypeLabel.Name = "Label3"
        Me.CustomTypeLabel.Size = New System.Drawing.Size(51, 20)
        Me.CustomTypeLabel.TabIndex = 0
        Me.CustomTypeLabel.Tag = "60804"
        Me.CustomTypeLabel.Text = "类型："
        '
        'NumeralPanel
        '
        Me.NumeralPanel.Controls.Add(Me.ThousandCheck)
        Me.NumeralPanel.Controls.Add(Me.DigitsUpDown)
        Me.NumeralPanel.Controls.Add(Me.DecimalsLabel)
        Me.NumeralPanel.Controls.Add(Me.tvNegative)
        Me.NumeralPanel.Controls.Add(Me.NegativeLabel)
        Me.NumeralPanel.Location = New System.Drawing.Point(168, 68)
        Me.NumeralPanel.Name = "pnlNum"
        Me.NumeralPanel.Size = New System.Drawing.Size(416, 245)
        Me.NumeralPanel.TabIndex = 4
        '
        'ThousandCheck
        '
        Me.ThousandCheck.AutoSize = True
        Me.ThousandCheck.Location = New System.Drawing.Point(8, 46)
        Me.ThousandCheck.Name = "chkThousand"
        Me.ThousandCheck.Size = New System.Drawing.Size(131, 17)
        Me.ThousandCheck.TabIndex = 5
        Me.ThousandCheck.Tag = "60814"
        Me.ThousandCheck.Text = "使用千分位分隔符(,)"
        Me.ThousandCheck.UseSelectable = True
        '
        'DigitsUpDown
        '
        Me.DigitsUpDown.Location = New System.Drawing.Point(79, 11)
        Me.DigitsUpDown.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.DigitsUpDown.Name = "nudDigits"
        Me.DigitsUpDown.Size = New System.Drawing.Size(48, 23)
        Me.DigitsUpDown.TabIndex = 4
        Me.DigitsUpDown.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'DecimalsLabel
        '
        Me.DecimalsLabel.AutoSize = True
        Me.DecimalsLabel.Location = New System.Drawing.Point(8, 13)
        Me.DecimalsLabel.Name = "Label41"
        Me.DecimalsLabel.Size = New System.Drawing.Size(79, 20)
        Me.DecimalsLabel.TabIndex = 3
        Me.DecimalsLabel.Tag = "60813"
        Me.DecimalsLabel.Text = "小数位数："
        '
        'tvNegative
        '
        Me.tvNegative.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvNegative.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvNegative.FullRowSelect = True
        Me.tvNegative.HideSelection = False
        Me.tvNegative.HotTracking = True
        Me.tvNegative.ItemHeight = 23
        Me.tvNegative.LeafOnly = False
        Me.tvNegative.Location = New System.Drawing.Point(8, 89)
        Me.tvNegative.MultiSelect = False
        Me.tvNegative.Name = "tvNegative"
        Me.tvNegative.NeedDrawNodeCustom = False
        Me.tvNegative.ShowLines = False
        Me.tvNegative.Size = New System.Drawing.Size(405, 156)
        Me.tvNegative.TabIndex = 1
        '
        'NegativeLabel
        '
        Me.NegativeLabel.AutoSize = True
        Me.NegativeLabel.Location = New System.Drawing.Point(8, 66)
        Me.NegativeLabel.Name = "Label2"
        Me.NegativeLabel.Size = New System.Drawing.Size(51, 20)
        Me.NegativeLabel.TabIndex = 2
        Me.NegativeLabel.Tag = "60815"
        Me.NegativeLabel.Text = "负数："
        '
        'AlignTab
        '
        Me.AlignTab.BackColor = System.Drawing.SystemColors.Window
        Me.AlignTab.Controls.Add(Me.AlignGroup)
        Me.AlignTab.Location = New System.Drawing.Point(4, 26)
        Me.AlignTab.Name = "tbgAlign"
        Me.AlignTab.Padding = New System.Windows.Forms.Padding(3)
        Me.AlignTab.Size = New System.Drawing.Size(590, 319)
        Me.AlignTab.TabIndex = 1
        Me.AlignTab.Tag = "60805"
        Me.AlignTab.Text = "对齐"
        '
        'AlignGroup
        '
        Me.AlignGroup.Controls.Add(Me.cboAlign)
        Me.AlignGroup.Controls.Add(Me.HorizontalAlignLabel)
        Me.AlignGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.AlignGroup.Location = New System.Drawing.Point(12, 19)
        Me.AlignGroup.Name = "GroupBox2"
        Me.AlignGroup.Size = New System.Drawing.Size(567, 73)
        Me.AlignGroup.TabIndex = 0
        Me.AlignGroup.TabStop = False
        Me.AlignGroup.Tag = "60806"
        Me.AlignGroup.Text = "文本对齐方式"
        '
        'cboAlign
        '
        Me.cboAlign.DisplayMember = "text"
        Me.cboAlign.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboAlign.ItemData = Nothing
        Me.cboAlign.ItemHeight = 22
        Me.cboAlign.Location = New System.Drawing.Point(95, 29)
        Me.cboAlign.Name = "cboAlign"
        Me.cboAlign.Size = New System.Drawing.Size(96, 28)
        Me.cboAlign.TabIndex = 3
        Me.cboAlign.UseSelectable = True
        Me.cboAlign.ValueMember = "item"
        '
        'HorizontalAlignLabel
        '
        Me.HorizontalAlignLabel.AutoSize = True
        Me.HorizontalAlignLabel.Location = New System.Drawing.Point(10, 32)
        Me.HorizontalAlignLabel.Name = "Label5"
        Me.HorizontalAlignLabel.Size = New System.Drawing.Size(79, 20)
        Me.HorizontalAlignLabel.TabIndex = 0
        Me.HorizontalAlignLabel.Tag = "60807"
        Me.HorizontalAlignLabel.Text = "水平对齐："
        '
        'FontTab
        '
        Me.FontTab.BackColor = System.Drawing.SystemColors.Window
        Me.FontTab.Controls.Add(Me.cboTxtFont)
        Me.FontTab.Controls.Add(Me.TextColorCombo)
        Me.FontTab.Controls.Add(Me.TextColorLabel)
        Me.FontTab.Controls.Add(Me.GlyphLabel)
        Me.FontTab.Location = New System.Drawing.Point(4, 26)
        Me.FontTab.Name = "tbgFont"
        Me.FontTab.Padding = New System.Windows.Forms.Padding(3)
        Me.FontTab.Size = New System.Drawing.Size(590, 319)
        Me.FontTab.TabIndex = 2
        Me.FontTab.Tag = "60808"
        Me.FontTab.Text = "字体"
        '
        'cboTxtFont
        '
        Me.cboTxtFont.DisplayMember = "text"
        Me.cboTxtFont.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboTxtFont.ItemData = Nothing
        Me.cboTxtFont.ItemHeight = 22
        Me.cboTxtFont.Location = New System.Drawing.Point(64, 21)
        Me.cboTxtFont.Name = "cboTxtFont"
        Me.cboTxtFont.Size = New System.Drawing.Size(121, 28)
        Me.cboTxtFont.TabIndex = 6
        Me.cboTxtFont.UseSelectable = True
        Me.cboTxtFont.ValueMember = "item"
        '
        'TextColorCombo
        '
        Me.TextColorCombo.BackColor = System.Drawing.Color.Black
        Me.TextColorCombo.FormattingEnabled = True
        Me.TextColorCombo.Location = New System.Drawing.Point(64, 55)
        Me.TextColorCombo.Name = "cboTxtColor"
        Me.TextColorCombo.Size = New System.Drawing.Size(121, 25)
        Me.TextColorCombo.TabIndex = 5
        '
        'TextColorLabel
        '
        Me.TextColorLabel.AutoSize = True
        Me.TextColorLabel.Location = New System.Drawing.Point(7, 57)
        Me.TextColorLabel.Name = "lblTxtColor"
        Me.TextColorLabel.Size = New System.Drawing.Size(51, 20)
        Me.TextColorLabel.TabIndex = 4
        Me.TextColorLabel.Tag = "60810"
        Me.TextColorLabel.Text = "颜色："
        '
        'GlyphLabel
        '
        Me.GlyphLabel.AutoSize = True
        Me.GlyphLabel.Location = New System.Drawing.Point(7, 25)
        Me.GlyphLabel.Name = "Label6"
        Me.GlyphLabel.Size = New System.Drawing.Size(51, 20)
        Me.GlyphLabel.TabIndex = 4
        Me.GlyphLabel.Tag = "60809"
        Me.GlyphLabel.Text = "字形："
        '
        'FillTab
        '
        Me.FillTab.BackColor = System.Drawing.SystemColors.Window
        Me.FillTab.Controls.Add(Me.BgColorCheck)
        Me.FillTab.Controls.Add(Me.BgColorCombo)
        Me.FillTab.Location = New System.Drawing.Point(4, 26)
        Me.FillTab.Name = "tbgFill"
        Me.FillTab.Padding = New System.Windows.Forms.Padding(3)
        Me.FillTab.Size = New System.Drawing.Size(590, 319)
        Me.FillTab.TabIndex = 3
        Me.FillTab.Tag = "60811"
        Me.FillTab.Text = "填充"
        '
        'BgColorCheck
        '
        Me.BgColorCheck.AutoSize = True
        Me.BgColorCheck.Location = New System.Drawing.Point(23, 29)
        Me.BgColorCheck.Name = "chkBGColor"
        Me.BgColorCheck.Size = New System.Drawing.Size(84, 17)
        Me.BgColorCheck.TabIndex = 8
        Me.BgColorCheck.Tag = "60812"
        Me.BgColorCheck.Text = "背景颜色："
        Me.BgColorCheck.UseSelectable = True
        '
        'BgColorCombo
        '
        Me.BgColorCombo.Enabled = False
        Me.BgColorCombo.FormattingEnabled = True
        Me.BgColorCombo.Location = New System.Drawing.Point(113, 25)
        Me.BgColorCombo.Name = "cboBgColor"
        Me.BgColorCombo.Size = New System.Drawing.Size(121, 25)
        Me.BgColorCombo.TabIndex = 7
        '
        'ConditionTab
        '
        Me.ConditionTab.Controls.Add(Me.cmdDel)
        Me.ConditionTab.Controls.Add(Me.cmdAdd)
        Me.ConditionTab.Controls.Add(Me.DownButton)
        Me.ConditionTab.Controls.Add(Me.UpButton)
        Me.ConditionTab.Controls.Add(Me.grd)
        Me.ConditionTab.Controls.Add(Me.ConditionCheck)
        Me.ConditionTab.Location = New System.Drawing.Point(4, 26)
        Me.ConditionTab.Name = "tbgCondtionFill"
        Me.ConditionTab.Size = New System.Drawing.Size(590, 319)
        Me.ConditionTab.TabIndex = 4
        Me.ConditionTab.Tag = "60829"
        Me.ConditionTab.Text = "条件格式"
        Me.ConditionTab.UseVisualStyleBackColor = True
        '
        'cmdDel
        '
        Me.cmdDel.BackColor = System.Drawing.Color.Transparent
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Location = New System.Drawing.Point(509, 75)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(75, 25)
        Me.cmdDel.TabIndex = 14
        Me.cmdDel.Tag = "R36128"
        Me.cmdDel.Text = "删除"
        Me.cmdDel.UseSelectable = True
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.Transparent
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(509, 44)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 25)
        Me.cmdAdd.TabIndex = 13
        Me.cmdAdd.Tag = "R36127"
        Me.cmdAdd.Text = "添加"
        Me.cmdAdd.UseSelectable = True
        '
        'DownButton
        '
        Me.DownButton.Location = New System.Drawing.Point(509, 154)
        Me.DownButton.Name = "cmdDown"
        Me.DownButton.Size = New System.Drawing.Size(75, 25)
        Me.DownButton.TabIndex = 11
        Me.DownButton.Tag = "R52005"
        Me.DownButton.Text = "下移"
        Me.DownButton.UseSelectable = True
        '
        'UpButton
        '
        Me.UpButton.Location = New System.Drawing.Point(509, 123)
        Me.UpButton.Name = "cmdUp"
        Me.UpButton.Size = New System.Drawing.Size(75, 25)
        Me.UpButton.TabIndex = 12
        Me.UpButton.Tag = "R52004"
        Me.UpButton.Text = "上移"
        Me.UpButton.UseSelectable = True
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grd.AutoSort = True
        Me.grd.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ChkMultiSelect = False
        Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grd.ColumnHeadersHeight = 30
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.DefaultCellStyle = DataGridViewCellStyle3
        Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grd.GridColor = System.Drawing.SystemColors.Control
        Me.grd.ImageValue = Nothing
        Me.grd.Location = New System.Drawing.Point(9, 44)
        Me.grd.MultiSelectChecked = False
        Me.grd.Name = "grd"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grd.RowHeadersWidth = 30
        Me.grd.RowTemplate.Height = 23
        Me.grd.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd.Size = New System.Drawing.Size(494, 262)
        Me.grd.TabIndex = 10
        Me.grd.Value = Nothing
        Me.grd.ValueIsIcon = False
        '
        'ConditionCheck
        '
        Me.ConditionCheck.AutoSize = True
        Me.ConditionCheck.Location = New System.Drawing.Point(9, 20)
        Me.ConditionCheck.Name = "chkCond"
        Me.ConditionCheck.Size = New System.Drawing.Size(84, 17)
        Me.ConditionCheck.TabIndex = 9
        Me.ConditionCheck.Tag = "60830"
        Me.ConditionCheck.Text = "按条件填充"
        Me.ConditionCheck.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(534, 399)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Tag = "R2"
        Me.cmdCancel.Text = "取消2"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(453, 399)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Tag = "R1"
        Me.cmdOk.Text = "确定1"
        Me.cmdOk.UseSelectable = True
        '
        'ApplyStdCheck
        '
        Me.ApplyStdCheck.AutoSize = True
        Me.ApplyStdCheck.Location = New System.Drawing.Point(15, 399)
        Me.ApplyStdCheck.Name = "chkApplyToStdList"
        Me.ApplyStdCheck.Size = New System.Drawing.Size(156, 17)
        Me.ApplyStdCheck.TabIndex = 9
        Me.ApplyStdCheck.Tag = "60839"
        Me.ApplyStdCheck.Text = "应用于列表选择数据规范"
        Me.ApplyStdCheck.UseSelectable = True
        '
        'DataFormatDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(617, 436)
        Me.Controls.Add(Me.ApplyStdCheck)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.MainTabs)
        Me.Name = "frmDgn_FldDataFormat"
        Me.Resizable = False
        Me.Tag = "60800"
        Me.Text = "数据格式"
        Me.MainTabs.ResumeLayout(False)
        Me.NumeralTab.ResumeLayout(False)
        Me.NumeralTab.PerformLayout()
        Me.SampleGroup.ResumeLayout(False)
        Me.SampleGroup.PerformLayout()
        Me.DatePanel.ResumeLayout(False)
        Me.DatePanel.PerformLayout()
        Me.CustomPanel.ResumeLayout(False)
        Me.CustomPanel.PerformLayout()
        Me.NumeralPanel.ResumeLayout(False)
        Me.NumeralPanel.PerformLayout()
        CType(Me.DigitsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AlignTab.ResumeLayout(False)
        Me.AlignGroup.ResumeLayout(False)
        Me.AlignGroup.PerformLayout()
        Me.FontTab.ResumeLayout(False)
        Me.FontTab.PerformLayout()
        Me.FillTab.ResumeLayout(False)
        Me.FillTab.PerformLayout()
        Me.ConditionTab.ResumeLayout(False)
        Me.ConditionTab.PerformLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents NumeralTab As System.Windows.Forms.TabPage
    Friend WithEvents AlignTab As System.Windows.Forms.TabPage
    Friend WithEvents FontTab As System.Windows.Forms.TabPage
    Friend WithEvents FillTab As System.Windows.Forms.TabPage
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Friend WithEvents CategoryLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents tvClass As ControlLibrary.MyTree
    Private WithEvents tvNegative As ControlLibrary.MyTree
    Friend WithEvents NegativeLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents SampleGroup As ControlLibrary.MyGroupBox
    Friend WithEvents SampleLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents NumeralPanel As System.Windows.Forms.Panel
    Friend WithEvents DecimalsLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents DigitsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThousandCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents DatePanel As System.Windows.Forms.Panel
    Friend WithEvents TypeLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents tvDateTimeType As ControlLibrary.MyTree
    Friend WithEvents AlignGroup As ControlLibrary.MyGroupBox
    Friend WithEvents HorizontalAlignLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents GlyphLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents TextColorCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TextColorLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents BgColorCombo As System.Windows.Forms.ComboBox
    Private WithEvents cboAlign As ControlLibrary.MyNoEditCbo
    Private WithEvents cboTxtFont As ControlLibrary.MyNoEditCbo
    Private WithEvents tvTimeType As ControlLibrary.MyTree
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    Friend WithEvents CustomPanel As System.Windows.Forms.Panel
    Friend WithEvents CustomTypeLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents CustomList As System.Windows.Forms.ListBox
    Friend WithEvents CustomText As MetroFramework.Controls.MetroTextBox
    Friend WithEvents CustomNoteLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents BgColorCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents ConditionTab As System.Windows.Forms.TabPage
    Friend WithEvents ConditionCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents DownButton As MetroFramework.Controls.MetroButton
    Friend WithEvents UpButton As MetroFramework.Controls.MetroButton
    Private WithEvents cmdDel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdAdd As MetroFramework.Controls.MetroButton
    Private WithEvents grd As ControlLibrary.MyGrid
    Friend WithEvents ApplyStdCheck As MetroFramework.Controls.MetroCheckBox

End Class
