Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_WaterMarkingSetting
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
    '可以使用 Windows 窗体设计器修改它

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WatermarkTypeLabel = New MetroFramework.Controls.MetroLabel
        Me.ImageTypeRadio = New MetroFramework.Controls.MetroRadioButton
        Me.TextTypeRadio = New MetroFramework.Controls.MetroRadioButton
        Me.ContentTextBox = New MetroFramework.Controls.MetroTextBox
        Me.ContentLabel = New MetroFramework.Controls.MetroLabel
        Me.FontNameTextBox = New MetroFramework.Controls.MetroTextBox
        Me.FontNameLabel = New MetroFramework.Controls.MetroLabel
        Me.SelectFontButton = New MetroFramework.Controls.MetroButton
        Me.FontSizeUpDown = New System.Windows.Forms.NumericUpDown
        Me.FontSizeLabel = New MetroFramework.Controls.MetroLabel
        Me.FontColorButton = New MetroFramework.Controls.MetroButton
        Me.FontColorLabel = New MetroFramework.Controls.MetroLabel
        Me.AngleHintLabel = New MetroFramework.Controls.MetroLabel
        Me.AngleUpDown = New System.Windows.Forms.NumericUpDown
        Me.AngleLabel = New MetroFramework.Controls.MetroLabel
        Me.OpacityHintLabel = New MetroFramework.Controls.MetroLabel
        Me.OpacityUpDown = New System.Windows.Forms.NumericUpDown
        Me.OpacityLabel = New MetroFramework.Controls.MetroLabel
        Me.PreviewPictureBox = New System.Windows.Forms.PictureBox
        Me.SelectImageButton = New MetroFramework.Controls.MetroButton
        Me.ImageLabel = New MetroFramework.Controls.MetroLabel
        Me.PositionPanel = New System.Windows.Forms.Panel
        Me.TiledRadio = New MetroFramework.Controls.MetroRadioButton
        Me.CenterRadio = New MetroFramework.Controls.MetroRadioButton
        Me.BottomRightRadio = New MetroFramework.Controls.MetroRadioButton
        Me.BottomCenterRadio = New MetroFramework.Controls.MetroRadioButton
        Me.BottomLeftRadio = New MetroFramework.Controls.MetroRadioButton
        Me.TopRightRadio = New MetroFramework.Controls.MetroRadioButton
        Me.TopCenterRadio = New MetroFramework.Controls.MetroRadioButton
        Me.TopLeftRadio = New MetroFramework.Controls.MetroRadioButton
        Me.PositionLabel = New MetroFramework.Controls.MetroLabel
        Me.OkButton = New MetroFramework.Controls.MetroButton
        Me.CancelButton = New MetroFramework.Controls.MetroButton
        Me.ContentButton = New MetroFramework.Controls.MetroButton
        Me.ImageWidthTextBox = New MetroFramework.Controls.MetroTextBox
        Me.ImageHeightTextBox = New MetroFramework.Controls.MetroTextBox
        Me.ImageWidthLabel = New MetroFramework.Controls.MetroLabel
        Me.ImageHeightLabel = New MetroFramework.Controls.MetroLabel
        Me.PreviewButton = New MetroFramework.Controls.MetroButton
        CType(Me.FontSizeUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AngleUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpacityUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PositionPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.WatermarkTypeLabel.AutoSize = True
        Me.WatermarkTypeLabel.BackColor = System.Drawing.Color.Transparent
        Me.WatermarkTypeLabel.Location = New System.Drawing.Point(13, 44)
        Me.WatermarkTypeLabel.Name = "Label10"
        Me.WatermarkTypeLabel.Size = New System.Drawing.Size(79, 20)
        Me.WatermarkTypeLabel.TabIndex = 10
        Me.WatermarkTypeLabel.Tag = "33089"
        Me.WatermarkTypeLabel.Text = "水印类型："
        '
        'optImage
        '
        Me.ImageTypeRadio.AutoSize = True
        Me.ImageTypeRadio.BackColor = System.Drawing.Color.Transparent
        Me.ImageTypeRadio.Location = New System.Drawing.Point(171, 46)
        Me.ImageTypeRadio.Name = "optImage"
        Me.ImageTypeRadio.Size = New System.Drawing.Size(60, 17)
        Me.ImageTypeRadio.TabIndex = 13
        Me.ImageTypeRadio.Tag = "33091"
        Me.ImageTypeRadio.Text = "图片型"
        Me.ImageTypeRadio.UseSelectable = True
        '
        'optText
        '
        Me.TextTypeRadio.AutoSize = True
        Me.TextTypeRadio.BackColor = System.Drawing.Color.Transparent
        Me.TextTypeRadio.Checked = True
        Me.TextTypeRadio.Location = New System.Drawing.Point(106, 46)
        Me.TextTypeRadio.Name = "optText"
        Me.TextTypeRadio.Size = New System.Drawing.Size(60, 17)
        Me.TextTypeRadio.TabIndex = 12
        Me.TextTypeRadio.TabStop = True
        Me.TextTypeRadio.Tag = "33090"
        Me.TextTypeRadio.Text = "文字型"
        Me.TextTypeRadio.UseSelectable = True
        '
        'txtContent
        '
        '
        '
        '
        Me.ContentTextBox.CustomButton.Image = Nothing
        Me.ContentTextBox.CustomButton.Location = New System.Drawing.Point(100, 1)
        Me.ContentTextBox.CustomButton.Name = ""
        Me.ContentTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.ContentTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ContentTextBox.CustomButton.TabIndex = 1
        Me.ContentTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ContentTextBox.CustomButton.UseSelectable = True
        Me.ContentTextBox.CustomButton.Visible = False
        Me.ContentTextBox.Lines = New String(-1) {}
        Me.ContentTextBox.Location = New System.Drawing.Point(106, 72)
        Me.ContentTextBox.MaxLength = 32767
        Me.ContentTextBox.Name = "txtContent"
        Me.ContentTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ContentTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ContentTextBox.SelectedText = ""
        Me.ContentTextBox.SelectionLength = 0
        Me.ContentTextBox.SelectionStart = 0
        Me.ContentTextBox.ShortcutsEnabled = True
        Me.ContentTextBox.Size = New System.Drawing.Size(124, 25)
        Me.ContentTextBox.TabIndex = 30
        Me.ContentTextBox.UseSelectable = True
        Me.ContentTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ContentTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ContentTextBox.WordWrap = True
        '
        'Label22
        '
        Me.ContentLabel.AutoSize = True
        Me.ContentLabel.BackColor = System.Drawing.Color.Transparent
        Me.ContentLabel.Location = New System.Drawing.Point(13, 74)
        Me.ContentLabel.Name = "Label22"
        Me.ContentLabel.Size = New System.Drawing.Size(79, 20)
        Me.ContentLabel.TabIndex = 29
        Me.ContentLabel.Tag = "33092"
        Me.ContentLabel.Text = "水印内容："
        '
        'txtFontName
        '
        '
        '
        '
        Me.FontNameTextBox.CustomButton.Image = Nothing
        Me.FontNameTextBox.CustomButton.Location = New System.Drawing.Point(100, 1)
        Me.FontNameTextBox.CustomButton.Name = ""
        Me.FontNameTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.FontNameTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.FontNameTextBox.CustomButton.TabIndex = 1
        Me.FontNameTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.FontNameTextBox.CustomButton.UseSelectable = True
        Me.FontNameTextBox.CustomButton.Visible = False
        Me.FontNameTextBox.Lines = New String() {"宋体"}
        Me.FontNameTextBox.Location = New System.Drawing.Point(106, 104)
        Me.FontNameTextBox.MaxLength = 32767
        Me.FontNameTextBox.Name = "txtFontName"
        Me.FontNameTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FontNameTextBox.ReadOnly = True
        Me.FontNameTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.FontNameTextBox.SelectedText = ""
        Me.FontNameTextBox.SelectionLength = 0
        Me.FontNameTextBox.SelectionStart = 0
        Me.FontNameTextBox.ShortcutsEnabled = True
        Me.FontNameTextBox.Size = New System.Drawing.Size(124, 25)
        Me.FontNameTextBox.TabIndex = 34
        Me.FontNameTextBox.Text = "宋体"
        Me.FontNameTextBox.UseSelectable = True
        Me.FontNameTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.FontNameTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.FontNameTextBox.WordWrap = True
        '
        'Label21
        '
        Me.FontNameLabel.AutoSize = True
        Me.FontNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.FontNameLabel.Location = New System.Drawing.Point(13, 106)
        Me.FontNameLabel.Name = "Label21"
        Me.FontNameLabel.Size = New System.Drawing.Size(79, 20)
        Me.FontNameLabel.TabIndex = 33
        Me.FontNameLabel.Tag = "33093"
        Me.FontNameLabel.Text = "水印字体："
        '
        'btnSelFont
        '
        Me.SelectFontButton.Location = New System.Drawing.Point(236, 104)
        Me.SelectFontButton.Name = "btnSelFont"
        Me.SelectFontButton.Size = New System.Drawing.Size(36, 25)
        Me.SelectFontButton.TabIndex = 37
        Me.SelectFontButton.Text = "..."
        Me.SelectFontButton.UseSelectable = True
        '
        'FontSize
        '
        Me.FontSizeUpDown.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FontSizeUpDown.Location = New System.Drawing.Point(106, 136)
        Me.FontSizeUpDown.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.FontSizeUpDown.Name = "FontSize"
        Me.FontSizeUpDown.Size = New System.Drawing.Size(124, 26)
        Me.FontSizeUpDown.TabIndex = 36
        Me.FontSizeUpDown.Value = New Decimal(New Integer() {12, 0, 0, 0})
        '
        'Label20
        '
        Me.FontSizeLabel.AutoSize = True
        Me.FontSizeLabel.BackColor = System.Drawing.Color.Transparent
        Me.FontSizeLabel.Location = New System.Drawing.Point(14, 139)
        Me.FontSizeLabel.Name = "Label20"
        Me.FontSizeLabel.Size = New System.Drawing.Size(79, 20)
        Me.FontSizeLabel.TabIndex = 35
        Me.FontSizeLabel.Tag = "33094"
        Me.FontSizeLabel.Text = "字体大小："
        '
        'btnFontColor
        '
        Me.FontColorButton.BackColor = System.Drawing.Color.Black
        Me.FontColorButton.Location = New System.Drawing.Point(106, 169)
        Me.FontColorButton.Name = "btnFontColor"
        Me.FontColorButton.Size = New System.Drawing.Size(124, 25)
        Me.FontColorButton.TabIndex = 39
        Me.FontColorButton.UseCustomBackColor = True
        Me.FontColorButton.UseSelectable = True
        '
        'Label24
        '
        Me.FontColorLabel.AutoSize = True
        Me.FontColorLabel.BackColor = System.Drawing.Color.Transparent
        Me.FontColorLabel.Location = New System.Drawing.Point(14, 171)
        Me.FontColorLabel.Name = "Label24"
        Me.FontColorLabel.Size = New System.Drawing.Size(79, 20)
        Me.FontColorLabel.TabIndex = 38
        Me.FontColorLabel.Tag = "33095"
        Me.FontColorLabel.Text = "字体颜色："
        '
        'Label23
        '
        Me.AngleHintLabel.AutoSize = True
        Me.AngleHintLabel.BackColor = System.Drawing.Color.Transparent
        Me.AngleHintLabel.ForeColor = System.Drawing.Color.Blue
        Me.AngleHintLabel.Location = New System.Drawing.Point(175, 204)
        Me.AngleHintLabel.Name = "Label23"
        Me.AngleHintLabel.Size = New System.Drawing.Size(79, 20)
        Me.AngleHintLabel.TabIndex = 42
        Me.AngleHintLabel.Text = "（0~359）"
        Me.AngleHintLabel.UseCustomForeColor = True
        '
        'Angle
        '
        Me.AngleUpDown.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.AngleUpDown.Location = New System.Drawing.Point(106, 201)
        Me.AngleUpDown.Maximum = New Decimal(New Integer() {359, 0, 0, 0})
        Me.AngleUpDown.Name = "Angle"
        Me.AngleUpDown.Size = New System.Drawing.Size(63, 26)
        Me.AngleUpDown.TabIndex = 41
        '
        'Label25
        '
        Me.AngleLabel.AutoSize = True
        Me.AngleLabel.BackColor = System.Drawing.Color.Transparent
        Me.AngleLabel.Location = New System.Drawing.Point(14, 204)
        Me.AngleLabel.Name = "Label25"
        Me.AngleLabel.Size = New System.Drawing.Size(79, 20)
        Me.AngleLabel.TabIndex = 40
        Me.AngleLabel.Tag = "33096"
        Me.AngleLabel.Text = "旋转角度："
        '
        'Label26
        '
        Me.OpacityHintLabel.AutoSize = True
        Me.OpacityHintLabel.BackColor = System.Drawing.Color.Transparent
        Me.OpacityHintLabel.ForeColor = System.Drawing.Color.Blue
        Me.OpacityHintLabel.Location = New System.Drawing.Point(176, 237)
        Me.OpacityHintLabel.Name = "Label26"
        Me.OpacityHintLabel.Size = New System.Drawing.Size(79, 20)
        Me.OpacityHintLabel.TabIndex = 47
        Me.OpacityHintLabel.Text = "（1~255）"
        Me.OpacityHintLabel.UseCustomForeColor = True
        '
        '_Opacity
        '
        Me.OpacityUpDown.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OpacityUpDown.Location = New System.Drawing.Point(106, 234)
        Me.OpacityUpDown.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.OpacityUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.OpacityUpDown.Name = "_Opacity"
        Me.OpacityUpDown.Size = New System.Drawing.Size(63, 26)
        Me.OpacityUpDown.TabIndex = 46
        Me.OpacityUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label27
        '
        Me.OpacityLabel.AutoSize = True
        Me.OpacityLabel.BackColor = System.Drawing.Color.Transparent
        Me.OpacityLabel.Location = New System.Drawing.Point(14, 237)
        Me.OpacityLabel.Name = "Label27"
        Me.OpacityLabel.Size = New System.Drawing.Size(65, 20)
        Me.OpacityLabel.TabIndex = 45
        Me.OpacityLabel.Tag = "33097"
        Me.OpacityLabel.Text = "透明度："
        '
        'picPreview
        '
        Me.PreviewPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PreviewPictureBox.Location = New System.Drawing.Point(336, 67)
        Me.PreviewPictureBox.Name = "picPreview"
        Me.PreviewPictureBox.Size = New System.Drawing.Size(100, 92)
        Me.PreviewPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PreviewPictureBox.TabIndex = 51
        Me.PreviewPictureBox.TabStop = False
        '
        'btnSelImage
        '
        Me.SelectImageButton.Location = New System.Drawing.Point(442, 67)
        Me.SelectImageButton.Name = "btnSelImage"
        Me.SelectImageButton.Size = New System.Drawing.Size(37, 25)
        Me.SelectImageButton.TabIndex = 50
        Me.SelectImageButton.Text = "..."
        Me.SelectImageButton.UseSelectable = True
        '
        'Label28
        '
        Me.ImageLabel.AutoSize = True
        Me.ImageLabel.BackColor = System.Drawing.Color.Transparent
        Me.ImageLabel.Location = New System.Drawing.Point(289, 46)
        Me.ImageLabel.Name = "Label28"
        Me.ImageLabel.Size = New System.Drawing.Size(79, 20)
        Me.ImageLabel.TabIndex = 49
        Me.ImageLabel.Tag = "33098"
        Me.ImageLabel.Text = "选择图片："
        '
        'Panel1
        '
        Me.PositionPanel.BackColor = System.Drawing.Color.Transparent
        Me.PositionPanel.Controls.Add(Me.TiledRadio)
        Me.PositionPanel.Controls.Add(Me.CenterRadio)
        Me.PositionPanel.Controls.Add(Me.BottomRightRadio)
        Me.PositionPanel.Controls.Add(Me.BottomCenterRadio)
        Me.PositionPanel.Controls.Add(Me.BottomLeftRadio)
        Me.PositionPanel.Controls.Add(Me.TopRightRadio)
        Me.PositionPanel.Controls.Add(Me.TopCenterRadio)
        Me.PositionPanel.Controls.Add(Me.TopLeftRadio)
        Me.PositionPanel.Location = New System.Drawing.Point(336, 174)
        Me.PositionPanel.Name = "Panel1"
        Me.PositionPanel.Size = New System.Drawing.Size(166, 97)
        Me.PositionPanel.TabIndex = 53
        '
        'rdoTiled
        '
        Me.TiledRadio.AutoSize = True
        Me.TiledRadio.Location = New System.Drawing.Point(83, 75)
        Me.TiledRadio.Name = "rdoTiled"
        Me.TiledRadio.Size = New System.Drawing.Size(48, 17)
        Me.TiledRadio.TabIndex = 7
        Me.TiledRadio.Tag = "R62815"
        Me.TiledRadio.Text = "平铺"
        Me.TiledRadio.UseSelectable = True
        '
        'rdoCenter
        '
        Me.CenterRadio.AutoSize = True
        Me.CenterRadio.Checked = True
        Me.CenterRadio.Location = New System.Drawing.Point(6, 75)
        Me.CenterRadio.Name = "rdoCenter"
        Me.CenterRadio.Size = New System.Drawing.Size(48, 17)
        Me.CenterRadio.TabIndex = 6
        Me.CenterRadio.TabStop = True
        Me.CenterRadio.Tag = "62807"
        Me.CenterRadio.Text = "中心"
        Me.CenterRadio.UseSelectable = True
        '
        'rdoBottomRight
        '
        Me.BottomRightRadio.AutoSize = True
        Me.BottomRightRadio.Location = New System.Drawing.Point(83, 52)
        Me.BottomRightRadio.Name = "rdoBottomRight"
        Me.BottomRightRadio.Size = New System.Drawing.Size(60, 17)
        Me.BottomRightRadio.TabIndex = 5
        Me.BottomRightRadio.Tag = "62806"
        Me.BottomRightRadio.Text = "右下角"
        Me.BottomRightRadio.UseSelectable = True
        '
        'rdoBottomMiddle
        '
        Me.BottomCenterRadio.AutoSize = True
        Me.BottomCenterRadio.Location = New System.Drawing.Point(6, 52)
        Me.BottomCenterRadio.Name = "rdoBottomMiddle"
        Me.BottomCenterRadio.Size = New System.Drawing.Size(48, 17)
        Me.BottomCenterRadio.TabIndex = 4
        Me.BottomCenterRadio.Tag = "62805"
        Me.BottomCenterRadio.Text = "中下"
        Me.BottomCenterRadio.UseSelectable = True
        '
        'rdoBottomLeft
        '
        Me.BottomLeftRadio.AutoSize = True
        Me.BottomLeftRadio.Location = New System.Drawing.Point(83, 29)
        Me.BottomLeftRadio.Name = "rdoBottomLeft"
        Me.BottomLeftRadio.Size = New System.Drawing.Size(60, 17)
        Me.BottomLeftRadio.TabIndex = 3
        Me.BottomLeftRadio.Tag = "62804"
        Me.BottomLeftRadio.Text = "左下角"
        Me.BottomLeftRadio.UseSelectable = True
        '
        'rdoTopRight
        '
        Me.TopRightRadio.AutoSize = True
        Me.TopRightRadio.Location = New System.Drawing.Point(6, 29)
        Me.TopRightRadio.Name = "rdoTopRight"
        Me.TopRightRadio.Size = New System.Drawing.Size(60, 17)
        Me.TopRightRadio.TabIndex = 2
        Me.TopRightRadio.Tag = "62803"
        Me.TopRightRadio.Text = "右上角"
        Me.TopRightRadio.UseSelectable = True
        '
        'rdoTopMiddle
        '
        Me.TopCenterRadio.AutoSize = True
        Me.TopCenterRadio.Location = New System.Drawing.Point(83, 7)
        Me.TopCenterRadio.Name = "rdoTopMiddle"
        Me.TopCenterRadio.Size = New System.Drawing.Size(48, 17)
        Me.TopCenterRadio.TabIndex = 1
        Me.TopCenterRadio.Tag = "62802"
        Me.TopCenterRadio.Text = "中上"
        Me.TopCenterRadio.UseSelectable = True
        '
        'rdoTopLeft
        '
        Me.TopLeftRadio.AutoSize = True
        Me.TopLeftRadio.Location = New System.Drawing.Point(6, 6)
        Me.TopLeftRadio.Name = "rdoTopLeft"
        Me.TopLeftRadio.Size = New System.Drawing.Size(60, 17)
        Me.TopLeftRadio.TabIndex = 0
        Me.TopLeftRadio.Tag = "62801"
        Me.TopLeftRadio.Text = "左上角"
        Me.TopLeftRadio.UseSelectable = True
        '
        'Label29
        '
        Me.PositionLabel.AutoSize = True
        Me.PositionLabel.BackColor = System.Drawing.Color.Transparent
        Me.PositionLabel.Location = New System.Drawing.Point(289, 174)
        Me.PositionLabel.Name = "Label29"
        Me.PositionLabel.Size = New System.Drawing.Size(51, 20)
        Me.PositionLabel.TabIndex = 52
        Me.PositionLabel.Tag = "33099"
        Me.PositionLabel.Text = "位置："
        '
        'btnOk
        '
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(344, 290)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 54
        Me.OkButton.Tag = "R1"
        Me.OkButton.Text = "保存"
        Me.OkButton.UseSelectable = True
        '
        'btnCancel
        '
        Me.CancelButton.Location = New System.Drawing.Point(427, 290)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 55
        Me.CancelButton.Tag = "R2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        '
        'btnContent
        '
        Me.ContentButton.Location = New System.Drawing.Point(236, 72)
        Me.ContentButton.Name = "btnContent"
        Me.ContentButton.Size = New System.Drawing.Size(36, 25)
        Me.ContentButton.TabIndex = 56
        Me.ContentButton.Text = "..."
        Me.ContentButton.UseSelectable = True
        '
        'txtImgWidth
        '
        '
        '
        '
        Me.ImageWidthTextBox.CustomButton.Image = Nothing
        Me.ImageWidthTextBox.CustomButton.Location = New System.Drawing.Point(41, 1)
        Me.ImageWidthTextBox.CustomButton.Name = ""
        Me.ImageWidthTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.ImageWidthTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ImageWidthTextBox.CustomButton.TabIndex = 1
        Me.ImageWidthTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ImageWidthTextBox.CustomButton.UseSelectable = True
        Me.ImageWidthTextBox.CustomButton.Visible = False
        Me.ImageWidthTextBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.ImageWidthTextBox.Lines = New String(-1) {}
        Me.ImageWidthTextBox.Location = New System.Drawing.Point(106, 266)
        Me.ImageWidthTextBox.MaxLength = 4
        Me.ImageWidthTextBox.Name = "txtImgWidth"
        Me.ImageWidthTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ImageWidthTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ImageWidthTextBox.SelectedText = ""
        Me.ImageWidthTextBox.SelectionLength = 0
        Me.ImageWidthTextBox.SelectionStart = 0
        Me.ImageWidthTextBox.ShortcutsEnabled = True
        Me.ImageWidthTextBox.Size = New System.Drawing.Size(65, 25)
        Me.ImageWidthTextBox.TabIndex = 57
        Me.ImageWidthTextBox.UseSelectable = True
        Me.ImageWidthTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ImageWidthTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ImageWidthTextBox.WordWrap = True
        '
        'txtImgHeight
        '
        '
        '
        '
        Me.ImageHeightTextBox.CustomButton.Image = Nothing
        Me.ImageHeightTextBox.CustomButton.Location = New System.Drawing.Point(41, 1)
        Me.ImageHeightTextBox.CustomButton.Name = ""
        Me.ImageHeightTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.ImageHeightTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ImageHeightTextBox.CustomButton.TabIndex = 1
        Me.ImageHeightTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ImageHeightTextBox.CustomButton.UseSelectable = True
        Me.ImageHeightTextBox.CustomButton.Visible = False
        Me.ImageHeightTextBox.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.ImageHeightTextBox.Lines = New String(-1) {}
        Me.ImageHeightTextBox.Location = New System.Drawing.Point(106, 297)
        Me.ImageHeightTextBox.MaxLength = 4
        Me.ImageHeightTextBox.Name = "txtImgHeight"
        Me.ImageHeightTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ImageHeightTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ImageHeightTextBox.SelectedText = ""
        Me.ImageHeightTextBox.SelectionLength = 0
        Me.ImageHeightTextBox.SelectionStart = 0
        Me.ImageHeightTextBox.ShortcutsEnabled = True
        Me.ImageHeightTextBox.Size = New System.Drawing.Size(65, 25)
        Me.ImageHeightTextBox.TabIndex = 58
        Me.ImageHeightTextBox.UseSelectable = True
        Me.ImageHeightTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ImageHeightTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ImageHeightTextBox.WordWrap = True
        '
        'MetroLabel1
        '
        Me.ImageWidthLabel.AutoSize = True
        Me.ImageWidthLabel.BackColor = System.Drawing.Color.Transparent
        Me.ImageWidthLabel.Location = New System.Drawing.Point(14, 266)
        Me.ImageWidthLabel.Name = "MetroLabel1"
        Me.ImageWidthLabel.Size = New System.Drawing.Size(79, 20)
        Me.ImageWidthLabel.TabIndex = 59
        Me.ImageWidthLabel.Tag = "62811"
        Me.ImageWidthLabel.Text = "图片宽度："
        '
        'MetroLabel2
        '
        Me.ImageHeightLabel.AutoSize = True
        Me.ImageHeightLabel.BackColor = System.Drawing.Color.Transparent
        Me.ImageHeightLabel.Location = New System.Drawing.Point(14, 298)
        Me.ImageHeightLabel.Name = "MetroLabel2"
        Me.ImageHeightLabel.Size = New System.Drawing.Size(79, 20)
        Me.ImageHeightLabel.TabIndex = 60
        Me.ImageHeightLabel.Tag = "62812"
        Me.ImageHeightLabel.Text = "图片高度："
        '
        'btnPreview
        '
        Me.PreviewButton.Location = New System.Drawing.Point(263, 290)
        Me.PreviewButton.Name = "btnPreview"
        Me.PreviewButton.Size = New System.Drawing.Size(75, 25)
        Me.PreviewButton.TabIndex = 61
        Me.PreviewButton.Tag = "62602"
        Me.PreviewButton.Text = "预览"
        Me.PreviewButton.UseSelectable = True
        '
        'frmDgn_WaterMarkingSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(518, 338)
        Me.Controls.Add(Me.PreviewButton)
        Me.Controls.Add(Me.ImageHeightLabel)
        Me.Controls.Add(Me.ImageWidthLabel)
        Me.Controls.Add(Me.ImageHeightTextBox)
        Me.Controls.Add(Me.ImageWidthTextBox)
        Me.Controls.Add(Me.ContentButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.PositionPanel)
        Me.Controls.Add(Me.PositionLabel)
        Me.Controls.Add(Me.PreviewPictureBox)
        Me.Controls.Add(Me.SelectImageButton)
        Me.Controls.Add(Me.ImageLabel)
        Me.Controls.Add(Me.OpacityHintLabel)
        Me.Controls.Add(Me.OpacityUpDown)
        Me.Controls.Add(Me.OpacityLabel)
        Me.Controls.Add(Me.AngleHintLabel)
        Me.Controls.Add(Me.AngleUpDown)
        Me.Controls.Add(Me.AngleLabel)
        Me.Controls.Add(Me.FontColorButton)
        Me.Controls.Add(Me.FontColorLabel)
        Me.Controls.Add(Me.SelectFontButton)
        Me.Controls.Add(Me.FontSizeUpDown)
        Me.Controls.Add(Me.FontSizeLabel)
        Me.Controls.Add(Me.FontNameTextBox)
        Me.Controls.Add(Me.FontNameLabel)
        Me.Controls.Add(Me.ContentTextBox)
        Me.Controls.Add(Me.ContentLabel)
        Me.Controls.Add(Me.ImageTypeRadio)
        Me.Controls.Add(Me.TextTypeRadio)
        Me.Controls.Add(Me.WatermarkTypeLabel)
        Me.Name = "frmDgn_WaterMarkingSetting"
        Me.Resizable = False
        Me.Tag = "62816"
        Me.Text = "水印设置"
        CType(Me.FontSizeUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AngleUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpacityUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PositionPanel.ResumeLayout(False)
        Me.PositionPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WatermarkTypeLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents ImageTypeRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents TextTypeRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents ContentTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents ContentLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents FontNameTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents FontNameLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents SelectFontButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FontSizeUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FontSizeLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents FontColorButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FontColorLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents AngleHintLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents AngleUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents AngleLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents OpacityHintLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents OpacityUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents OpacityLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents PreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents SelectImageButton As MetroFramework.Controls.MetroButton
    Friend WithEvents ImageLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents PositionPanel As System.Windows.Forms.Panel
    Friend WithEvents CenterRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents BottomRightRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents BottomCenterRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents BottomLeftRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents TopRightRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents TopCenterRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents TopLeftRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents PositionLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents ContentButton As MetroFramework.Controls.MetroButton
    Private WithEvents ImageWidthTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents ImageHeightTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents ImageWidthLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents ImageHeightLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents TiledRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents PreviewButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
