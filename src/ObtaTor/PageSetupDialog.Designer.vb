Namespace ObtaTor
Partial Friend Class PageSetupDialog
    Inherits BaseDialogForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PageSetupDialog))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CancelButton = New MetroFramework.Controls.MetroButton
        Me.OkButton = New MetroFramework.Controls.MetroButton
        Me.SettingsTabs = New System.Windows.Forms.TabControl
        Me.GeneralTab = New System.Windows.Forms.TabPage
        Me.ZoomGroup = New System.Windows.Forms.GroupBox
        Me.FitTallBox = New MetroFramework.Controls.MetroTextBox
        Me.FitWideBox = New MetroFramework.Controls.MetroTextBox
        Me.ZoomBox = New MetroFramework.Controls.MetroTextBox
        Me.ZoomType1Radio = New MetroFramework.Controls.MetroRadioButton
        Me.ZoomType0Radio = New MetroFramework.Controls.MetroRadioButton
        Me.FitTallCaption = New MetroFramework.Controls.MetroLabel
        Me.FitWideCaption = New MetroFramework.Controls.MetroLabel
        Me.ZoomPercentCaption = New MetroFramework.Controls.MetroLabel
        Me.PaperSizeCaption = New MetroFramework.Controls.MetroLabel
        Me.PaperSizeGroup = New System.Windows.Forms.GroupBox
        Me.PaperHeightBox = New MetroFramework.Controls.MetroTextBox
        Me.PaperWidthBox = New MetroFramework.Controls.MetroTextBox
        Me.PaperHeightCaption = New MetroFramework.Controls.MetroLabel
        Me.PaperWidthCaption = New MetroFramework.Controls.MetroLabel
        Me.OrientationGroup = New System.Windows.Forms.GroupBox
        Me.PortraitRadio = New MetroFramework.Controls.MetroRadioButton
        Me.LandscapeRadio = New MetroFramework.Controls.MetroRadioButton
        Me.MarginsGroup = New System.Windows.Forms.GroupBox
        Me.MarginBottomBox = New MetroFramework.Controls.MetroTextBox
        Me.MarginRightBox = New MetroFramework.Controls.MetroTextBox
        Me.MarginLeftBox = New MetroFramework.Controls.MetroTextBox
        Me.MarginTopBox = New MetroFramework.Controls.MetroTextBox
        Me.MarginTopCaption = New MetroFramework.Controls.MetroLabel
        Me.MarginBottomCaption = New MetroFramework.Controls.MetroLabel
        Me.MarginLeftCaption = New MetroFramework.Controls.MetroLabel
        Me.MarginRightCaption = New MetroFramework.Controls.MetroLabel
        Me.PrintGroup = New System.Windows.Forms.GroupBox
        Me.IgnoreColorCheck = New MetroFramework.Controls.MetroCheckBox
        Me.UnitGroup = New System.Windows.Forms.GroupBox
        Me.CentimeterRadio = New MetroFramework.Controls.MetroRadioButton
        Me.InchRadio = New MetroFramework.Controls.MetroRadioButton
        Me.PointRadio = New MetroFramework.Controls.MetroRadioButton
        Me.SelectPaperButton = New MetroFramework.Controls.MetroButton
        Me.PaperSizeBox = New MetroFramework.Controls.MetroTextBox
        Me.HeaderAndFooterTab = New System.Windows.Forms.TabPage
        Me.FooterCellSelector = New System.Windows.Forms.Button
        Me.FooterBox = New MetroFramework.Controls.MetroTextBox
        Me.HeaderCellSelector = New System.Windows.Forms.Button
        Me.HeaderBox = New MetroFramework.Controls.MetroTextBox
        Me.FooterRowsCaption = New MetroFramework.Controls.MetroLabel
        Me.FooterLabel = New MetroFramework.Controls.MetroLabel
        Me.HeaderRowsCaption = New MetroFramework.Controls.MetroLabel
        Me.HeaderLabel = New MetroFramework.Controls.MetroLabel
        Me.HeaderTextCaption = New MetroFramework.Controls.MetroLabel
        Me.FooterTextCaption = New MetroFramework.Controls.MetroLabel
        Me.SetFooterButton = New MetroFramework.Controls.MetroButton
        Me.RemoveFooterButton = New MetroFramework.Controls.MetroButton
        Me.RemoveHeaderButton = New MetroFramework.Controls.MetroButton
        Me.SetHeaderButton = New MetroFramework.Controls.MetroButton
        Me.HeaderPicturePanel = New System.Windows.Forms.Panel
        Me.HeaderLineOne = New MetroFramework.Controls.MetroLabel
        Me.HeaderLineZero = New MetroFramework.Controls.MetroLabel
        Me.FooterPicturePanel = New System.Windows.Forms.Panel
        Me.FooterLineTwo = New MetroFramework.Controls.MetroLabel
        Me.FooterLineThree = New MetroFramework.Controls.MetroLabel
        Me.FooterFixedCheck = New MetroFramework.Controls.MetroCheckBox
        Me.ReportFooterFixedCheck = New MetroFramework.Controls.MetroCheckBox
        Me.ExpressionTab = New System.Windows.Forms.TabPage
        Me.Grid = New ControlLibrary.MyGrid
        Me.PrintVarLabel = New MetroFramework.Controls.MetroLabel
        Me.InvoiceTab = New System.Windows.Forms.TabPage
        Me.OverprintCheckBox = New MetroFramework.Controls.MetroCheckBox
        Me.PrintFieldsGroup = New System.Windows.Forms.GroupBox
        Me.SelectRangeButton = New MetroFramework.Controls.MetroButton
        Me.PrintFieldsTextBox = New System.Windows.Forms.RichTextBox
        Me.HiddenFieldsTab = New System.Windows.Forms.TabPage
        Me.NotPrintFieldsCaption = New MetroFramework.Controls.MetroLabel
        Me.SelectNotPrintFieldsButton = New MetroFramework.Controls.MetroButton
        Me.NotPrintAreaCombo = New ControlLibrary.MyNoEditCbo
        Me.NotPrintFieldsTextBox = New MetroFramework.Controls.MetroTextBox
        Me.AdvancedTab = New System.Windows.Forms.TabPage
        Me.CustomWatermarkRadio = New MetroFramework.Controls.MetroRadioButton
        Me.SystemWatermarkRadio = New MetroFramework.Controls.MetroRadioButton
        Me.NoWatermarkRadio = New MetroFramework.Controls.MetroRadioButton
        Me.WaterMarkSettingButton = New MetroFramework.Controls.MetroButton
        Me.WebPrintGroup = New System.Windows.Forms.GroupBox
        Me.WebFooterTextBox = New MetroFramework.Controls.MetroTextBox
        Me.WebHeaderTextBox = New MetroFramework.Controls.MetroTextBox
        Me.WebFooterLabel = New MetroFramework.Controls.MetroLabel
        Me.WebHeaderLabel = New MetroFramework.Controls.MetroLabel
        Me.ClientOptionsGroup = New System.Windows.Forms.GroupBox
        Me.RefreshHeightCheckBox = New MetroFramework.Controls.MetroCheckBox
        Me.ImageList = New System.Windows.Forms.ImageList(Me._components)
        Me.BulbButton = New System.Windows.Forms.Button
        Me.PreviewButton = New MetroFramework.Controls.MetroButton
        Me.SettingsTabs.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.ZoomGroup.SuspendLayout()
        Me.PaperSizeGroup.SuspendLayout()
        Me.OrientationGroup.SuspendLayout()
        Me.MarginsGroup.SuspendLayout()
        Me.PrintGroup.SuspendLayout()
        Me.UnitGroup.SuspendLayout()
        Me.HeaderAndFooterTab.SuspendLayout()
        Me.HeaderPicturePanel.SuspendLayout()
        Me.FooterPicturePanel.SuspendLayout()
        Me.ExpressionTab.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InvoiceTab.SuspendLayout()
        Me.PrintFieldsGroup.SuspendLayout()
        Me.HiddenFieldsTab.SuspendLayout()
        Me.AdvancedTab.SuspendLayout()
        Me.WebPrintGroup.SuspendLayout()
        Me.ClientOptionsGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'CancelButton
        '
        Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(404, 384)
        Me.CancelButton.Name = "cmdCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Tag = "2"
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseSelectable = True
        '
        'OkButton
        '
        Me.OkButton.BackColor = System.Drawing.SystemColors.Control
        Me.OkButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OkButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(323, 384)
        Me.OkButton.Name = "cmdOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Tag = "1"
        Me.OkButton.Text = "OK"
        Me.OkButton.UseSelectable = True
        '
        'SettingsTabs
        '
        Me.SettingsTabs.Controls.Add(Me.GeneralTab)
        Me.SettingsTabs.Controls.Add(Me.HeaderAndFooterTab)
        Me.SettingsTabs.Controls.Add(Me.ExpressionTab)
        Me.SettingsTabs.Controls.Add(Me.InvoiceTab)
        Me.SettingsTabs.Controls.Add(Me.HiddenFieldsTab)
        Me.SettingsTabs.Controls.Add(Me.AdvancedTab)
        Me.SettingsTabs.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SettingsTabs.ItemSize = New System.Drawing.Size(42, 18)
        Me.SettingsTabs.Location = New System.Drawing.Point(12, 43)
        Me.SettingsTabs.Name = "SSTab"
        Me.SettingsTabs.SelectedIndex = 0
        Me.SettingsTabs.Size = New System.Drawing.Size(471, 335)
        Me.SettingsTabs.TabIndex = 2
        '
        'GeneralTab
        '
        Me.GeneralTab.BackColor = System.Drawing.SystemColors.Window
        Me.GeneralTab.Controls.Add(Me.ZoomGroup)
        Me.GeneralTab.Controls.Add(Me.PaperSizeCaption)
        Me.GeneralTab.Controls.Add(Me.PaperSizeGroup)
        Me.GeneralTab.Controls.Add(Me.OrientationGroup)
        Me.GeneralTab.Controls.Add(Me.MarginsGroup)
        Me.GeneralTab.Controls.Add(Me.PrintGroup)
        Me.GeneralTab.Controls.Add(Me.UnitGroup)
        Me.GeneralTab.Controls.Add(Me.SelectPaperButton)
        Me.GeneralTab.Controls.Add(Me.PaperSizeBox)
        Me.GeneralTab.Location = New System.Drawing.Point(4, 22)
        Me.GeneralTab.Name = "page"
        Me.GeneralTab.Size = New System.Drawing.Size(463, 309)
        Me.GeneralTab.TabIndex = 0
        Me.GeneralTab.Tag = "R33001"
        Me.GeneralTab.Text = "Page"
        '
        'ZoomGroup
        '
        Me.ZoomGroup.Controls.Add(Me.FitTallBox)
        Me.ZoomGroup.Controls.Add(Me.FitWideBox)
        Me.ZoomGroup.Controls.Add(Me.ZoomBox)
        Me.ZoomGroup.Controls.Add(Me.ZoomType1Radio)
        Me.ZoomGroup.Controls.Add(Me.ZoomType0Radio)
        Me.ZoomGroup.Controls.Add(Me.FitTallCaption)
        Me.ZoomGroup.Controls.Add(Me.FitWideCaption)
        Me.ZoomGroup.Controls.Add(Me.ZoomPercentCaption)
        Me.ZoomGroup.Enabled = False
        Me.ZoomGroup.Location = New System.Drawing.Point(12, 215)
        Me.ZoomGroup.Name = "frmZoom"
        Me.ZoomGroup.Size = New System.Drawing.Size(437, 80)
        Me.ZoomGroup.TabIndex = 65
        Me.ZoomGroup.TabStop = False
        Me.ZoomGroup.Tag = "33077"
        Me.ZoomGroup.Text = "zoom"
        '
        'FitTallBox
        '
        '
        '
        '
        Me.FitTallBox.CustomButton.Image = Nothing
        Me.FitTallBox.CustomButton.Location = New System.Drawing.Point(33, 1)
        Me.FitTallBox.CustomButton.Name = ""
        Me.FitTallBox.CustomButton.Size = New System.Drawing.Size(19, 19)
        Me.FitTallBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FitTallBox.CustomButton.TabIndex = 1
        Me.FitTallBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FitTallBox.CustomButton.UseSelectable = True
        Me.FitTallBox.CustomButton.Visible = False
        Me.FitTallBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.FitTallBox.Lines = New String(-1) {}
        Me.FitTallBox.Location = New System.Drawing.Point(248, 47)
        Me.FitTallBox.MaxLength = 32767
        Me.FitTallBox.Name = "txtFitToPagesTall"
        Me.FitTallBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FitTallBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FitTallBox.SelectedText = ""
        Me.FitTallBox.SelectionLength = 0
        Me.FitTallBox.SelectionStart = 0
        Me.FitTallBox.ShortcutsEnabled = True
        Me.FitTallBox.Size = New System.Drawing.Size(53, 21)
        Me.FitTallBox.TabIndex = 12
        Me.FitTallBox.UseSelectable = True
        Me.FitTallBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FitTallBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FitTallBox.WordWrap = True
        '
        'FitWideBox
        '
        '
        '
        '
        Me.FitWideBox.CustomButton.Image = Nothing
        Me.FitWideBox.CustomButton.Location = New System.Drawing.Point(33, 1)
        Me.FitWideBox.CustomButton.Name = ""
        Me.FitWideBox.CustomButton.Size = New System.Drawing.Size(19, 19)
        Me.FitWideBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FitWideBox.CustomButton.TabIndex = 1
        Me.FitWideBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FitWideBox.CustomButton.UseSelectable = True
        Me.FitWideBox.CustomButton.Visible = False
        Me.FitWideBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.FitWideBox.Lines = New String(-1) {}
        Me.FitWideBox.Location = New System.Drawing.Point(121, 47)
        Me.FitWideBox.MaxLength = 32767
        Me.FitWideBox.Name = "txtFitToPagesWide"
        Me.FitWideBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FitWideBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FitWideBox.SelectedText = ""
        Me.FitWideBox.SelectionLength = 0
        Me.FitWideBox.SelectionStart = 0
        Me.FitWideBox.ShortcutsEnabled = True
        Me.FitWideBox.Size = New System.Drawing.Size(53, 21)
        Me.FitWideBox.TabIndex = 11
        Me.FitWideBox.UseSelectable = True
        Me.FitWideBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FitWideBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FitWideBox.WordWrap = True
        '
        'ZoomBox
        '
        '
        '
        '
        Me.ZoomBox.CustomButton.Image = Nothing
        Me.ZoomBox.CustomButton.Location = New System.Drawing.Point(33, 1)
        Me.ZoomBox.CustomButton.Name = ""
        Me.ZoomBox.CustomButton.Size = New System.Drawing.Size(19, 19)
        Me.ZoomBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ZoomBox.CustomButton.TabIndex = 1
        Me.ZoomBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ZoomBox.CustomButton.UseSelectable = True
        Me.ZoomBox.CustomButton.Visible = False
        Me.ZoomBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.ZoomBox.Lines = New String() {"100"}
        Me.ZoomBox.Location = New System.Drawing.Point(121, 20)
        Me.ZoomBox.MaxLength = 32767
        Me.ZoomBox.Name = "txtZoom"
        Me.ZoomBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZoomBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ZoomBox.SelectedText = ""
        Me.ZoomBox.SelectionLength = 0
        Me.ZoomBox.SelectionStart = 0
        Me.ZoomBox.ShortcutsEnabled = True
        Me.ZoomBox.Size = New System.Drawing.Size(53, 21)
        Me.ZoomBox.TabIndex = 10
        Me.ZoomBox.Text = "100"
        Me.ZoomBox.UseSelectable = True
        Me.ZoomBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ZoomBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ZoomBox.WordWrap = True
        '
        'ZoomType1Radio
        '
        Me.ZoomType1Radio.AutoSize = True
        Me.ZoomType1Radio.Location = New System.Drawing.Point(8, 49)
        Me.ZoomType1Radio.Name = "optZoomType1"
        Me.ZoomType1Radio.Size = New System.Drawing.Size(63, 17)
        Me.ZoomType1Radio.TabIndex = 9
        Me.ZoomType1Radio.Tag = "33080"
        Me.ZoomType1Radio.Text = "调整为:"
        Me.ZoomType1Radio.UseSelectable = True
        '
        'ZoomType0Radio
        '
        Me.ZoomType0Radio.AutoSize = True
        Me.ZoomType0Radio.Checked = True
        Me.ZoomType0Radio.Location = New System.Drawing.Point(8, 22)
        Me.ZoomType0Radio.Name = "optZoomType0"
        Me.ZoomType0Radio.Size = New System.Drawing.Size(84, 17)
        Me.ZoomType0Radio.TabIndex = 8
        Me.ZoomType0Radio.TabStop = True
        Me.ZoomType0Radio.Tag = "33078"
        Me.ZoomType0Radio.Text = "缩放比例："
        Me.ZoomType0Radio.UseSelectable = True
        '
        'FitTallCaption
        '
        Me.FitTallCaption.AutoSize = True
        Me.FitTallCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.FitTallCaption.Location = New System.Drawing.Point(307, 49)
        Me.FitTallCaption.Name = "Label19"
        Me.FitTallCaption.Size = New System.Drawing.Size(32, 17)
        Me.FitTallCaption.TabIndex = 7
        Me.FitTallCaption.Tag = "33082"
        Me.FitTallCaption.Text = "页高"
        '
        'FitWideCaption
        '
        Me.FitWideCaption.AutoSize = True
        Me.FitWideCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.FitWideCaption.Location = New System.Drawing.Point(178, 49)
        Me.FitWideCaption.Name = "Label12"
        Me.FitWideCaption.Size = New System.Drawing.Size(32, 17)
        Me.FitWideCaption.TabIndex = 5
        Me.FitWideCaption.Tag = "33081"
        Me.FitWideCaption.Text = "页宽"
        '
        'ZoomPercentCaption
        '
        Me.ZoomPercentCaption.AutoSize = True
        Me.ZoomPercentCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.ZoomPercentCaption.Location = New System.Drawing.Point(178, 22)
        Me.ZoomPercentCaption.Name = "Label11"
        Me.ZoomPercentCaption.Size = New System.Drawing.Size(67, 17)
        Me.ZoomPercentCaption.TabIndex = 3
        Me.ZoomPercentCaption.Tag = "33079"
        Me.ZoomPercentCaption.Text = "%正常尺寸"
        '
        'PaperSizeCaption
        '
        Me.PaperSizeCaption.AutoSize = True
        Me.PaperSizeCaption.BackColor = System.Drawing.Color.Transparent
        Me.PaperSizeCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaperSizeCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.PaperSizeCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PaperSizeCaption.Location = New System.Drawing.Point(13, 103)
        Me.PaperSizeCaption.Name = "Label7"
        Me.PaperSizeCaption.Size = New System.Drawing.Size(68, 17)
        Me.PaperSizeCaption.TabIndex = 37
        Me.PaperSizeCaption.Tag = "33035"
        Me.PaperSizeCaption.Text = "纸张大小："
        '
        'PaperSizeGroup
        '
        Me.PaperSizeGroup.BackColor = System.Drawing.Color.Transparent
        Me.PaperSizeGroup.Controls.Add(Me.PaperHeightBox)
        Me.PaperSizeGroup.Controls.Add(Me.PaperWidthBox)
        Me.PaperSizeGroup.Controls.Add(Me.PaperHeightCaption)
        Me.PaperSizeGroup.Controls.Add(Me.PaperWidthCaption)
        Me.PaperSizeGroup.Enabled = False
        Me.PaperSizeGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PaperSizeGroup.Location = New System.Drawing.Point(12, 128)
        Me.PaperSizeGroup.Name = "frmPaperSize"
        Me.PaperSizeGroup.Size = New System.Drawing.Size(273, 81)
        Me.PaperSizeGroup.TabIndex = 22
        Me.PaperSizeGroup.TabStop = False
        Me.PaperSizeGroup.Tag = "33061"
        Me.PaperSizeGroup.Text = "Paper Size"
        '
        'PaperHeightBox
        '
        Me.PaperHeightBox.BackColor = System.Drawing.SystemColors.Window
        Me.PaperHeightBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.PaperHeightBox.CustomButton.Image = Nothing
        Me.PaperHeightBox.CustomButton.Location = New System.Drawing.Point(143, 1)
        Me.PaperHeightBox.CustomButton.Name = ""
        Me.PaperHeightBox.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.PaperHeightBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.PaperHeightBox.CustomButton.TabIndex = 1
        Me.PaperHeightBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.PaperHeightBox.CustomButton.UseSelectable = True
        Me.PaperHeightBox.CustomButton.Visible = False
        Me.PaperHeightBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.PaperHeightBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PaperHeightBox.Lines = New String(-1) {}
        Me.PaperHeightBox.Location = New System.Drawing.Point(82, 48)
        Me.PaperHeightBox.MaxLength = 0
        Me.PaperHeightBox.Name = "txtPaperHeight"
        Me.PaperHeightBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PaperHeightBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.PaperHeightBox.SelectedText = ""
        Me.PaperHeightBox.SelectionLength = 0
        Me.PaperHeightBox.SelectionStart = 0
        Me.PaperHeightBox.ShortcutsEnabled = True
        Me.PaperHeightBox.Size = New System.Drawing.Size(165, 23)
        Me.PaperHeightBox.TabIndex = 41
        Me.PaperHeightBox.UseSelectable = True
        Me.PaperHeightBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.PaperHeightBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.PaperHeightBox.WordWrap = True
        '
        'PaperWidthBox
        '
        Me.PaperWidthBox.BackColor = System.Drawing.SystemColors.Window
        Me.PaperWidthBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.PaperWidthBox.CustomButton.Image = Nothing
        Me.PaperWidthBox.CustomButton.Location = New System.Drawing.Point(143, 1)
        Me.PaperWidthBox.CustomButton.Name = ""
        Me.PaperWidthBox.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.PaperWidthBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.PaperWidthBox.CustomButton.TabIndex = 1
        Me.PaperWidthBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.PaperWidthBox.CustomButton.UseSelectable = True
        Me.PaperWidthBox.CustomButton.Visible = False
        Me.PaperWidthBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.PaperWidthBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PaperWidthBox.Lines = New String(-1) {}
        Me.PaperWidthBox.Location = New System.Drawing.Point(82, 20)
        Me.PaperWidthBox.MaxLength = 0
        Me.PaperWidthBox.Name = "txtPaperWidth"
        Me.PaperWidthBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PaperWidthBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.PaperWidthBox.SelectedText = ""
        Me.PaperWidthBox.SelectionLength = 0
        Me.PaperWidthBox.SelectionStart = 0
        Me.PaperWidthBox.ShortcutsEnabled = True
        Me.PaperWidthBox.Size = New System.Drawing.Size(165, 23)
        Me.PaperWidthBox.TabIndex = 39
        Me.PaperWidthBox.UseSelectable = True
        Me.PaperWidthBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.PaperWidthBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.PaperWidthBox.WordWrap = True
        '
        'PaperHeightCaption
        '
        Me.PaperHeightCaption.AutoSize = True
        Me.PaperHeightCaption.BackColor = System.Drawing.Color.Transparent
        Me.PaperHeightCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaperHeightCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.PaperHeightCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PaperHeightCaption.Location = New System.Drawing.Point(14, 51)
        Me.PaperHeightCaption.Name = "Label9"
        Me.PaperHeightCaption.Size = New System.Drawing.Size(44, 17)
        Me.PaperHeightCaption.TabIndex = 40
        Me.PaperHeightCaption.Tag = "33038"
        Me.PaperHeightCaption.Text = "高度："
        '
        'PaperWidthCaption
        '
        Me.PaperWidthCaption.AutoSize = True
        Me.PaperWidthCaption.BackColor = System.Drawing.Color.Transparent
        Me.PaperWidthCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaperWidthCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.PaperWidthCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PaperWidthCaption.Location = New System.Drawing.Point(14, 23)
        Me.PaperWidthCaption.Name = "Label8"
        Me.PaperWidthCaption.Size = New System.Drawing.Size(44, 17)
        Me.PaperWidthCaption.TabIndex = 38
        Me.PaperWidthCaption.Tag = "33037"
        Me.PaperWidthCaption.Text = "宽度："
        '
        'OrientationGroup
        '
        Me.OrientationGroup.BackColor = System.Drawing.Color.Transparent
        Me.OrientationGroup.Controls.Add(Me.PortraitRadio)
        Me.OrientationGroup.Controls.Add(Me.LandscapeRadio)
        Me.OrientationGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OrientationGroup.Location = New System.Drawing.Point(12, 13)
        Me.OrientationGroup.Name = "Frame5"
        Me.OrientationGroup.Size = New System.Drawing.Size(91, 75)
        Me.OrientationGroup.TabIndex = 23
        Me.OrientationGroup.TabStop = False
        Me.OrientationGroup.Tag = "33062"
        Me.OrientationGroup.Text = "方向"
        '
        'PortraitRadio
        '
        Me.PortraitRadio.BackColor = System.Drawing.Color.Transparent
        Me.PortraitRadio.Checked = True
        Me.PortraitRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.PortraitRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PortraitRadio.Location = New System.Drawing.Point(8, 18)
        Me.PortraitRadio.Name = "_optOrientation_1"
        Me.PortraitRadio.Size = New System.Drawing.Size(77, 25)
        Me.PortraitRadio.TabIndex = 25
        Me.PortraitRadio.TabStop = True
        Me.PortraitRadio.Tag = "33063"
        Me.PortraitRadio.Text = "纵向"
        Me.PortraitRadio.UseSelectable = True
        '
        'LandscapeRadio
        '
        Me.LandscapeRadio.BackColor = System.Drawing.Color.Transparent
        Me.LandscapeRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.LandscapeRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LandscapeRadio.Location = New System.Drawing.Point(8, 44)
        Me.LandscapeRadio.Name = "_optOrientation_2"
        Me.LandscapeRadio.Size = New System.Drawing.Size(77, 25)
        Me.LandscapeRadio.TabIndex = 24
        Me.LandscapeRadio.TabStop = True
        Me.LandscapeRadio.Tag = "33064"
        Me.LandscapeRadio.Text = "横向"
        Me.LandscapeRadio.UseSelectable = True
        '
        'MarginsGroup
        '
        Me.MarginsGroup.BackColor = System.Drawing.Color.Transparent
        Me.MarginsGroup.Controls.Add(Me.MarginBottomBox)
        Me.MarginsGroup.Controls.Add(Me.MarginRightBox)
        Me.MarginsGroup.Controls.Add(Me.MarginLeftBox)
        Me.MarginsGroup.Controls.Add(Me.MarginTopBox)
        Me.MarginsGroup.Controls.Add(Me.MarginTopCaption)
        Me.MarginsGroup.Controls.Add(Me.MarginBottomCaption)
        Me.MarginsGroup.Controls.Add(Me.MarginLeftCaption)
        Me.MarginsGroup.Controls.Add(Me.MarginRightCaption)
        Me.MarginsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MarginsGroup.Location = New System.Drawing.Point(109, 13)
        Me.MarginsGroup.Name = "Frame6"
        Me.MarginsGroup.Size = New System.Drawing.Size(211, 75)
        Me.MarginsGroup.TabIndex = 26
        Me.MarginsGroup.TabStop = False
        Me.MarginsGroup.Tag = "33027"
        Me.MarginsGroup.Text = "页边距 (厘米)"
        '
        'MarginBottomBox
        '
        Me.MarginBottomBox.BackColor = System.Drawing.SystemColors.Window
        Me.MarginBottomBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.MarginBottomBox.CustomButton.Image = Nothing
        Me.MarginBottomBox.CustomButton.Location = New System.Drawing.Point(29, 1)
        Me.MarginBottomBox.CustomButton.Name = ""
        Me.MarginBottomBox.CustomButton.Size = New System.Drawing.Size(19, 19)
        Me.MarginBottomBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MarginBottomBox.CustomButton.TabIndex = 1
        Me.MarginBottomBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MarginBottomBox.CustomButton.UseSelectable = True
        Me.MarginBottomBox.CustomButton.Visible = False
        Me.MarginBottomBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.MarginBottomBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MarginBottomBox.Lines = New String(-1) {}
        Me.MarginBottomBox.Location = New System.Drawing.Point(151, 48)
        Me.MarginBottomBox.MaxLength = 10
        Me.MarginBottomBox.Name = "txtMarginB"
        Me.MarginBottomBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MarginBottomBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MarginBottomBox.SelectedText = ""
        Me.MarginBottomBox.SelectionLength = 0
        Me.MarginBottomBox.SelectionStart = 0
        Me.MarginBottomBox.ShortcutsEnabled = True
        Me.MarginBottomBox.Size = New System.Drawing.Size(49, 21)
        Me.MarginBottomBox.TabIndex = 30
        Me.MarginBottomBox.UseSelectable = True
        Me.MarginBottomBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MarginBottomBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.MarginBottomBox.WordWrap = True
        '
        'MarginRightBox
        '
        Me.MarginRightBox.BackColor = System.Drawing.SystemColors.Window
        Me.MarginRightBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.MarginRightBox.CustomButton.Image = Nothing
        Me.MarginRightBox.CustomButton.Location = New System.Drawing.Point(29, 1)
        Me.MarginRightBox.CustomButton.Name = ""
        Me.MarginRightBox.CustomButton.Size = New System.Drawing.Size(19, 19)
        Me.MarginRightBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MarginRightBox.CustomButton.TabIndex = 1
        Me.MarginRightBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MarginRightBox.CustomButton.UseSelectable = True
        Me.MarginRightBox.CustomButton.Visible = False
        Me.MarginRightBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.MarginRightBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MarginRightBox.Lines = New String(-1) {}
        Me.MarginRightBox.Location = New System.Drawing.Point(151, 22)
        Me.MarginRightBox.MaxLength = 10
        Me.MarginRightBox.Name = "txtMarginR"
        Me.MarginRightBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MarginRightBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MarginRightBox.SelectedText = ""
        Me.MarginRightBox.SelectionLength = 0
        Me.MarginRightBox.SelectionStart = 0
        Me.MarginRightBox.ShortcutsEnabled = True
        Me.MarginRightBox.Size = New System.Drawing.Size(49, 21)
        Me.MarginRightBox.TabIndex = 29
        Me.MarginRightBox.UseSelectable = True
        Me.MarginRightBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MarginRightBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.MarginRightBox.WordWrap = True
        '
        'MarginLeftBox
        '
        Me.MarginLeftBox.BackColor = System.Drawing.SystemColors.Window
        Me.MarginLeftBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.MarginLeftBox.CustomButton.Image = Nothing
        Me.MarginLeftBox.CustomButton.Location = New System.Drawing.Point(29, 1)
        Me.MarginLeftBox.CustomButton.Name = ""
        Me.MarginLeftBox.CustomButton.Size = New System.Drawing.Size(19, 19)
        Me.MarginLeftBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MarginLeftBox.CustomButton.TabIndex = 1
        Me.MarginLeftBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MarginLeftBox.CustomButton.UseSelectable = True
        Me.MarginLeftBox.CustomButton.Visible = False
        Me.MarginLeftBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.MarginLeftBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MarginLeftBox.Lines = New String(-1) {}
        Me.MarginLeftBox.Location = New System.Drawing.Point(41, 22)
        Me.MarginLeftBox.MaxLength = 10
        Me.MarginLeftBox.Name = "txtMarginL"
        Me.MarginLeftBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MarginLeftBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MarginLeftBox.SelectedText = ""
        Me.MarginLeftBox.SelectionLength = 0
        Me.MarginLeftBox.SelectionStart = 0
        Me.MarginLeftBox.ShortcutsEnabled = True
        Me.MarginLeftBox.Size = New System.Drawing.Size(49, 21)
        Me.MarginLeftBox.TabIndex = 28
        Me.MarginLeftBox.UseSelectable = True
        Me.MarginLeftBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MarginLeftBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.MarginLeftBox.WordWrap = True
        '
        'MarginTopBox
        '
        Me.MarginTopBox.BackColor = System.Drawing.SystemColors.Window
        Me.MarginTopBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.MarginTopBox.CustomButton.Image = Nothing
        Me.MarginTopBox.CustomButton.Location = New System.Drawing.Point(29, 1)
        Me.MarginTopBox.CustomButton.Name = ""
        Me.MarginTopBox.CustomButton.Size = New System.Drawing.Size(19, 19)
        Me.MarginTopBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MarginTopBox.CustomButton.TabIndex = 1
        Me.MarginTopBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MarginTopBox.CustomButton.UseSelectable = True
        Me.MarginTopBox.CustomButton.Visible = False
        Me.MarginTopBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.MarginTopBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MarginTopBox.Lines = New String(-1) {}
        Me.MarginTopBox.Location = New System.Drawing.Point(41, 48)
        Me.MarginTopBox.MaxLength = 10
        Me.MarginTopBox.Name = "txtMarginT"
        Me.MarginTopBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MarginTopBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MarginTopBox.SelectedText = ""
        Me.MarginTopBox.SelectionLength = 0
        Me.MarginTopBox.SelectionStart = 0
        Me.MarginTopBox.ShortcutsEnabled = True
        Me.MarginTopBox.Size = New System.Drawing.Size(49, 21)
        Me.MarginTopBox.TabIndex = 27
        Me.MarginTopBox.UseSelectable = True
        Me.MarginTopBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MarginTopBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.MarginTopBox.WordWrap = True
        '
        'MarginTopCaption
        '
        Me.MarginTopCaption.AutoSize = True
        Me.MarginTopCaption.BackColor = System.Drawing.Color.Transparent
        Me.MarginTopCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.MarginTopCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MarginTopCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MarginTopCaption.Location = New System.Drawing.Point(6, 50)
        Me.MarginTopCaption.Name = "Label17"
        Me.MarginTopCaption.Size = New System.Drawing.Size(34, 17)
        Me.MarginTopCaption.TabIndex = 34
        Me.MarginTopCaption.Tag = "33067"
        Me.MarginTopCaption.Text = "Top:"
        '
        'MarginBottomCaption
        '
        Me.MarginBottomCaption.AutoSize = True
        Me.MarginBottomCaption.BackColor = System.Drawing.Color.Transparent
        Me.MarginBottomCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.MarginBottomCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MarginBottomCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MarginBottomCaption.Location = New System.Drawing.Point(96, 50)
        Me.MarginBottomCaption.Name = "Label18"
        Me.MarginBottomCaption.Size = New System.Drawing.Size(54, 17)
        Me.MarginBottomCaption.TabIndex = 33
        Me.MarginBottomCaption.Tag = "33068"
        Me.MarginBottomCaption.Text = "Bottom:"
        '
        'MarginLeftCaption
        '
        Me.MarginLeftCaption.AutoSize = True
        Me.MarginLeftCaption.BackColor = System.Drawing.Color.Transparent
        Me.MarginLeftCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.MarginLeftCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MarginLeftCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MarginLeftCaption.Location = New System.Drawing.Point(6, 24)
        Me.MarginLeftCaption.Name = "Label15"
        Me.MarginLeftCaption.Size = New System.Drawing.Size(32, 17)
        Me.MarginLeftCaption.TabIndex = 32
        Me.MarginLeftCaption.Tag = "33065"
        Me.MarginLeftCaption.Text = "Left:"
        '
        'MarginRightCaption
        '
        Me.MarginRightCaption.AutoSize = True
        Me.MarginRightCaption.BackColor = System.Drawing.Color.Transparent
        Me.MarginRightCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.MarginRightCaption.FontSize = MetroFramework.MetroLabelSize.Small
        Me.MarginRightCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MarginRightCaption.Location = New System.Drawing.Point(96, 24)
        Me.MarginRightCaption.Name = "Label16"
        Me.MarginRightCaption.Size = New System.Drawing.Size(41, 17)
        Me.MarginRightCaption.TabIndex = 31
        Me.MarginRightCaption.Tag = "33066"
        Me.MarginRightCaption.Text = "Right:"
        '
        'PrintGroup
        '
        Me.PrintGroup.BackColor = System.Drawing.Color.Transparent
        Me.PrintGroup.Controls.Add(Me.IgnoreColorCheck)
        Me.PrintGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintGroup.Location = New System.Drawing.Point(326, 13)
        Me.PrintGroup.Name = "Frame1"
        Me.PrintGroup.Size = New System.Drawing.Size(123, 75)
        Me.PrintGroup.TabIndex = 35
        Me.PrintGroup.TabStop = False
        Me.PrintGroup.Tag = "33034"
        Me.PrintGroup.Text = "打印"
        '
        'IgnoreColorCheck
        '
        Me.IgnoreColorCheck.BackColor = System.Drawing.Color.Transparent
        Me.IgnoreColorCheck.Checked = True
        Me.IgnoreColorCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.IgnoreColorCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.IgnoreColorCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IgnoreColorCheck.Location = New System.Drawing.Point(14, 24)
        Me.IgnoreColorCheck.Name = "chkIgnoreColor"
        Me.IgnoreColorCheck.Size = New System.Drawing.Size(103, 19)
        Me.IgnoreColorCheck.TabIndex = 36
        Me.IgnoreColorCheck.Tag = "33025"
        Me.IgnoreColorCheck.Text = "单色打印"
        Me.IgnoreColorCheck.UseSelectable = True
        '
        'UnitGroup
        '
        Me.UnitGroup.BackColor = System.Drawing.Color.Transparent
        Me.UnitGroup.Controls.Add(Me.CentimeterRadio)
        Me.UnitGroup.Controls.Add(Me.InchRadio)
        Me.UnitGroup.Controls.Add(Me.PointRadio)
        Me.UnitGroup.Enabled = False
        Me.UnitGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitGroup.Location = New System.Drawing.Point(291, 128)
        Me.UnitGroup.Name = "frmUnit"
        Me.UnitGroup.Size = New System.Drawing.Size(158, 81)
        Me.UnitGroup.TabIndex = 42
        Me.UnitGroup.TabStop = False
        Me.UnitGroup.Tag = "33039"
        Me.UnitGroup.Text = "单位"
        '
        'CentimeterRadio
        '
        Me.CentimeterRadio.BackColor = System.Drawing.Color.Transparent
        Me.CentimeterRadio.Checked = True
        Me.CentimeterRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.CentimeterRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CentimeterRadio.Location = New System.Drawing.Point(12, 14)
        Me.CentimeterRadio.Name = "_optUnit_0"
        Me.CentimeterRadio.Size = New System.Drawing.Size(113, 19)
        Me.CentimeterRadio.TabIndex = 45
        Me.CentimeterRadio.TabStop = True
        Me.CentimeterRadio.Tag = "33040"
        Me.CentimeterRadio.Text = "厘米"
        Me.CentimeterRadio.UseSelectable = True
        '
        'InchRadio
        '
        Me.InchRadio.BackColor = System.Drawing.Color.Transparent
        Me.InchRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.InchRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InchRadio.Location = New System.Drawing.Point(12, 34)
        Me.InchRadio.Name = "_optUnit_1"
        Me.InchRadio.Size = New System.Drawing.Size(113, 19)
        Me.InchRadio.TabIndex = 44
        Me.InchRadio.TabStop = True
        Me.InchRadio.Tag = "33041"
        Me.InchRadio.Text = "英寸"
        Me.InchRadio.UseSelectable = True
        '
        'PointRadio
        '
        Me.PointRadio.BackColor = System.Drawing.Color.Transparent
        Me.PointRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.PointRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PointRadio.Location = New System.Drawing.Point(12, 54)
        Me.PointRadio.Name = "_optUnit_2"
        Me.PointRadio.Size = New System.Drawing.Size(113, 19)
        Me.PointRadio.TabIndex = 43
        Me.PointRadio.TabStop = True
        Me.PointRadio.Tag = "33042"
        Me.PointRadio.Text = "磅"
        Me.PointRadio.UseSelectable = True
        '
        'SelectPaperButton
        '
        Me.SelectPaperButton.BackColor = System.Drawing.SystemColors.Control
        Me.SelectPaperButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectPaperButton.Enabled = False
        Me.SelectPaperButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectPaperButton.Location = New System.Drawing.Point(420, 99)
        Me.SelectPaperButton.Name = "cmdSelPaper"
        Me.SelectPaperButton.Size = New System.Drawing.Size(29, 25)
        Me.SelectPaperButton.TabIndex = 61
        Me.SelectPaperButton.Text = "..."
        Me.SelectPaperButton.UseSelectable = True
        '
        'PaperSizeBox
        '
        Me.PaperSizeBox.BackColor = System.Drawing.SystemColors.Window
        Me.PaperSizeBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.PaperSizeBox.CustomButton.Image = Nothing
        Me.PaperSizeBox.CustomButton.Location = New System.Drawing.Point(296, 1)
        Me.PaperSizeBox.CustomButton.Name = ""
        Me.PaperSizeBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.PaperSizeBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.PaperSizeBox.CustomButton.TabIndex = 1
        Me.PaperSizeBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.PaperSizeBox.CustomButton.UseSelectable = True
        Me.PaperSizeBox.CustomButton.Visible = False
        Me.PaperSizeBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.PaperSizeBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PaperSizeBox.Lines = New String(-1) {}
        Me.PaperSizeBox.Location = New System.Drawing.Point(94, 99)
        Me.PaperSizeBox.MaxLength = 0
        Me.PaperSizeBox.Name = "txtPaperSize"
        Me.PaperSizeBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PaperSizeBox.ReadOnly = True
        Me.PaperSizeBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.PaperSizeBox.SelectedText = ""
        Me.PaperSizeBox.SelectionLength = 0
        Me.PaperSizeBox.SelectionStart = 0
        Me.PaperSizeBox.ShortcutsEnabled = True
        Me.PaperSizeBox.Size = New System.Drawing.Size(320, 25)
        Me.PaperSizeBox.TabIndex = 62
        Me.PaperSizeBox.UseSelectable = True
        Me.PaperSizeBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.PaperSizeBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.PaperSizeBox.WordWrap = True
        '
        'HeaderAndFooterTab
        '
        Me.HeaderAndFooterTab.BackColor = System.Drawing.SystemColors.Window
        Me.HeaderAndFooterTab.Controls.Add(Me.FooterCellSelector)
        Me.HeaderAndFooterTab.Controls.Add(Me.FooterBox)
        Me.HeaderAndFooterTab.Controls.Add(Me.HeaderCellSelector)
        Me.HeaderAndFooterTab.Controls.Add(Me.HeaderBox)
        Me.HeaderAndFooterTab.Controls.Add(Me.FooterRowsCaption)
        Me.HeaderAndFooterTab.Controls.Add(Me.FooterLabel)
        Me.HeaderAndFooterTab.Controls.Add(Me.HeaderRowsCaption)
        Me.HeaderAndFooterTab.Controls.Add(Me.HeaderLabel)
        Me.HeaderAndFooterTab.Controls.Add(Me.HeaderTextCaption)
        Me.HeaderAndFooterTab.Controls.Add(Me.FooterTextCaption)
        Me.HeaderAndFooterTab.Controls.Add(Me.SetFooterButton)
        Me.HeaderAndFooterTab.Controls.Add(Me.RemoveFooterButton)
        Me.HeaderAndFooterTab.Controls.Add(Me.RemoveHeaderButton)
        Me.HeaderAndFooterTab.Controls.Add(Me.SetHeaderButton)
        Me.HeaderAndFooterTab.Controls.Add(Me.HeaderPicturePanel)
        Me.HeaderAndFooterTab.Controls.Add(Me.FooterPicturePanel)
        Me.HeaderAndFooterTab.Controls.Add(Me.FooterFixedCheck)
        Me.HeaderAndFooterTab.Controls.Add(Me.ReportFooterFixedCheck)
        Me.HeaderAndFooterTab.Location = New System.Drawing.Point(4, 22)
        Me.HeaderAndFooterTab.Name = "HeaderAndFooter"
        Me.HeaderAndFooterTab.Size = New System.Drawing.Size(463, 309)
        Me.HeaderAndFooterTab.TabIndex = 1
        Me.HeaderAndFooterTab.Tag = "R33002"
        Me.HeaderAndFooterTab.Text = "Header/Footer"
        '
        'FooterCellSelector
        '
        Me.FooterCellSelector.BackColor = System.Drawing.SystemColors.Control
        Me.FooterCellSelector.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterCellSelector.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FooterCellSelector.Image = CType(resources.GetObject("CommandCellSelectorFooter.Image"), System.Drawing.Image)
        Me.FooterCellSelector.Location = New System.Drawing.Point(264, 172)
        Me.FooterCellSelector.Name = "CommandCellSelectorFooter"
        Me.FooterCellSelector.Size = New System.Drawing.Size(21, 21)
        Me.FooterCellSelector.TabIndex = 60
        Me.FooterCellSelector.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.FooterCellSelector.UseVisualStyleBackColor = False
        '
        'FooterBox
        '
        Me.FooterBox.BackColor = System.Drawing.SystemColors.Window
        Me.FooterBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.FooterBox.CustomButton.Image = Nothing
        Me.FooterBox.CustomButton.Location = New System.Drawing.Point(185, 1)
        Me.FooterBox.CustomButton.Name = ""
        Me.FooterBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.FooterBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FooterBox.CustomButton.TabIndex = 1
        Me.FooterBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FooterBox.CustomButton.UseSelectable = True
        Me.FooterBox.CustomButton.Visible = False
        Me.FooterBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FooterBox.Lines = New String(-1) {}
        Me.FooterBox.Location = New System.Drawing.Point(78, 170)
        Me.FooterBox.MaxLength = 0
        Me.FooterBox.Name = "txtFooter"
        Me.FooterBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FooterBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FooterBox.SelectedText = ""
        Me.FooterBox.SelectionLength = 0
        Me.FooterBox.SelectionStart = 0
        Me.FooterBox.ShortcutsEnabled = True
        Me.FooterBox.Size = New System.Drawing.Size(209, 25)
        Me.FooterBox.TabIndex = 5
        Me.FooterBox.UseSelectable = True
        Me.FooterBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FooterBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FooterBox.WordWrap = True
        '
        'HeaderCellSelector
        '
        Me.HeaderCellSelector.BackColor = System.Drawing.SystemColors.Control
        Me.HeaderCellSelector.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderCellSelector.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderCellSelector.Image = CType(resources.GetObject("CommandCellSelectorHeader.Image"), System.Drawing.Image)
        Me.HeaderCellSelector.Location = New System.Drawing.Point(266, 54)
        Me.HeaderCellSelector.Name = "CommandCellSelectorHeader"
        Me.HeaderCellSelector.Size = New System.Drawing.Size(21, 21)
        Me.HeaderCellSelector.TabIndex = 59
        Me.HeaderCellSelector.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.HeaderCellSelector.UseVisualStyleBackColor = False
        '
        'HeaderBox
        '
        Me.HeaderBox.BackColor = System.Drawing.SystemColors.Window
        Me.HeaderBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.HeaderBox.CustomButton.Image = Nothing
        Me.HeaderBox.CustomButton.Location = New System.Drawing.Point(185, 1)
        Me.HeaderBox.CustomButton.Name = ""
        Me.HeaderBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.HeaderBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.HeaderBox.CustomButton.TabIndex = 1
        Me.HeaderBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.HeaderBox.CustomButton.UseSelectable = True
        Me.HeaderBox.CustomButton.Visible = False
        Me.HeaderBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HeaderBox.Lines = New String(-1) {}
        Me.HeaderBox.Location = New System.Drawing.Point(80, 52)
        Me.HeaderBox.MaxLength = 0
        Me.HeaderBox.Name = "txtHeader"
        Me.HeaderBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.HeaderBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.HeaderBox.SelectedText = ""
        Me.HeaderBox.SelectionLength = 0
        Me.HeaderBox.SelectionStart = 0
        Me.HeaderBox.ShortcutsEnabled = True
        Me.HeaderBox.Size = New System.Drawing.Size(209, 25)
        Me.HeaderBox.TabIndex = 14
        Me.HeaderBox.UseSelectable = True
        Me.HeaderBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.HeaderBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.HeaderBox.WordWrap = True
        '
        'FooterRowsCaption
        '
        Me.FooterRowsCaption.AutoSize = True
        Me.FooterRowsCaption.BackColor = System.Drawing.Color.Transparent
        Me.FooterRowsCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterRowsCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FooterRowsCaption.Location = New System.Drawing.Point(4, 172)
        Me.FooterRowsCaption.Name = "Label2"
        Me.FooterRowsCaption.Size = New System.Drawing.Size(97, 20)
        Me.FooterRowsCaption.TabIndex = 6
        Me.FooterRowsCaption.Tag = "33010"
        Me.FooterRowsCaption.Text = "Footer row(s)"
        '
        'FooterLabel
        '
        Me.FooterLabel.BackColor = System.Drawing.Color.Transparent
        Me.FooterLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.FooterLabel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FooterLabel.Location = New System.Drawing.Point(72, 130)
        Me.FooterLabel.Name = "LabelFooter"
        Me.FooterLabel.Size = New System.Drawing.Size(379, 39)
        Me.FooterLabel.TabIndex = 7
        Me.FooterLabel.Tag = "33009"
        Me.FooterLabel.Text = "Click the bulb, then pick up the page footer rows from the Excel worksheet."
        Me.FooterLabel.UseCustomForeColor = True
        Me.FooterLabel.WrapToLine = True
        '
        'HeaderRowsCaption
        '
        Me.HeaderRowsCaption.AutoSize = True
        Me.HeaderRowsCaption.BackColor = System.Drawing.Color.Transparent
        Me.HeaderRowsCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderRowsCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderRowsCaption.Location = New System.Drawing.Point(2, 54)
        Me.HeaderRowsCaption.Name = "Label3"
        Me.HeaderRowsCaption.Size = New System.Drawing.Size(106, 20)
        Me.HeaderRowsCaption.TabIndex = 15
        Me.HeaderRowsCaption.Tag = "33011"
        Me.HeaderRowsCaption.Text = "Header row(s):"
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.HeaderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.HeaderLabel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.HeaderLabel.Location = New System.Drawing.Point(74, 24)
        Me.HeaderLabel.Name = "LabelHeader"
        Me.HeaderLabel.Size = New System.Drawing.Size(319, 17)
        Me.HeaderLabel.TabIndex = 16
        Me.HeaderLabel.Tag = "33012"
        Me.HeaderLabel.Text = "请点击""灯泡""按钮，用鼠标在 Excel 工作表上选择页首行。"
        Me.HeaderLabel.UseCustomForeColor = True
        '
        'HeaderTextCaption
        '
        Me.HeaderTextCaption.AutoSize = True
        Me.HeaderTextCaption.BackColor = System.Drawing.Color.Transparent
        Me.HeaderTextCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderTextCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderTextCaption.Location = New System.Drawing.Point(4, 9)
        Me.HeaderTextCaption.Name = "Label1"
        Me.HeaderTextCaption.Size = New System.Drawing.Size(61, 20)
        Me.HeaderTextCaption.TabIndex = 19
        Me.HeaderTextCaption.Tag = "33043"
        Me.HeaderTextCaption.Text = "Header:"
        '
        'FooterTextCaption
        '
        Me.FooterTextCaption.AutoSize = True
        Me.FooterTextCaption.BackColor = System.Drawing.Color.Transparent
        Me.FooterTextCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterTextCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FooterTextCaption.Location = New System.Drawing.Point(4, 114)
        Me.FooterTextCaption.Name = "Label4"
        Me.FooterTextCaption.Size = New System.Drawing.Size(55, 20)
        Me.FooterTextCaption.TabIndex = 21
        Me.FooterTextCaption.Tag = "33044"
        Me.FooterTextCaption.Text = "Footer:"
        '
        'SetFooterButton
        '
        Me.SetFooterButton.BackColor = System.Drawing.SystemColors.Control
        Me.SetFooterButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SetFooterButton.Enabled = False
        Me.SetFooterButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SetFooterButton.Location = New System.Drawing.Point(292, 253)
        Me.SetFooterButton.Name = "CommandSetFooter"
        Me.SetFooterButton.Size = New System.Drawing.Size(141, 25)
        Me.SetFooterButton.TabIndex = 3
        Me.SetFooterButton.Tag = "33070"
        Me.SetFooterButton.Text = "设置页尾行 (&S)"
        Me.SetFooterButton.UseSelectable = True
        Me.SetFooterButton.Visible = False
        '
        'RemoveFooterButton
        '
        Me.RemoveFooterButton.BackColor = System.Drawing.SystemColors.Control
        Me.RemoveFooterButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.RemoveFooterButton.Enabled = False
        Me.RemoveFooterButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RemoveFooterButton.Location = New System.Drawing.Point(292, 170)
        Me.RemoveFooterButton.Name = "CommandRemoveFooter"
        Me.RemoveFooterButton.Size = New System.Drawing.Size(157, 25)
        Me.RemoveFooterButton.TabIndex = 4
        Me.RemoveFooterButton.Tag = "33004"
        Me.RemoveFooterButton.Text = "清除对页尾行的指定 (&D)"
        Me.RemoveFooterButton.UseSelectable = True
        '
        'RemoveHeaderButton
        '
        Me.RemoveHeaderButton.BackColor = System.Drawing.SystemColors.Control
        Me.RemoveHeaderButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.RemoveHeaderButton.Enabled = False
        Me.RemoveHeaderButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RemoveHeaderButton.Location = New System.Drawing.Point(294, 52)
        Me.RemoveHeaderButton.Name = "CommandRemoveHeader"
        Me.RemoveHeaderButton.Size = New System.Drawing.Size(157, 25)
        Me.RemoveHeaderButton.TabIndex = 13
        Me.RemoveHeaderButton.Tag = "33007"
        Me.RemoveHeaderButton.Text = "清除对页首行的指定 (&D)"
        Me.RemoveHeaderButton.UseSelectable = True
        '
        'SetHeaderButton
        '
        Me.SetHeaderButton.BackColor = System.Drawing.SystemColors.Control
        Me.SetHeaderButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SetHeaderButton.Enabled = False
        Me.SetHeaderButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SetHeaderButton.Location = New System.Drawing.Point(144, 253)
        Me.SetHeaderButton.Name = "CommandSetHeader"
        Me.SetHeaderButton.Size = New System.Drawing.Size(141, 25)
        Me.SetHeaderButton.TabIndex = 17
        Me.SetHeaderButton.Tag = "33069"
        Me.SetHeaderButton.Text = "设置页首行 (&S)"
        Me.SetHeaderButton.UseSelectable = True
        Me.SetHeaderButton.Visible = False
        '
        'HeaderPicturePanel
        '
        Me.HeaderPicturePanel.BackColor = System.Drawing.Color.Transparent
        Me.HeaderPicturePanel.Controls.Add(Me.HeaderLineOne)
        Me.HeaderPicturePanel.Controls.Add(Me.HeaderLineZero)
        Me.HeaderPicturePanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.HeaderPicturePanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeaderPicturePanel.Location = New System.Drawing.Point(74, 10)
        Me.HeaderPicturePanel.Name = "Picture1"
        Me.HeaderPicturePanel.Size = New System.Drawing.Size(373, 11)
        Me.HeaderPicturePanel.TabIndex = 18
        Me.HeaderPicturePanel.TabStop = True
        '
        'HeaderLineOne
        '
        Me.HeaderLineOne.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.HeaderLineOne.Location = New System.Drawing.Point(20, 4)
        Me.HeaderLineOne.Name = "_Line1_1"
        Me.HeaderLineOne.Size = New System.Drawing.Size(798, 1)
        Me.HeaderLineOne.TabIndex = 0
        '
        'HeaderLineZero
        '
        Me.HeaderLineZero.BackColor = System.Drawing.Color.White
        Me.HeaderLineZero.Location = New System.Drawing.Point(20, 6)
        Me.HeaderLineZero.Name = "_Line1_0"
        Me.HeaderLineZero.Size = New System.Drawing.Size(780, 1)
        Me.HeaderLineZero.TabIndex = 1
        '
        'FooterPicturePanel
        '
        Me.FooterPicturePanel.BackColor = System.Drawing.Color.Transparent
        Me.FooterPicturePanel.Controls.Add(Me.FooterLineTwo)
        Me.FooterPicturePanel.Controls.Add(Me.FooterLineThree)
        Me.FooterPicturePanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterPicturePanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FooterPicturePanel.Location = New System.Drawing.Point(72, 116)
        Me.FooterPicturePanel.Name = "Picture2"
        Me.FooterPicturePanel.Size = New System.Drawing.Size(373, 11)
        Me.FooterPicturePanel.TabIndex = 20
        Me.FooterPicturePanel.TabStop = True
        '
        'FooterLineTwo
        '
        Me.FooterLineTwo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FooterLineTwo.Location = New System.Drawing.Point(20, 4)
        Me.FooterLineTwo.Name = "_Line1_2"
        Me.FooterLineTwo.Size = New System.Drawing.Size(780, 1)
        Me.FooterLineTwo.TabIndex = 0
        '
        'FooterLineThree
        '
        Me.FooterLineThree.BackColor = System.Drawing.Color.White
        Me.FooterLineThree.Location = New System.Drawing.Point(20, 5)
        Me.FooterLineThree.Name = "_Line1_3"
        Me.FooterLineThree.Size = New System.Drawing.Size(780, 1)
        Me.FooterLineThree.TabIndex = 1
        '
        'FooterFixedCheck
        '
        Me.FooterFixedCheck.BackColor = System.Drawing.Color.Transparent
        Me.FooterFixedCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.FooterFixedCheck.Enabled = False
        Me.FooterFixedCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FooterFixedCheck.Location = New System.Drawing.Point(74, 199)
        Me.FooterFixedCheck.Name = "chkFooterFixed"
        Me.FooterFixedCheck.Size = New System.Drawing.Size(345, 21)
        Me.FooterFixedCheck.TabIndex = 64
        Me.FooterFixedCheck.Tag = "33073"
        Me.FooterFixedCheck.Text = "每页页尾固定在页面底部"
        Me.FooterFixedCheck.UseSelectable = True
        '
        'ReportFooterFixedCheck
        '
        Me.ReportFooterFixedCheck.BackColor = System.Drawing.Color.Transparent
        Me.ReportFooterFixedCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReportFooterFixedCheck.Enabled = False
        Me.ReportFooterFixedCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReportFooterFixedCheck.Location = New System.Drawing.Point(74, 221)
        Me.ReportFooterFixedCheck.Name = "chkRptFooterFixed"
        Me.ReportFooterFixedCheck.Size = New System.Drawing.Size(345, 21)
        Me.ReportFooterFixedCheck.TabIndex = 65
        Me.ReportFooterFixedCheck.Tag = "33074"
        Me.ReportFooterFixedCheck.Text = "文档尾固定在页面底部"
        Me.ReportFooterFixedCheck.UseSelectable = True
        '
        'ExpressionTab
        '
        Me.ExpressionTab.BackColor = System.Drawing.SystemColors.Window
        Me.ExpressionTab.Controls.Add(Me.Grid)
        Me.ExpressionTab.Controls.Add(Me.PrintVarLabel)
        Me.ExpressionTab.Location = New System.Drawing.Point(4, 22)
        Me.ExpressionTab.Name = "Expression"
        Me.ExpressionTab.Size = New System.Drawing.Size(463, 309)
        Me.ExpressionTab.TabIndex = 2
        Me.ExpressionTab.Tag = "R33003"
        Me.ExpressionTab.Text = "Expression"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.Grid.AutoSort = False
        Me.Grid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Grid.CanPaste2Popup = False
        Me.Grid.ChkMultiSelect = False
        Me.Grid.ClickCellToChecked = True
        Me.Grid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.Grid.ColumnHeadersHeight = 30
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.DefaultCellStyle = DataGridViewCellStyle1
        Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Grid.GridColor = System.Drawing.SystemColors.Control
        Me.Grid.ImageValue = Nothing
        Me.Grid.Location = New System.Drawing.Point(7, 33)
        Me.Grid.MultiSelect = False
        Me.Grid.MultiSelectChecked = False
        Me.Grid.Name = "GridVars"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.Grid.RowHeadersWidth = 30
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        Me.Grid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.Grid.RowTemplate.Height = 23
        Me.Grid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.Grid.Size = New System.Drawing.Size(442, 265)
        Me.Grid.TabIndex = 8
        Me.Grid.Value = Nothing
        Me.Grid.ValueIsIcon = False
        '
        'PrintVarLabel
        '
        Me.PrintVarLabel.AutoSize = True
        Me.PrintVarLabel.BackColor = System.Drawing.Color.Transparent
        Me.PrintVarLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrintVarLabel.ForeColor = System.Drawing.SystemColors.Highlight
        Me.PrintVarLabel.Location = New System.Drawing.Point(7, 13)
        Me.PrintVarLabel.Name = "LabelPrintVar"
        Me.PrintVarLabel.Size = New System.Drawing.Size(371, 20)
        Me.PrintVarLabel.TabIndex = 10
        Me.PrintVarLabel.Tag = "33008"
        Me.PrintVarLabel.Text = "请点击""灯泡""图标，用鼠标在 Excel 工作表上选择单元格。"
        Me.PrintVarLabel.UseCustomForeColor = True
        '
        'InvoiceTab
        '
        Me.InvoiceTab.BackColor = System.Drawing.SystemColors.Window
        Me.InvoiceTab.Controls.Add(Me.OverprintCheckBox)
        Me.InvoiceTab.Controls.Add(Me.PrintFieldsGroup)
        Me.InvoiceTab.Location = New System.Drawing.Point(4, 22)
        Me.InvoiceTab.Name = "TblInvoice"
        Me.InvoiceTab.Size = New System.Drawing.Size(463, 309)
        Me.InvoiceTab.TabIndex = 3
        Me.InvoiceTab.Tag = "R33029"
        Me.InvoiceTab.Text = "TblInvoice"
        '
        'OverprintCheckBox
        '
        Me.OverprintCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.OverprintCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.OverprintCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OverprintCheckBox.Location = New System.Drawing.Point(18, 12)
        Me.OverprintCheckBox.Name = "chkOverprint"
        Me.OverprintCheckBox.Size = New System.Drawing.Size(347, 19)
        Me.OverprintCheckBox.TabIndex = 49
        Me.OverprintCheckBox.Tag = "33054"
        Me.OverprintCheckBox.Text = "使用套打"
        Me.OverprintCheckBox.UseSelectable = True
        '
        'PrintFieldsGroup
        '
        Me.PrintFieldsGroup.BackColor = System.Drawing.Color.Transparent
        Me.PrintFieldsGroup.Controls.Add(Me.SelectRangeButton)
        Me.PrintFieldsGroup.Controls.Add(Me.PrintFieldsTextBox)
        Me.PrintFieldsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintFieldsGroup.Location = New System.Drawing.Point(8, 36)
        Me.PrintFieldsGroup.Name = "fraPrintFlds"
        Me.PrintFieldsGroup.Size = New System.Drawing.Size(440, 259)
        Me.PrintFieldsGroup.TabIndex = 46
        Me.PrintFieldsGroup.TabStop = False
        Me.PrintFieldsGroup.Tag = "33055"
        Me.PrintFieldsGroup.Text = "选择要打印的字段:"
        '
        'SelectRangeButton
        '
        Me.SelectRangeButton.BackColor = System.Drawing.SystemColors.Control
        Me.SelectRangeButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectRangeButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectRangeButton.Location = New System.Drawing.Point(289, 13)
        Me.SelectRangeButton.Name = "cmdSelRng"
        Me.SelectRangeButton.Size = New System.Drawing.Size(145, 25)
        Me.SelectRangeButton.TabIndex = 47
        Me.SelectRangeButton.Tag = "33071"
        Me.SelectRangeButton.Text = "Select..."
        Me.SelectRangeButton.UseSelectable = True
        '
        'PrintFieldsTextBox
        '
        Me.PrintFieldsTextBox.Location = New System.Drawing.Point(6, 44)
        Me.PrintFieldsTextBox.Name = "txtPrintFlds"
        Me.PrintFieldsTextBox.ReadOnly = True
        Me.PrintFieldsTextBox.Size = New System.Drawing.Size(428, 209)
        Me.PrintFieldsTextBox.TabIndex = 48
        Me.PrintFieldsTextBox.Text = ""
        '
        'HiddenFieldsTab
        '
        Me.HiddenFieldsTab.BackColor = System.Drawing.SystemColors.Window
        Me.HiddenFieldsTab.Controls.Add(Me.NotPrintFieldsCaption)
        Me.HiddenFieldsTab.Controls.Add(Me.SelectNotPrintFieldsButton)
        Me.HiddenFieldsTab.Controls.Add(Me.NotPrintAreaCombo)
        Me.HiddenFieldsTab.Controls.Add(Me.NotPrintFieldsTextBox)
        Me.HiddenFieldsTab.Location = New System.Drawing.Point(4, 22)
        Me.HiddenFieldsTab.Name = "hiddenFlds"
        Me.HiddenFieldsTab.Size = New System.Drawing.Size(463, 309)
        Me.HiddenFieldsTab.TabIndex = 4
        Me.HiddenFieldsTab.Tag = "R33056"
        Me.HiddenFieldsTab.Text = "Hidden Fields"
        '
        'NotPrintFieldsCaption
        '
        Me.NotPrintFieldsCaption.AutoSize = True
        Me.NotPrintFieldsCaption.BackColor = System.Drawing.Color.Transparent
        Me.NotPrintFieldsCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.NotPrintFieldsCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NotPrintFieldsCaption.Location = New System.Drawing.Point(7, 13)
        Me.NotPrintFieldsCaption.Name = "Label5"
        Me.NotPrintFieldsCaption.Size = New System.Drawing.Size(82, 20)
        Me.NotPrintFieldsCaption.TabIndex = 53
        Me.NotPrintFieldsCaption.Tag = "33059"
        Me.NotPrintFieldsCaption.Text = "不打印字段:"
        '
        'SelectNotPrintFieldsButton
        '
        Me.SelectNotPrintFieldsButton.BackColor = System.Drawing.SystemColors.Control
        Me.SelectNotPrintFieldsButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelectNotPrintFieldsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectNotPrintFieldsButton.Location = New System.Drawing.Point(312, 13)
        Me.SelectNotPrintFieldsButton.Name = "cmdSelFldsNotPrint"
        Me.SelectNotPrintFieldsButton.Size = New System.Drawing.Size(145, 25)
        Me.SelectNotPrintFieldsButton.TabIndex = 50
        Me.SelectNotPrintFieldsButton.Tag = "33071"
        Me.SelectNotPrintFieldsButton.Text = "Select..."
        Me.SelectNotPrintFieldsButton.UseSelectable = True
        '
        'NotPrintAreaCombo
        '
        Me.NotPrintAreaCombo.BackColor = System.Drawing.SystemColors.Window
        Me.NotPrintAreaCombo.Cursor = System.Windows.Forms.Cursors.Default
        Me.NotPrintAreaCombo.DisplayMember = "text"
        Me.NotPrintAreaCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.NotPrintAreaCombo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NotPrintAreaCombo.ItemData = Nothing
        Me.NotPrintAreaCombo.ItemHeight = 22
        Me.NotPrintAreaCombo.Location = New System.Drawing.Point(117, 13)
        Me.NotPrintAreaCombo.Name = "cboNotPrintArea"
        Me.NotPrintAreaCombo.Size = New System.Drawing.Size(189, 28)
        Me.NotPrintAreaCombo.TabIndex = 51
        Me.NotPrintAreaCombo.UseSelectable = True
        Me.NotPrintAreaCombo.ValueMember = "item"
        '
        'NotPrintFieldsTextBox
        '
        Me.NotPrintFieldsTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.NotPrintFieldsTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.NotPrintFieldsTextBox.CustomButton.Image = Nothing
        Me.NotPrintFieldsTextBox.CustomButton.Location = New System.Drawing.Point(190, 1)
        Me.NotPrintFieldsTextBox.CustomButton.Name = ""
        Me.NotPrintFieldsTextBox.CustomButton.Size = New System.Drawing.Size(259, 259)
        Me.NotPrintFieldsTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.NotPrintFieldsTextBox.CustomButton.TabIndex = 1
        Me.NotPrintFieldsTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.NotPrintFieldsTextBox.CustomButton.UseSelectable = True
        Me.NotPrintFieldsTextBox.CustomButton.Visible = False
        Me.NotPrintFieldsTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NotPrintFieldsTextBox.Lines = New String(-1) {}
        Me.NotPrintFieldsTextBox.Location = New System.Drawing.Point(7, 44)
        Me.NotPrintFieldsTextBox.MaxLength = 0
        Me.NotPrintFieldsTextBox.Multiline = True
        Me.NotPrintFieldsTextBox.Name = "txtFldsNotPrint"
        Me.NotPrintFieldsTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NotPrintFieldsTextBox.ReadOnly = True
        Me.NotPrintFieldsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NotPrintFieldsTextBox.SelectedText = ""
        Me.NotPrintFieldsTextBox.SelectionLength = 0
        Me.NotPrintFieldsTextBox.SelectionStart = 0
        Me.NotPrintFieldsTextBox.ShortcutsEnabled = True
        Me.NotPrintFieldsTextBox.Size = New System.Drawing.Size(450, 261)
        Me.NotPrintFieldsTextBox.TabIndex = 52
        Me.NotPrintFieldsTextBox.UseSelectable = True
        Me.NotPrintFieldsTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NotPrintFieldsTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.NotPrintFieldsTextBox.WordWrap = True
        '
        'AdvancedTab
        '
        Me.AdvancedTab.BackColor = System.Drawing.SystemColors.Window
        Me.AdvancedTab.Controls.Add(Me.CustomWatermarkRadio)
        Me.AdvancedTab.Controls.Add(Me.SystemWatermarkRadio)
        Me.AdvancedTab.Controls.Add(Me.NoWatermarkRadio)
        Me.AdvancedTab.Controls.Add(Me.WaterMarkSettingButton)
        Me.AdvancedTab.Controls.Add(Me.WebPrintGroup)
        Me.AdvancedTab.Controls.Add(Me.ClientOptionsGroup)
        Me.AdvancedTab.Location = New System.Drawing.Point(4, 22)
        Me.AdvancedTab.Name = "Advanced"
        Me.AdvancedTab.Size = New System.Drawing.Size(463, 309)
        Me.AdvancedTab.TabIndex = 5
        Me.AdvancedTab.Tag = "R33028"
        Me.AdvancedTab.Text = "Advanced"
        '
        'CustomWatermarkRadio
        '
        Me.CustomWatermarkRadio.AutoSize = True
        Me.CustomWatermarkRadio.Location = New System.Drawing.Point(185, 229)
        Me.CustomWatermarkRadio.Name = "optCustomWaterMarking"
        Me.CustomWatermarkRadio.Size = New System.Drawing.Size(84, 17)
        Me.CustomWatermarkRadio.TabIndex = 70
        Me.CustomWatermarkRadio.Tag = "59126"
        Me.CustomWatermarkRadio.Text = "自定义水印"
        Me.CustomWatermarkRadio.UseSelectable = True
        '
        'SystemWatermarkRadio
        '
        Me.SystemWatermarkRadio.AutoSize = True
        Me.SystemWatermarkRadio.Location = New System.Drawing.Point(108, 229)
        Me.SystemWatermarkRadio.Name = "optSysWaterMarking"
        Me.SystemWatermarkRadio.Size = New System.Drawing.Size(72, 17)
        Me.SystemWatermarkRadio.TabIndex = 69
        Me.SystemWatermarkRadio.Tag = "59125"
        Me.SystemWatermarkRadio.Text = "系统水印"
        Me.SystemWatermarkRadio.UseSelectable = True
        '
        'NoWatermarkRadio
        '
        Me.NoWatermarkRadio.AutoSize = True
        Me.NoWatermarkRadio.Checked = True
        Me.NoWatermarkRadio.Location = New System.Drawing.Point(19, 229)
        Me.NoWatermarkRadio.Name = "optNoWaterMarking"
        Me.NoWatermarkRadio.Size = New System.Drawing.Size(84, 17)
        Me.NoWatermarkRadio.TabIndex = 68
        Me.NoWatermarkRadio.TabStop = True
        Me.NoWatermarkRadio.Tag = "59124"
        Me.NoWatermarkRadio.Text = "不使用水印"
        Me.NoWatermarkRadio.UseSelectable = True
        '
        'WaterMarkSettingButton
        '
        Me.WaterMarkSettingButton.Location = New System.Drawing.Point(307, 229)
        Me.WaterMarkSettingButton.Name = "btnWaterMarkingSetting"
        Me.WaterMarkSettingButton.Size = New System.Drawing.Size(75, 23)
        Me.WaterMarkSettingButton.TabIndex = 67
        Me.WaterMarkSettingButton.Tag = "R62813"
        Me.WaterMarkSettingButton.Text = "自定义水印"
        Me.WaterMarkSettingButton.UseSelectable = True
        '
        'WebPrintGroup
        '
        Me.WebPrintGroup.BackColor = System.Drawing.Color.Transparent
        Me.WebPrintGroup.Controls.Add(Me.WebFooterTextBox)
        Me.WebPrintGroup.Controls.Add(Me.WebHeaderTextBox)
        Me.WebPrintGroup.Controls.Add(Me.WebFooterLabel)
        Me.WebPrintGroup.Controls.Add(Me.WebHeaderLabel)
        Me.WebPrintGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WebPrintGroup.Location = New System.Drawing.Point(7, 17)
        Me.WebPrintGroup.Name = "Frame4"
        Me.WebPrintGroup.Size = New System.Drawing.Size(421, 135)
        Me.WebPrintGroup.TabIndex = 54
        Me.WebPrintGroup.TabStop = False
        Me.WebPrintGroup.Tag = "33045"
        Me.WebPrintGroup.Text = "使用IE浏览器打印时使用以下设置："
        '
        'WebFooterTextBox
        '
        Me.WebFooterTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.WebFooterTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.WebFooterTextBox.CustomButton.Image = Nothing
        Me.WebFooterTextBox.CustomButton.Location = New System.Drawing.Point(369, 1)
        Me.WebFooterTextBox.CustomButton.Name = ""
        Me.WebFooterTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.WebFooterTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.WebFooterTextBox.CustomButton.TabIndex = 1
        Me.WebFooterTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.WebFooterTextBox.CustomButton.UseSelectable = True
        Me.WebFooterTextBox.CustomButton.Visible = False
        Me.WebFooterTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.WebFooterTextBox.Lines = New String(-1) {}
        Me.WebFooterTextBox.Location = New System.Drawing.Point(12, 97)
        Me.WebFooterTextBox.MaxLength = 100
        Me.WebFooterTextBox.Name = "txtWebFooter"
        Me.WebFooterTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.WebFooterTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.WebFooterTextBox.SelectedText = ""
        Me.WebFooterTextBox.SelectionLength = 0
        Me.WebFooterTextBox.SelectionStart = 0
        Me.WebFooterTextBox.ShortcutsEnabled = True
        Me.WebFooterTextBox.Size = New System.Drawing.Size(393, 25)
        Me.WebFooterTextBox.TabIndex = 56
        Me.WebFooterTextBox.UseSelectable = True
        Me.WebFooterTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.WebFooterTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.WebFooterTextBox.WordWrap = True
        '
        'WebHeaderTextBox
        '
        Me.WebHeaderTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.WebHeaderTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        '
        '
        '
        Me.WebHeaderTextBox.CustomButton.Image = Nothing
        Me.WebHeaderTextBox.CustomButton.Location = New System.Drawing.Point(369, 1)
        Me.WebHeaderTextBox.CustomButton.Name = ""
        Me.WebHeaderTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.WebHeaderTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.WebHeaderTextBox.CustomButton.TabIndex = 1
        Me.WebHeaderTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.WebHeaderTextBox.CustomButton.UseSelectable = True
        Me.WebHeaderTextBox.CustomButton.Visible = False
        Me.WebHeaderTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.WebHeaderTextBox.Lines = New String(-1) {}
        Me.WebHeaderTextBox.Location = New System.Drawing.Point(12, 45)
        Me.WebHeaderTextBox.MaxLength = 100
        Me.WebHeaderTextBox.Name = "txtWebHeader"
        Me.WebHeaderTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.WebHeaderTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.WebHeaderTextBox.SelectedText = ""
        Me.WebHeaderTextBox.SelectionLength = 0
        Me.WebHeaderTextBox.SelectionStart = 0
        Me.WebHeaderTextBox.ShortcutsEnabled = True
        Me.WebHeaderTextBox.Size = New System.Drawing.Size(393, 25)
        Me.WebHeaderTextBox.TabIndex = 55
        Me.WebHeaderTextBox.UseSelectable = True
        Me.WebHeaderTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.WebHeaderTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.WebHeaderTextBox.WordWrap = True
        '
        'WebFooterLabel
        '
        Me.WebFooterLabel.AutoSize = True
        Me.WebFooterLabel.BackColor = System.Drawing.Color.Transparent
        Me.WebFooterLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.WebFooterLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WebFooterLabel.Location = New System.Drawing.Point(12, 74)
        Me.WebFooterLabel.Name = "Label14"
        Me.WebFooterLabel.Size = New System.Drawing.Size(51, 20)
        Me.WebFooterLabel.TabIndex = 58
        Me.WebFooterLabel.Tag = "33047"
        Me.WebFooterLabel.Text = "页脚："
        '
        'WebHeaderLabel
        '
        Me.WebHeaderLabel.AutoSize = True
        Me.WebHeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.WebHeaderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.WebHeaderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WebHeaderLabel.Location = New System.Drawing.Point(12, 22)
        Me.WebHeaderLabel.Name = "Label13"
        Me.WebHeaderLabel.Size = New System.Drawing.Size(51, 20)
        Me.WebHeaderLabel.TabIndex = 57
        Me.WebHeaderLabel.Tag = "33046"
        Me.WebHeaderLabel.Text = "页眉："
        '
        'ClientOptionsGroup
        '
        Me.ClientOptionsGroup.BackColor = System.Drawing.Color.Transparent
        Me.ClientOptionsGroup.Controls.Add(Me.RefreshHeightCheckBox)
        Me.ClientOptionsGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ClientOptionsGroup.Location = New System.Drawing.Point(7, 158)
        Me.ClientOptionsGroup.Name = "Frame2"
        Me.ClientOptionsGroup.Size = New System.Drawing.Size(421, 55)
        Me.ClientOptionsGroup.TabIndex = 66
        Me.ClientOptionsGroup.TabStop = False
        Me.ClientOptionsGroup.Tag = "33075"
        Me.ClientOptionsGroup.Text = "客户端扩展属性："
        '
        'RefreshHeightCheckBox
        '
        Me.RefreshHeightCheckBox.AutoSize = True
        Me.RefreshHeightCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.RefreshHeightCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.RefreshHeightCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RefreshHeightCheckBox.Location = New System.Drawing.Point(12, 24)
        Me.RefreshHeightCheckBox.Name = "chkRefreshHeight"
        Me.RefreshHeightCheckBox.Size = New System.Drawing.Size(384, 17)
        Me.RefreshHeightCheckBox.TabIndex = 67
        Me.RefreshHeightCheckBox.Tag = "33076"
        Me.RefreshHeightCheckBox.Text = "打印前同步因自动扩展而改变的行高 (勾选此选项可能导致效率降低)"
        Me.RefreshHeightCheckBox.UseSelectable = True
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "delete")
        '
        'BulbButton
        '
        Me.BulbButton.BackColor = System.Drawing.SystemColors.Control
        Me.BulbButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.BulbButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BulbButton.Image = CType(resources.GetObject("PictureBulb.Image"), System.Drawing.Image)
        Me.BulbButton.Location = New System.Drawing.Point(142, 388)
        Me.BulbButton.Name = "PictureBulb"
        Me.BulbButton.Size = New System.Drawing.Size(21, 21)
        Me.BulbButton.TabIndex = 60
        Me.BulbButton.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BulbButton.UseVisualStyleBackColor = False
        Me.BulbButton.Visible = False
        '
        'PreviewButton
        '
        Me.PreviewButton.BackColor = System.Drawing.SystemColors.Control
        Me.PreviewButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.PreviewButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PreviewButton.Location = New System.Drawing.Point(242, 384)
        Me.PreviewButton.Name = "btnPreview"
        Me.PreviewButton.Size = New System.Drawing.Size(75, 25)
        Me.PreviewButton.TabIndex = 1
        Me.PreviewButton.Tag = "62602"
        Me.PreviewButton.Text = "预览"
        Me.PreviewButton.UseSelectable = True
        '
        'PageSetupDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(498, 428)
        Me.Controls.Add(Me.BulbButton)
        Me.Controls.Add(Me.PreviewButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.SettingsTabs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Name = "frmDgn_PrintProp"
        Me.Resizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "33000"
        Me.Text = "指定报表打印属性"
        Me.SettingsTabs.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.GeneralTab.PerformLayout()
        Me.ZoomGroup.ResumeLayout(False)
        Me.ZoomGroup.PerformLayout()
        Me.PaperSizeGroup.ResumeLayout(False)
        Me.PaperSizeGroup.PerformLayout()
        Me.OrientationGroup.ResumeLayout(False)
        Me.MarginsGroup.ResumeLayout(False)
        Me.MarginsGroup.PerformLayout()
        Me.PrintGroup.ResumeLayout(False)
        Me.UnitGroup.ResumeLayout(False)
        Me.HeaderAndFooterTab.ResumeLayout(False)
        Me.HeaderAndFooterTab.PerformLayout()
        Me.HeaderPicturePanel.ResumeLayout(False)
        Me.FooterPicturePanel.ResumeLayout(False)
        Me.ExpressionTab.ResumeLayout(False)
        Me.ExpressionTab.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InvoiceTab.ResumeLayout(False)
        Me.PrintFieldsGroup.ResumeLayout(False)
        Me.HiddenFieldsTab.ResumeLayout(False)
        Me.HiddenFieldsTab.PerformLayout()
        Me.AdvancedTab.ResumeLayout(False)
        Me.AdvancedTab.PerformLayout()
        Me.WebPrintGroup.ResumeLayout(False)
        Me.WebPrintGroup.PerformLayout()
        Me.ClientOptionsGroup.ResumeLayout(False)
        Me.ClientOptionsGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
