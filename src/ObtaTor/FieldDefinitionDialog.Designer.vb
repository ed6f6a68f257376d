Namespace ObtaTor
Partial Friend Class FieldDefinitionDialog
	Inherits ObtaTor.BaseDialogForm

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FieldDefinitionDialog))
		Me.Label2Hint = New MetroFramework.Controls.MetroLabel()
		Me.NameButton = New MetroFramework.Controls.MetroButton()
		Me.StyleButton = New MetroFramework.Controls.MetroButton()
		Me.ToDownCheck = New MetroFramework.Controls.MetroCheckBox()
		Me.ToRightCheck = New MetroFramework.Controls.MetroCheckBox()
		Me.CreateOption = New MetroFramework.Controls.MetroRadioButton()
		Me.HeadMarkOption = New MetroFramework.Controls.MetroRadioButton()
		Me.PagePanel = New System.Windows.Forms.Panel()
		Me.CellsBox = New MetroFramework.Controls.MetroTextBox()
		Me.ColNumBox = New MetroFramework.Controls.MetroTextBox()
		Me.RowNumBox = New MetroFramework.Controls.MetroTextBox()
		Me.CancelButton = New MetroFramework.Controls.MetroButton()
		Me.NextButton = New MetroFramework.Controls.MetroButton()
		Me.PreviousButton = New MetroFramework.Controls.MetroButton()
		Me.DividerLine = New MetroFramework.Controls.MetroLabel()
		Me.PreviewPicture0 = New System.Windows.Forms.PictureBox()
		Me.Label4Hint = New MetroFramework.Controls.MetroLabel()
		Me.CellsBox0 = New MetroFramework.Controls.MetroTextBox()
		Me.NameButton4 = New System.Windows.Forms.Button()
		Me.NameButton2 = New System.Windows.Forms.Button()
		Me.NameButton0 = New System.Windows.Forms.Button()
		Me.NameButton3 = New System.Windows.Forms.Button()
		Me.NameButton1 = New System.Windows.Forms.Button()
		Me.Label3Hint = New MetroFramework.Controls.MetroLabel()
		Me.PreviewPicture4 = New System.Windows.Forms.PictureBox()
		Me.Label6Hint = New MetroFramework.Controls.MetroLabel()
		Me.CreateOption0 = New MetroFramework.Controls.MetroRadioButton()
		Me.CreateOption1 = New MetroFramework.Controls.MetroRadioButton()
		Me.PreviewPicture3 = New System.Windows.Forms.PictureBox()
		Me.Grid = New ControlLibrary.MyGrid()
		Me.DataTypePanel = New System.Windows.Forms.Panel()
		Me.SetDataTypeButton = New MetroFramework.Controls.MetroButton()
		Me.DataTypeCombo = New ControlLibrary.MyNoEditCbo()
		Me.DataTypeLabel = New MetroFramework.Controls.MetroLabel()
		Me.TitleLabel = New MetroFramework.Controls.MetroLabel()
		Me.DownButton = New MetroFramework.Controls.MetroButton()
		Me.UpButton = New MetroFramework.Controls.MetroButton()
		Me.DeleteButton = New MetroFramework.Controls.MetroButton()
		Me.PicturePanel = New System.Windows.Forms.Panel()
		Me.HeadMarkPanel = New System.Windows.Forms.Panel()
		Me.HeadMarkOption1 = New MetroFramework.Controls.MetroRadioButton()
		Me.HeadMarkOption0 = New MetroFramework.Controls.MetroRadioButton()
		Me.TableHintLabel = New MetroFramework.Controls.MetroLabel()
		Me.NewOption = New MetroFramework.Controls.MetroRadioButton()
		Me.TableNameBox = New MetroFramework.Controls.MetroTextBox()
		Me.MapOption = New MetroFramework.Controls.MetroRadioButton()
		Me.MapTabTextBox = New MetroFramework.Controls.MetroTextBox()
		Me.RtTabCombo = New ControlLibrary.MyNoEditCbo()
		Me.SelTableButton = New MetroFramework.Controls.MetroButton()
		Me.AddOption = New MetroFramework.Controls.MetroRadioButton()
		Me.PreviewPicture1 = New System.Windows.Forms.PictureBox()
		Me.CellsBox1 = New MetroFramework.Controls.MetroTextBox()
		Me.DataTypeHintLabel = New MetroFramework.Controls.MetroLabel()
		Me.StyleGroup = New System.Windows.Forms.GroupBox()
		Me.ColNumBox1 = New MetroFramework.Controls.MetroTextBox()
		Me.RowNumBox1 = New MetroFramework.Controls.MetroTextBox()
		Me.ColNumBox0 = New MetroFramework.Controls.MetroTextBox()
		Me.RowNumBox0 = New MetroFramework.Controls.MetroTextBox()
		Me.ToRightCheck1 = New MetroFramework.Controls.MetroCheckBox()
		Me.ToDownCheck1 = New MetroFramework.Controls.MetroCheckBox()
		Me.ToDownCheck0 = New MetroFramework.Controls.MetroCheckBox()
		Me.ToRightCheck0 = New MetroFramework.Controls.MetroCheckBox()
		Me.StyleButton0 = New System.Windows.Forms.Button()
		Me.StyleButton1 = New System.Windows.Forms.Button()
		Me.StyleButton2 = New System.Windows.Forms.Button()
		Me.CellsHintLabel = New MetroFramework.Controls.MetroLabel()
		Me.ColHintLabel = New MetroFramework.Controls.MetroLabel()
		Me.RowHintLabel = New MetroFramework.Controls.MetroLabel()
		Me.StyleHintLabel = New MetroFramework.Controls.MetroLabel()
		CType(Me.PreviewPicture0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PreviewPicture0.SuspendLayout()
		CType(Me.PreviewPicture4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PreviewPicture4.SuspendLayout()
		CType(Me.PreviewPicture3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PreviewPicture3.SuspendLayout()
		CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.DataTypePanel.SuspendLayout()
		Me.PicturePanel.SuspendLayout()
		Me.HeadMarkPanel.SuspendLayout()
		CType(Me.PreviewPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.PreviewPicture1.SuspendLayout()
		Me.StyleGroup.SuspendLayout()
		Me.SuspendLayout()
		'
		'Label2Hint
		'
		Me.Label2Hint.Location = New System.Drawing.Point(0, 23)
		Me.Label2Hint.Name = "Label2"
		Me.Label2Hint.Size = New System.Drawing.Size(100, 23)
		Me.Label2Hint.TabIndex = 0
		'
		'NameButton
		'
		Me.NameButton.Location = New System.Drawing.Point(0, 23)
		Me.NameButton.Name = "btnName"
		Me.NameButton.Size = New System.Drawing.Size(75, 23)
		Me.NameButton.TabIndex = 0
		Me.NameButton.UseSelectable = True
		'
		'StyleButton
		'
		Me.StyleButton.Location = New System.Drawing.Point(0, 23)
		Me.StyleButton.Name = "btnStyle"
		Me.StyleButton.Size = New System.Drawing.Size(75, 23)
		Me.StyleButton.TabIndex = 0
		Me.StyleButton.UseSelectable = True
		'
		'ToDownCheck
		'
		Me.ToDownCheck.Location = New System.Drawing.Point(0, 23)
		Me.ToDownCheck.Name = "chkToD"
		Me.ToDownCheck.Size = New System.Drawing.Size(104, 24)
		Me.ToDownCheck.TabIndex = 0
		Me.ToDownCheck.UseSelectable = True
		'
		'ToRightCheck
		'
		Me.ToRightCheck.Location = New System.Drawing.Point(0, 23)
		Me.ToRightCheck.Name = "chkToR"
		Me.ToRightCheck.Size = New System.Drawing.Size(104, 24)
		Me.ToRightCheck.TabIndex = 0
		Me.ToRightCheck.UseSelectable = True
		'
		'CreateOption
		'
		Me.CreateOption.Location = New System.Drawing.Point(0, 23)
		Me.CreateOption.Name = "optCreate"
		Me.CreateOption.Size = New System.Drawing.Size(104, 24)
		Me.CreateOption.TabIndex = 0
		Me.CreateOption.UseSelectable = True
		'
		'HeadMarkOption
		'
		Me.HeadMarkOption.Location = New System.Drawing.Point(0, 23)
		Me.HeadMarkOption.Name = "optHeadMark"
		Me.HeadMarkOption.Size = New System.Drawing.Size(104, 24)
		Me.HeadMarkOption.TabIndex = 0
		Me.HeadMarkOption.UseSelectable = True
		'
		'PagePanel
		'
		Me.PagePanel.Location = New System.Drawing.Point(0, 23)
		Me.PagePanel.Name = "picPage"
		Me.PagePanel.Size = New System.Drawing.Size(200, 100)
		Me.PagePanel.TabIndex = 0
		'
		'CellsBox
		'
		'
		'
		'
		Me.CellsBox.CustomButton.Image = Nothing
		Me.CellsBox.CustomButton.Location = New System.Drawing.Point(80, 1)
		Me.CellsBox.CustomButton.Name = ""
		Me.CellsBox.CustomButton.Size = New System.Drawing.Size(19, 19)
		Me.CellsBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.CellsBox.CustomButton.TabIndex = 1
		Me.CellsBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.CellsBox.CustomButton.UseSelectable = True
		Me.CellsBox.CustomButton.Visible = False
		Me.CellsBox.Lines = New String(-1) {}
		Me.CellsBox.Location = New System.Drawing.Point(0, 23)
		Me.CellsBox.MaxLength = 32767
		Me.CellsBox.Name = "txtCells"
		Me.CellsBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.CellsBox.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.CellsBox.SelectedText = ""
		Me.CellsBox.SelectionLength = 0
		Me.CellsBox.SelectionStart = 0
		Me.CellsBox.ShortcutsEnabled = True
		Me.CellsBox.Size = New System.Drawing.Size(100, 21)
		Me.CellsBox.TabIndex = 0
		Me.CellsBox.UseSelectable = True
		Me.CellsBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.CellsBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.CellsBox.WordWrap = True
		'
		'ColNumBox
		'
		'
		'
		'
		Me.ColNumBox.CustomButton.Image = Nothing
		Me.ColNumBox.CustomButton.Location = New System.Drawing.Point(80, 1)
		Me.ColNumBox.CustomButton.Name = ""
		Me.ColNumBox.CustomButton.Size = New System.Drawing.Size(19, 19)
		Me.ColNumBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.ColNumBox.CustomButton.TabIndex = 1
		Me.ColNumBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.ColNumBox.CustomButton.UseSelectable = True
		Me.ColNumBox.CustomButton.Visible = False
		Me.ColNumBox.Lines = New String(-1) {}
		Me.ColNumBox.Location = New System.Drawing.Point(0, 23)
		Me.ColNumBox.MaxLength = 32767
		Me.ColNumBox.Name = "txtColNum"
		Me.ColNumBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.ColNumBox.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.ColNumBox.SelectedText = ""
		Me.ColNumBox.SelectionLength = 0
		Me.ColNumBox.SelectionStart = 0
		Me.ColNumBox.ShortcutsEnabled = True
		Me.ColNumBox.Size = New System.Drawing.Size(100, 21)
		Me.ColNumBox.TabIndex = 0
		Me.ColNumBox.UseSelectable = True
		Me.ColNumBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.ColNumBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.ColNumBox.WordWrap = True
		'
		'RowNumBox
		'
		'
		'
		'
		Me.RowNumBox.CustomButton.Image = Nothing
		Me.RowNumBox.CustomButton.Location = New System.Drawing.Point(80, 1)
		Me.RowNumBox.CustomButton.Name = ""
		Me.RowNumBox.CustomButton.Size = New System.Drawing.Size(19, 19)
		Me.RowNumBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.RowNumBox.CustomButton.TabIndex = 1
		Me.RowNumBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.RowNumBox.CustomButton.UseSelectable = True
		Me.RowNumBox.CustomButton.Visible = False
		Me.RowNumBox.Lines = New String(-1) {}
		Me.RowNumBox.Location = New System.Drawing.Point(0, 23)
		Me.RowNumBox.MaxLength = 32767
		Me.RowNumBox.Name = "txtRowNum"
		Me.RowNumBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.RowNumBox.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.RowNumBox.SelectedText = ""
		Me.RowNumBox.SelectionLength = 0
		Me.RowNumBox.SelectionStart = 0
		Me.RowNumBox.ShortcutsEnabled = True
		Me.RowNumBox.Size = New System.Drawing.Size(100, 21)
		Me.RowNumBox.TabIndex = 0
		Me.RowNumBox.UseSelectable = True
		Me.RowNumBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.RowNumBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.RowNumBox.WordWrap = True
		'
		'CancelButton
		'
		Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.CancelButton.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CancelButton.Location = New System.Drawing.Point(485, 340)
		Me.CancelButton.Name = "cmdCancel"
		Me.CancelButton.Size = New System.Drawing.Size(80, 25)
		Me.CancelButton.TabIndex = 32
		Me.CancelButton.Tag = "2"
		Me.CancelButton.Text = "取消"
		Me.CancelButton.UseSelectable = True
		'
		'NextButton
		'
		Me.NextButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.NextButton.BackColor = System.Drawing.SystemColors.Control
		Me.NextButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.NextButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NextButton.Location = New System.Drawing.Point(399, 340)
		Me.NextButton.Name = "cmdNext"
		Me.NextButton.Size = New System.Drawing.Size(80, 25)
		Me.NextButton.TabIndex = 31
		Me.NextButton.Tag = "31"
		Me.NextButton.Text = "下一步>"
		Me.NextButton.UseSelectable = True
		'
		'PreviousButton
		'
		Me.PreviousButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PreviousButton.BackColor = System.Drawing.SystemColors.Control
		Me.PreviousButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.PreviousButton.Enabled = False
		Me.PreviousButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PreviousButton.Location = New System.Drawing.Point(313, 340)
		Me.PreviousButton.Name = "cmdPrev"
		Me.PreviousButton.Size = New System.Drawing.Size(80, 25)
		Me.PreviousButton.TabIndex = 30
		Me.PreviousButton.Tag = "30"
		Me.PreviousButton.Text = "<上一步"
		Me.PreviousButton.UseSelectable = True
		'
		'DividerLine
		'
		Me.DividerLine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.DividerLine.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.DividerLine.Location = New System.Drawing.Point(8, 327)
		Me.DividerLine.Name = "Line2"
		Me.DividerLine.Size = New System.Drawing.Size(563, 1)
		Me.DividerLine.TabIndex = 33
		'
		'PreviewPicture0
		'
		Me.PreviewPicture0.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PreviewPicture0.BackColor = System.Drawing.Color.Transparent
		Me.PreviewPicture0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PreviewPicture0.Controls.Add(Me.Label4Hint)
		Me.PreviewPicture0.Controls.Add(Me.CellsBox0)
		Me.PreviewPicture0.Controls.Add(Me.NameButton4)
		Me.PreviewPicture0.Controls.Add(Me.NameButton2)
		Me.PreviewPicture0.Controls.Add(Me.NameButton0)
		Me.PreviewPicture0.Controls.Add(Me.NameButton3)
		Me.PreviewPicture0.Controls.Add(Me.NameButton1)
		Me.PreviewPicture0.Controls.Add(Me.Label3Hint)
		Me.PreviewPicture0.Cursor = System.Windows.Forms.Cursors.Default
		Me.PreviewPicture0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PreviewPicture0.Location = New System.Drawing.Point(12, 33)
		Me.PreviewPicture0.Name = "pic_0"
		Me.PreviewPicture0.Size = New System.Drawing.Size(553, 290)
		Me.PreviewPicture0.TabIndex = 5
		Me.PreviewPicture0.TabStop = False
		'
		'Label4Hint
		'
		Me.Label4Hint.AutoSize = True
		Me.Label4Hint.BackColor = System.Drawing.Color.Transparent
		Me.Label4Hint.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4Hint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4Hint.Location = New System.Drawing.Point(32, 62)
		Me.Label4Hint.Name = "Label4"
		Me.Label4Hint.Size = New System.Drawing.Size(93, 20)
		Me.Label4Hint.TabIndex = 12
		Me.Label4Hint.Tag = "35701"
		Me.Label4Hint.Text = "选中单元格："
		'
		'CellsBox0
		'
		'
		'
		'
		Me.CellsBox0.CustomButton.Image = Nothing
		Me.CellsBox0.CustomButton.Location = New System.Drawing.Point(233, 1)
		Me.CellsBox0.CustomButton.Name = ""
		Me.CellsBox0.CustomButton.Size = New System.Drawing.Size(23, 23)
		Me.CellsBox0.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.CellsBox0.CustomButton.TabIndex = 1
		Me.CellsBox0.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.CellsBox0.CustomButton.UseSelectable = True
		Me.CellsBox0.CustomButton.Visible = False
		Me.CellsBox0.Lines = New String(-1) {}
		Me.CellsBox0.Location = New System.Drawing.Point(144, 60)
		Me.CellsBox0.MaxLength = 32767
		Me.CellsBox0.Name = "_txtCells_0"
		Me.CellsBox0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.CellsBox0.ReadOnly = True
		Me.CellsBox0.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.CellsBox0.SelectedText = ""
		Me.CellsBox0.SelectionLength = 0
		Me.CellsBox0.SelectionStart = 0
		Me.CellsBox0.ShortcutsEnabled = True
		Me.CellsBox0.Size = New System.Drawing.Size(257, 25)
		Me.CellsBox0.TabIndex = 8
		Me.CellsBox0.UseSelectable = True
		Me.CellsBox0.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.CellsBox0.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.CellsBox0.WordWrap = True
		'
		'NameButton4
		'
		Me.NameButton4.BackColor = System.Drawing.SystemColors.Control
		Me.NameButton4.Cursor = System.Windows.Forms.Cursors.Default
		Me.NameButton4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NameButton4.Location = New System.Drawing.Point(304, 207)
		Me.NameButton4.Name = "_btnName_4"
		Me.NameButton4.Size = New System.Drawing.Size(49, 49)
		Me.NameButton4.TabIndex = 7
		Me.NameButton4.Tag = "35706"
		Me.NameButton4.Text = "下方单元命名"
		Me.NameButton4.UseVisualStyleBackColor = False
		'
		'NameButton2
		'
		Me.NameButton2.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.NameButton2.CausesValidation = False
		Me.NameButton2.Cursor = System.Windows.Forms.Cursors.Default
		Me.NameButton2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NameButton2.Location = New System.Drawing.Point(352, 159)
		Me.NameButton2.Name = "_btnName_2"
		Me.NameButton2.Size = New System.Drawing.Size(49, 49)
		Me.NameButton2.TabIndex = 6
		Me.NameButton2.Tag = "35704"
		Me.NameButton2.Text = "右侧单元命名"
		Me.NameButton2.UseVisualStyleBackColor = False
		'
		'NameButton0
		'
		Me.NameButton0.BackColor = System.Drawing.SystemColors.Control
		Me.NameButton0.Cursor = System.Windows.Forms.Cursors.Default
		Me.NameButton0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NameButton0.Location = New System.Drawing.Point(304, 159)
		Me.NameButton0.Name = "_btnName_0"
		Me.NameButton0.Size = New System.Drawing.Size(49, 49)
		Me.NameButton0.TabIndex = 9
		Me.NameButton0.Tag = "35707"
		Me.NameButton0.Text = "字段内容"
		Me.NameButton0.UseVisualStyleBackColor = False
		'
		'NameButton3
		'
		Me.NameButton3.BackColor = System.Drawing.SystemColors.Control
		Me.NameButton3.Cursor = System.Windows.Forms.Cursors.Default
		Me.NameButton3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NameButton3.Location = New System.Drawing.Point(304, 111)
		Me.NameButton3.Name = "_btnName_3"
		Me.NameButton3.Size = New System.Drawing.Size(49, 49)
		Me.NameButton3.TabIndex = 11
		Me.NameButton3.Tag = "35705"
		Me.NameButton3.Text = "上方单元命名"
		Me.NameButton3.UseVisualStyleBackColor = False
		'
		'NameButton1
		'
		Me.NameButton1.BackColor = System.Drawing.SystemColors.Control
		Me.NameButton1.Cursor = System.Windows.Forms.Cursors.Default
		Me.NameButton1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NameButton1.Location = New System.Drawing.Point(256, 159)
		Me.NameButton1.Name = "_btnName_1"
		Me.NameButton1.Size = New System.Drawing.Size(49, 49)
		Me.NameButton1.TabIndex = 10
		Me.NameButton1.Tag = "35703"
		Me.NameButton1.Text = "左侧单元命名"
		Me.NameButton1.UseVisualStyleBackColor = False
		'
		'Label3Hint
		'
		Me.Label3Hint.BackColor = System.Drawing.Color.Transparent
		Me.Label3Hint.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3Hint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3Hint.Location = New System.Drawing.Point(32, 111)
		Me.Label3Hint.Name = "Label3"
		Me.Label3Hint.Size = New System.Drawing.Size(185, 57)
		Me.Label3Hint.TabIndex = 13
		Me.Label3Hint.Tag = "35702"
		Me.Label3Hint.Text = "请选定如何用相邻单元格的内容为选定的字段命名"
		Me.Label3Hint.WrapToLine = True
		'
		'PreviewPicture4
		'
		Me.PreviewPicture4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PreviewPicture4.BackColor = System.Drawing.Color.Transparent
		Me.PreviewPicture4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PreviewPicture4.Controls.Add(Me.Label6Hint)
		Me.PreviewPicture4.Controls.Add(Me.CreateOption0)
		Me.PreviewPicture4.Controls.Add(Me.CreateOption1)
		Me.PreviewPicture4.Cursor = System.Windows.Forms.Cursors.Default
		Me.PreviewPicture4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PreviewPicture4.Location = New System.Drawing.Point(12, 33)
		Me.PreviewPicture4.Name = "pic_4"
		Me.PreviewPicture4.Size = New System.Drawing.Size(553, 290)
		Me.PreviewPicture4.TabIndex = 24
		Me.PreviewPicture4.TabStop = False
		Me.PreviewPicture4.Visible = False
		'
		'Label6Hint
		'
		Me.Label6Hint.AutoSize = True
		Me.Label6Hint.BackColor = System.Drawing.Color.Transparent
		Me.Label6Hint.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6Hint.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6Hint.Location = New System.Drawing.Point(16, 47)
		Me.Label6Hint.Name = "Label6"
		Me.Label6Hint.Size = New System.Drawing.Size(443, 20)
		Me.Label6Hint.TabIndex = 27
		Me.Label6Hint.Tag = "35712"
		Me.Label6Hint.Text = "您已经成功地定义了数据表和数据项，是否在应用数据库中创建此表？"
		'
		'CreateOption0
		'
		Me.CreateOption0.BackColor = System.Drawing.Color.Transparent
		Me.CreateOption0.Checked = True
		Me.CreateOption0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CreateOption0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CreateOption0.Location = New System.Drawing.Point(48, 87)
		Me.CreateOption0.Name = "_optCreate_0"
		Me.CreateOption0.Size = New System.Drawing.Size(209, 19)
		Me.CreateOption0.TabIndex = 26
		Me.CreateOption0.TabStop = True
		Me.CreateOption0.Tag = "35713"
		Me.CreateOption0.Text = "现在就创建"
		Me.CreateOption0.UseSelectable = True
		'
		'CreateOption1
		'
		Me.CreateOption1.BackColor = System.Drawing.Color.Transparent
		Me.CreateOption1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CreateOption1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CreateOption1.Location = New System.Drawing.Point(48, 115)
		Me.CreateOption1.Name = "_optCreate_1"
		Me.CreateOption1.Size = New System.Drawing.Size(490, 58)
		Me.CreateOption1.TabIndex = 25
		Me.CreateOption1.TabStop = True
		Me.CreateOption1.Tag = "35714"
		Me.CreateOption1.Text = "以后再创建"
		Me.CreateOption1.UseSelectable = True
		'
		'PreviewPicture3
		'
		Me.PreviewPicture3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PreviewPicture3.BackColor = System.Drawing.Color.Transparent
		Me.PreviewPicture3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PreviewPicture3.Controls.Add(Me.Grid)
		Me.PreviewPicture3.Controls.Add(Me.DataTypePanel)
		Me.PreviewPicture3.Controls.Add(Me.TitleLabel)
		Me.PreviewPicture3.Controls.Add(Me.DownButton)
		Me.PreviewPicture3.Controls.Add(Me.UpButton)
		Me.PreviewPicture3.Controls.Add(Me.DeleteButton)
		Me.PreviewPicture3.Cursor = System.Windows.Forms.Cursors.Default
		Me.PreviewPicture3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PreviewPicture3.Location = New System.Drawing.Point(12, 33)
		Me.PreviewPicture3.Name = "pic_3"
		Me.PreviewPicture3.Size = New System.Drawing.Size(553, 290)
		Me.PreviewPicture3.TabIndex = 21
		Me.PreviewPicture3.TabStop = False
		'
		'Grid
		'
		Me.Grid.AllowUserToAddRows = False
		Me.Grid.AllowUserToDeleteRows = False
		DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
		Me.Grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
		Me.Grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Grid.AutoSort = True
		Me.Grid.BackgroundColor = System.Drawing.SystemColors.Window
		Me.Grid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Grid.CanPaste2Popup = False
		Me.Grid.ChkMultiSelect = False
		Me.Grid.ClickCellToChecked = False
		Me.Grid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
		DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		Me.Grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
		Me.Grid.ColumnHeadersHeight = 30
		Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.Grid.CtrlShiftSelectMode = False
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
		DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
		DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid.DefaultCellStyle = DataGridViewCellStyle3
		Me.Grid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
		Me.Grid.GridColor = System.Drawing.SystemColors.Control
		Me.Grid.ImageValue = Nothing
		Me.Grid.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Grid.Location = New System.Drawing.Point(0, 45)
		Me.Grid.MultiSelect = False
		Me.Grid.MultiSelectChecked = False
		Me.Grid.Name = "grd"
		DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
		DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
		DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		Me.Grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
		Me.Grid.RowHeadersWidth = 30
		DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
		Me.Grid.RowsDefaultCellStyle = DataGridViewCellStyle5
		Me.Grid.RowTemplate.Height = 23
		Me.Grid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.Grid.Size = New System.Drawing.Size(481, 240)
		Me.Grid.TabIndex = 23
		Me.Grid.Value = Nothing
		Me.Grid.ValueIsIcon = False
		'
		'DataTypePanel
		'
		Me.DataTypePanel.BackColor = System.Drawing.Color.Transparent
		Me.DataTypePanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DataTypePanel.Controls.Add(Me.SetDataTypeButton)
		Me.DataTypePanel.Controls.Add(Me.DataTypeCombo)
		Me.DataTypePanel.Controls.Add(Me.DataTypeLabel)
		Me.DataTypePanel.Cursor = System.Windows.Forms.Cursors.Default
		Me.DataTypePanel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DataTypePanel.Location = New System.Drawing.Point(84, 12)
		Me.DataTypePanel.Name = "picDataType"
		Me.DataTypePanel.Size = New System.Drawing.Size(397, 30)
		Me.DataTypePanel.TabIndex = 52
		Me.DataTypePanel.TabStop = True
		'
		'SetDataTypeButton
		'
		Me.SetDataTypeButton.BackColor = System.Drawing.SystemColors.Control
		Me.SetDataTypeButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.SetDataTypeButton.Enabled = False
		Me.SetDataTypeButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SetDataTypeButton.Location = New System.Drawing.Point(285, 0)
		Me.SetDataTypeButton.Name = "cmdSetDataType"
		Me.SetDataTypeButton.Size = New System.Drawing.Size(101, 23)
		Me.SetDataTypeButton.TabIndex = 55
		Me.SetDataTypeButton.Tag = "35760"
		Me.SetDataTypeButton.Text = "应用到选中字段"
		Me.SetDataTypeButton.UseSelectable = True
		'
		'DataTypeCombo
		'
		Me.DataTypeCombo.DisplayMember = "text"
		Me.DataTypeCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
		Me.DataTypeCombo.FontSize = MetroFramework.MetroComboBoxSize.Small
		Me.DataTypeCombo.ItemData = Nothing
		Me.DataTypeCombo.ItemHeight = 19
		Me.DataTypeCombo.Location = New System.Drawing.Point(100, 0)
		Me.DataTypeCombo.Name = "cboDataType"
		Me.DataTypeCombo.Size = New System.Drawing.Size(179, 25)
		Me.DataTypeCombo.TabIndex = 54
		Me.DataTypeCombo.UseSelectable = True
		Me.DataTypeCombo.ValueMember = "item"
		'
		'DataTypeLabel
		'
		Me.DataTypeLabel.AutoSize = True
		Me.DataTypeLabel.BackColor = System.Drawing.Color.Transparent
		Me.DataTypeLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.DataTypeLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DataTypeLabel.Location = New System.Drawing.Point(20, 2)
		Me.DataTypeLabel.Name = "Label11"
		Me.DataTypeLabel.Size = New System.Drawing.Size(79, 20)
		Me.DataTypeLabel.TabIndex = 53
		Me.DataTypeLabel.Tag = "35759"
		Me.DataTypeLabel.Text = "数据类型："
		'
		'TitleLabel
		'
		Me.TitleLabel.AutoSize = True
		Me.TitleLabel.BackColor = System.Drawing.Color.Transparent
		Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TitleLabel.Location = New System.Drawing.Point(4, 15)
		Me.TitleLabel.Name = "Label1"
		Me.TitleLabel.Size = New System.Drawing.Size(79, 20)
		Me.TitleLabel.TabIndex = 22
		Me.TitleLabel.Tag = "35711"
		Me.TitleLabel.Text = "字段定义："
		'
		'DownButton
		'
		Me.DownButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.DownButton.Location = New System.Drawing.Point(486, 105)
		Me.DownButton.Name = "btnDown"
		Me.DownButton.Size = New System.Drawing.Size(61, 25)
		Me.DownButton.TabIndex = 35
		Me.DownButton.Tag = "R24021"
		Me.DownButton.Text = "下移"
		Me.DownButton.UseSelectable = True
		'
		'UpButton
		'
		Me.UpButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.UpButton.Location = New System.Drawing.Point(486, 75)
		Me.UpButton.Name = "btnUp"
		Me.UpButton.Size = New System.Drawing.Size(61, 25)
		Me.UpButton.TabIndex = 34
		Me.UpButton.Tag = "R24020"
		Me.UpButton.Text = "上移"
		Me.UpButton.UseSelectable = True
		'
		'DeleteButton
		'
		Me.DeleteButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.DeleteButton.BackColor = System.Drawing.SystemColors.Control
		Me.DeleteButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.DeleteButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DeleteButton.Location = New System.Drawing.Point(486, 45)
		Me.DeleteButton.Name = "cmdDelete"
		Me.DeleteButton.Size = New System.Drawing.Size(61, 25)
		Me.DeleteButton.TabIndex = 28
		Me.DeleteButton.Tag = "35734"
		Me.DeleteButton.Text = "Delete"
		Me.DeleteButton.UseSelectable = True
		'
		'PicturePanel
		'
		Me.PicturePanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PicturePanel.Controls.Add(Me.HeadMarkPanel)
		Me.PicturePanel.Controls.Add(Me.NewOption)
		Me.PicturePanel.Controls.Add(Me.TableNameBox)
		Me.PicturePanel.Controls.Add(Me.MapOption)
		Me.PicturePanel.Controls.Add(Me.MapTabTextBox)
		Me.PicturePanel.Controls.Add(Me.RtTabCombo)
		Me.PicturePanel.Controls.Add(Me.SelTableButton)
		Me.PicturePanel.Controls.Add(Me.AddOption)
		Me.PicturePanel.Location = New System.Drawing.Point(12, 33)
		Me.PicturePanel.Name = "pic_2"
		Me.PicturePanel.Size = New System.Drawing.Size(553, 290)
		Me.PicturePanel.TabIndex = 34
		'
		'HeadMarkPanel
		'
		Me.HeadMarkPanel.BackColor = System.Drawing.Color.Transparent
		Me.HeadMarkPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.HeadMarkPanel.Controls.Add(Me.HeadMarkOption1)
		Me.HeadMarkPanel.Controls.Add(Me.HeadMarkOption0)
		Me.HeadMarkPanel.Controls.Add(Me.TableHintLabel)
		Me.HeadMarkPanel.Cursor = System.Windows.Forms.Cursors.Default
		Me.HeadMarkPanel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.HeadMarkPanel.Location = New System.Drawing.Point(50, 174)
		Me.HeadMarkPanel.Name = "picHeadMark"
		Me.HeadMarkPanel.Size = New System.Drawing.Size(445, 27)
		Me.HeadMarkPanel.TabIndex = 48
		Me.HeadMarkPanel.TabStop = True
		'
		'HeadMarkOption1
		'
		Me.HeadMarkOption1.BackColor = System.Drawing.Color.Transparent
		Me.HeadMarkOption1.Cursor = System.Windows.Forms.Cursors.Default
		Me.HeadMarkOption1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.HeadMarkOption1.Location = New System.Drawing.Point(212, 23)
		Me.HeadMarkOption1.Name = "_optHeadMark_1"
		Me.HeadMarkOption1.Size = New System.Drawing.Size(173, 21)
		Me.HeadMarkOption1.TabIndex = 51
		Me.HeadMarkOption1.TabStop = True
		Me.HeadMarkOption1.Tag = "35767"
		Me.HeadMarkOption1.Text = "上方标题"
		Me.HeadMarkOption1.UseSelectable = True
		'
		'HeadMarkOption0
		'
		Me.HeadMarkOption0.BackColor = System.Drawing.Color.Transparent
		Me.HeadMarkOption0.Checked = True
		Me.HeadMarkOption0.Cursor = System.Windows.Forms.Cursors.Default
		Me.HeadMarkOption0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.HeadMarkOption0.Location = New System.Drawing.Point(64, 23)
		Me.HeadMarkOption0.Name = "_optHeadMark_0"
		Me.HeadMarkOption0.Size = New System.Drawing.Size(139, 21)
		Me.HeadMarkOption0.TabIndex = 49
		Me.HeadMarkOption0.TabStop = True
		Me.HeadMarkOption0.Tag = "35766"
		Me.HeadMarkOption0.Text = "左侧标题"
		Me.HeadMarkOption0.UseSelectable = True
		'
		'TableHintLabel
		'
		Me.TableHintLabel.AutoSize = True
		Me.TableHintLabel.BackColor = System.Drawing.Color.Transparent
		Me.TableHintLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.TableHintLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TableHintLabel.Location = New System.Drawing.Point(4, 27)
		Me.TableHintLabel.Name = "Label10"
		Me.TableHintLabel.Size = New System.Drawing.Size(51, 20)
		Me.TableHintLabel.TabIndex = 50
		Me.TableHintLabel.Tag = "35765"
		Me.TableHintLabel.Text = "作为："
		'
		'NewOption
		'
		Me.NewOption.BackColor = System.Drawing.Color.Transparent
		Me.NewOption.Checked = True
		Me.NewOption.Cursor = System.Windows.Forms.Cursors.Default
		Me.NewOption.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NewOption.Location = New System.Drawing.Point(34, 62)
		Me.NewOption.Name = "optNew"
		Me.NewOption.Size = New System.Drawing.Size(337, 19)
		Me.NewOption.TabIndex = 17
		Me.NewOption.TabStop = True
		Me.NewOption.Tag = "35708"
		Me.NewOption.Text = "新建数据表，命名为："
		Me.NewOption.UseSelectable = True
		'
		'TableNameBox
		'
		'
		'
		'
		Me.TableNameBox.CustomButton.Image = Nothing
		Me.TableNameBox.CustomButton.Location = New System.Drawing.Point(297, 1)
		Me.TableNameBox.CustomButton.Name = ""
		Me.TableNameBox.CustomButton.Size = New System.Drawing.Size(23, 23)
		Me.TableNameBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.TableNameBox.CustomButton.TabIndex = 1
		Me.TableNameBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.TableNameBox.CustomButton.UseSelectable = True
		Me.TableNameBox.CustomButton.Visible = False
		Me.TableNameBox.Lines = New String(-1) {}
		Me.TableNameBox.Location = New System.Drawing.Point(50, 86)
		Me.TableNameBox.MaxLength = 32767
		Me.TableNameBox.Name = "txtTableName"
		Me.TableNameBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.TableNameBox.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.TableNameBox.SelectedText = ""
		Me.TableNameBox.SelectionLength = 0
		Me.TableNameBox.SelectionStart = 0
		Me.TableNameBox.ShortcutsEnabled = True
		Me.TableNameBox.Size = New System.Drawing.Size(321, 25)
		Me.TableNameBox.TabIndex = 16
		Me.TableNameBox.UseSelectable = True
		Me.TableNameBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.TableNameBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.TableNameBox.WordWrap = True
		'
		'MapOption
		'
		Me.MapOption.BackColor = System.Drawing.Color.Transparent
		Me.MapOption.Cursor = System.Windows.Forms.Cursors.Default
		Me.MapOption.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MapOption.Location = New System.Drawing.Point(34, 206)
		Me.MapOption.Name = "optMap"
		Me.MapOption.Size = New System.Drawing.Size(337, 19)
		Me.MapOption.TabIndex = 18
		Me.MapOption.TabStop = True
		Me.MapOption.Tag = "35710"
		Me.MapOption.Text = "映射到以下数据表："
		Me.MapOption.UseSelectable = True
		'
		'MapTabTextBox
		'
		'
		'
		'
		Me.MapTabTextBox.CustomButton.Image = Nothing
		Me.MapTabTextBox.CustomButton.Location = New System.Drawing.Point(297, 1)
		Me.MapTabTextBox.CustomButton.Name = ""
		Me.MapTabTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
		Me.MapTabTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.MapTabTextBox.CustomButton.TabIndex = 1
		Me.MapTabTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.MapTabTextBox.CustomButton.UseSelectable = True
		Me.MapTabTextBox.CustomButton.Visible = False
		Me.MapTabTextBox.Lines = New String(-1) {}
		Me.MapTabTextBox.Location = New System.Drawing.Point(50, 229)
		Me.MapTabTextBox.MaxLength = 32767
		Me.MapTabTextBox.Name = "txtMapTab"
		Me.MapTabTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.MapTabTextBox.ReadOnly = True
		Me.MapTabTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.MapTabTextBox.SelectedText = ""
		Me.MapTabTextBox.SelectionLength = 0
		Me.MapTabTextBox.SelectionStart = 0
		Me.MapTabTextBox.ShortcutsEnabled = True
		Me.MapTabTextBox.Size = New System.Drawing.Size(321, 25)
		Me.MapTabTextBox.TabIndex = 34
		Me.MapTabTextBox.UseSelectable = True
		Me.MapTabTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.MapTabTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.MapTabTextBox.WordWrap = True
		'
		'RtTabCombo
		'
		Me.RtTabCombo.DisplayMember = "text"
		Me.RtTabCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
		Me.RtTabCombo.ItemData = Nothing
		Me.RtTabCombo.ItemHeight = 22
		Me.RtTabCombo.Location = New System.Drawing.Point(50, 150)
		Me.RtTabCombo.Name = "cboRTTab"
		Me.RtTabCombo.Size = New System.Drawing.Size(321, 28)
		Me.RtTabCombo.TabIndex = 19
		Me.RtTabCombo.UseSelectable = True
		Me.RtTabCombo.ValueMember = "item"
		'
		'SelTableButton
		'
		Me.SelTableButton.BackColor = System.Drawing.SystemColors.Control
		Me.SelTableButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.SelTableButton.Enabled = False
		Me.SelTableButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SelTableButton.Location = New System.Drawing.Point(378, 229)
		Me.SelTableButton.Name = "btnSelTable"
		Me.SelTableButton.Size = New System.Drawing.Size(59, 25)
		Me.SelTableButton.TabIndex = 56
		Me.SelTableButton.Tag = "35762"
		Me.SelTableButton.Text = "选择..."
		Me.SelTableButton.UseSelectable = True
		'
		'AddOption
		'
		Me.AddOption.BackColor = System.Drawing.Color.Transparent
		Me.AddOption.Cursor = System.Windows.Forms.Cursors.Default
		Me.AddOption.ForeColor = System.Drawing.SystemColors.ControlText
		Me.AddOption.Location = New System.Drawing.Point(34, 126)
		Me.AddOption.Name = "optAdd"
		Me.AddOption.Size = New System.Drawing.Size(337, 19)
		Me.AddOption.TabIndex = 20
		Me.AddOption.TabStop = True
		Me.AddOption.Tag = "35709"
		Me.AddOption.Text = "添加到以下数据表："
		Me.AddOption.UseSelectable = True
		'
		'PreviewPicture1
		'
		Me.PreviewPicture1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
			Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.PreviewPicture1.BackColor = System.Drawing.Color.Transparent
		Me.PreviewPicture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.PreviewPicture1.Controls.Add(Me.CellsBox1)
		Me.PreviewPicture1.Controls.Add(Me.DataTypeHintLabel)
		Me.PreviewPicture1.Controls.Add(Me.StyleGroup)
		Me.PreviewPicture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.PreviewPicture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PreviewPicture1.Location = New System.Drawing.Point(12, 33)
		Me.PreviewPicture1.Name = "pic_1"
		Me.PreviewPicture1.Size = New System.Drawing.Size(553, 290)
		Me.PreviewPicture1.TabIndex = 29
		Me.PreviewPicture1.TabStop = False
		'
		'CellsBox1
		'
		'
		'
		'
		Me.CellsBox1.CustomButton.Image = Nothing
		Me.CellsBox1.CustomButton.Location = New System.Drawing.Point(141, 1)
		Me.CellsBox1.CustomButton.Name = ""
		Me.CellsBox1.CustomButton.Size = New System.Drawing.Size(23, 23)
		Me.CellsBox1.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.CellsBox1.CustomButton.TabIndex = 1
		Me.CellsBox1.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.CellsBox1.CustomButton.UseSelectable = True
		Me.CellsBox1.CustomButton.Visible = False
		Me.CellsBox1.Lines = New String(-1) {}
		Me.CellsBox1.Location = New System.Drawing.Point(138, 15)
		Me.CellsBox1.MaxLength = 32767
		Me.CellsBox1.Name = "_txtCells_1"
		Me.CellsBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.CellsBox1.ReadOnly = True
		Me.CellsBox1.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.CellsBox1.SelectedText = ""
		Me.CellsBox1.SelectionLength = 0
		Me.CellsBox1.SelectionStart = 0
		Me.CellsBox1.ShortcutsEnabled = True
		Me.CellsBox1.Size = New System.Drawing.Size(165, 25)
		Me.CellsBox1.TabIndex = 46
		Me.CellsBox1.UseSelectable = True
		Me.CellsBox1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.CellsBox1.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.CellsBox1.WordWrap = True
		'
		'DataTypeHintLabel
		'
		Me.DataTypeHintLabel.AutoSize = True
		Me.DataTypeHintLabel.BackColor = System.Drawing.Color.Transparent
		Me.DataTypeHintLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.DataTypeHintLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DataTypeHintLabel.Location = New System.Drawing.Point(20, 17)
		Me.DataTypeHintLabel.Name = "Label9"
		Me.DataTypeHintLabel.Size = New System.Drawing.Size(116, 20)
		Me.DataTypeHintLabel.TabIndex = 47
		Me.DataTypeHintLabel.Tag = "35736"
		Me.DataTypeHintLabel.Text = "Selected Range:"
		'
		'StyleGroup
		'
		Me.StyleGroup.BackColor = System.Drawing.Color.Transparent
		Me.StyleGroup.Controls.Add(Me.ColNumBox1)
		Me.StyleGroup.Controls.Add(Me.RowNumBox1)
		Me.StyleGroup.Controls.Add(Me.ColNumBox0)
		Me.StyleGroup.Controls.Add(Me.RowNumBox0)
		Me.StyleGroup.Controls.Add(Me.ToRightCheck1)
		Me.StyleGroup.Controls.Add(Me.ToDownCheck1)
		Me.StyleGroup.Controls.Add(Me.ToDownCheck0)
		Me.StyleGroup.Controls.Add(Me.ToRightCheck0)
		Me.StyleGroup.Controls.Add(Me.StyleButton0)
		Me.StyleGroup.Controls.Add(Me.StyleButton1)
		Me.StyleGroup.Controls.Add(Me.StyleButton2)
		Me.StyleGroup.Controls.Add(Me.CellsHintLabel)
		Me.StyleGroup.Controls.Add(Me.ColHintLabel)
		Me.StyleGroup.Controls.Add(Me.RowHintLabel)
		Me.StyleGroup.Controls.Add(Me.StyleHintLabel)
		Me.StyleGroup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StyleGroup.Location = New System.Drawing.Point(20, 45)
		Me.StyleGroup.Name = "Frame2"
		Me.StyleGroup.Size = New System.Drawing.Size(537, 230)
		Me.StyleGroup.TabIndex = 30
		Me.StyleGroup.TabStop = False
		Me.StyleGroup.Tag = "35735"
		Me.StyleGroup.Text = "Style"
		'
		'ColNumBox1
		'
		'
		'
		'
		Me.ColNumBox1.CustomButton.Image = Nothing
		Me.ColNumBox1.CustomButton.Location = New System.Drawing.Point(5, 1)
		Me.ColNumBox1.CustomButton.Name = ""
		Me.ColNumBox1.CustomButton.Size = New System.Drawing.Size(23, 23)
		Me.ColNumBox1.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.ColNumBox1.CustomButton.TabIndex = 1
		Me.ColNumBox1.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.ColNumBox1.CustomButton.UseSelectable = True
		Me.ColNumBox1.CustomButton.Visible = False
		Me.ColNumBox1.Lines = New String() {"1"}
		Me.ColNumBox1.Location = New System.Drawing.Point(340, 187)
		Me.ColNumBox1.MaxLength = 32767
		Me.ColNumBox1.Name = "_txtColNum_1"
		Me.ColNumBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.ColNumBox1.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.ColNumBox1.SelectedText = ""
		Me.ColNumBox1.SelectionLength = 0
		Me.ColNumBox1.SelectionStart = 0
		Me.ColNumBox1.ShortcutsEnabled = True
		Me.ColNumBox1.Size = New System.Drawing.Size(29, 25)
		Me.ColNumBox1.TabIndex = 40
		Me.ColNumBox1.Text = "1"
		Me.ColNumBox1.UseSelectable = True
		Me.ColNumBox1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.ColNumBox1.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.ColNumBox1.WordWrap = True
		'
		'RowNumBox1
		'
		'
		'
		'
		Me.RowNumBox1.CustomButton.Image = Nothing
		Me.RowNumBox1.CustomButton.Location = New System.Drawing.Point(5, 1)
		Me.RowNumBox1.CustomButton.Name = ""
		Me.RowNumBox1.CustomButton.Size = New System.Drawing.Size(23, 23)
		Me.RowNumBox1.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.RowNumBox1.CustomButton.TabIndex = 1
		Me.RowNumBox1.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.RowNumBox1.CustomButton.UseSelectable = True
		Me.RowNumBox1.CustomButton.Visible = False
		Me.RowNumBox1.Lines = New String() {"1"}
		Me.RowNumBox1.Location = New System.Drawing.Point(340, 158)
		Me.RowNumBox1.MaxLength = 32767
		Me.RowNumBox1.Name = "_txtRowNum_1"
		Me.RowNumBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.RowNumBox1.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.RowNumBox1.SelectedText = ""
		Me.RowNumBox1.SelectionLength = 0
		Me.RowNumBox1.SelectionStart = 0
		Me.RowNumBox1.ShortcutsEnabled = True
		Me.RowNumBox1.Size = New System.Drawing.Size(29, 25)
		Me.RowNumBox1.TabIndex = 38
		Me.RowNumBox1.Text = "1"
		Me.RowNumBox1.UseSelectable = True
		Me.RowNumBox1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.RowNumBox1.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.RowNumBox1.WordWrap = True
		'
		'ColNumBox0
		'
		'
		'
		'
		Me.ColNumBox0.CustomButton.Image = Nothing
		Me.ColNumBox0.CustomButton.Location = New System.Drawing.Point(5, 1)
		Me.ColNumBox0.CustomButton.Name = ""
		Me.ColNumBox0.CustomButton.Size = New System.Drawing.Size(23, 23)
		Me.ColNumBox0.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.ColNumBox0.CustomButton.TabIndex = 1
		Me.ColNumBox0.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.ColNumBox0.CustomButton.UseSelectable = True
		Me.ColNumBox0.CustomButton.Visible = False
		Me.ColNumBox0.Lines = New String() {"1"}
		Me.ColNumBox0.Location = New System.Drawing.Point(340, 108)
		Me.ColNumBox0.MaxLength = 32767
		Me.ColNumBox0.Name = "_txtColNum_0"
		Me.ColNumBox0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.ColNumBox0.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.ColNumBox0.SelectedText = ""
		Me.ColNumBox0.SelectionLength = 0
		Me.ColNumBox0.SelectionStart = 0
		Me.ColNumBox0.ShortcutsEnabled = True
		Me.ColNumBox0.Size = New System.Drawing.Size(29, 25)
		Me.ColNumBox0.TabIndex = 36
		Me.ColNumBox0.Text = "1"
		Me.ColNumBox0.UseSelectable = True
		Me.ColNumBox0.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.ColNumBox0.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.ColNumBox0.WordWrap = True
		'
		'RowNumBox0
		'
		'
		'
		'
		Me.RowNumBox0.CustomButton.Image = Nothing
		Me.RowNumBox0.CustomButton.Location = New System.Drawing.Point(5, 1)
		Me.RowNumBox0.CustomButton.Name = ""
		Me.RowNumBox0.CustomButton.Size = New System.Drawing.Size(23, 23)
		Me.RowNumBox0.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
		Me.RowNumBox0.CustomButton.TabIndex = 1
		Me.RowNumBox0.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
		Me.RowNumBox0.CustomButton.UseSelectable = True
		Me.RowNumBox0.CustomButton.Visible = False
		Me.RowNumBox0.Lines = New String() {"1"}
		Me.RowNumBox0.Location = New System.Drawing.Point(340, 42)
		Me.RowNumBox0.MaxLength = 32767
		Me.RowNumBox0.Name = "_txtRowNum_0"
		Me.RowNumBox0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.RowNumBox0.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.RowNumBox0.SelectedText = ""
		Me.RowNumBox0.SelectionLength = 0
		Me.RowNumBox0.SelectionStart = 0
		Me.RowNumBox0.ShortcutsEnabled = True
		Me.RowNumBox0.Size = New System.Drawing.Size(29, 25)
		Me.RowNumBox0.TabIndex = 37
		Me.RowNumBox0.Text = "1"
		Me.RowNumBox0.UseSelectable = True
		Me.RowNumBox0.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
		Me.RowNumBox0.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
		Me.RowNumBox0.WordWrap = True
		'
		'ToRightCheck1
		'
		Me.ToRightCheck1.BackColor = System.Drawing.Color.Transparent
		Me.ToRightCheck1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ToRightCheck1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ToRightCheck1.Location = New System.Drawing.Point(390, 190)
		Me.ToRightCheck1.Name = "_chkToR_1"
		Me.ToRightCheck1.Size = New System.Drawing.Size(153, 19)
		Me.ToRightCheck1.TabIndex = 41
		Me.ToRightCheck1.Tag = "35749"
		Me.ToRightCheck1.Text = "数据区域可向右扩展"
		Me.ToRightCheck1.UseSelectable = True
		'
		'ToDownCheck1
		'
		Me.ToDownCheck1.BackColor = System.Drawing.Color.Transparent
		Me.ToDownCheck1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ToDownCheck1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ToDownCheck1.Location = New System.Drawing.Point(390, 161)
		Me.ToDownCheck1.Name = "_chkToD_1"
		Me.ToDownCheck1.Size = New System.Drawing.Size(153, 19)
		Me.ToDownCheck1.TabIndex = 39
		Me.ToDownCheck1.Tag = "35748"
		Me.ToDownCheck1.Text = "数据区域可向下扩展"
		Me.ToDownCheck1.UseSelectable = True
		'
		'ToDownCheck0
		'
		Me.ToDownCheck0.BackColor = System.Drawing.Color.Transparent
		Me.ToDownCheck0.Cursor = System.Windows.Forms.Cursors.Default
		Me.ToDownCheck0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ToDownCheck0.Location = New System.Drawing.Point(390, 45)
		Me.ToDownCheck0.Name = "_chkToD_0"
		Me.ToDownCheck0.Size = New System.Drawing.Size(153, 19)
		Me.ToDownCheck0.TabIndex = 35
		Me.ToDownCheck0.Tag = "35746"
		Me.ToDownCheck0.Text = "数据区域可向下扩展"
		Me.ToDownCheck0.UseSelectable = True
		'
		'ToRightCheck0
		'
		Me.ToRightCheck0.BackColor = System.Drawing.Color.Transparent
		Me.ToRightCheck0.Cursor = System.Windows.Forms.Cursors.Default
		Me.ToRightCheck0.Enabled = False
		Me.ToRightCheck0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ToRightCheck0.Location = New System.Drawing.Point(390, 109)
		Me.ToRightCheck0.Name = "_chkToR_0"
		Me.ToRightCheck0.Size = New System.Drawing.Size(153, 19)
		Me.ToRightCheck0.TabIndex = 34
		Me.ToRightCheck0.Tag = "35747"
		Me.ToRightCheck0.Text = "数据区域可向右扩展"
		Me.ToRightCheck0.UseSelectable = True
		'
		'StyleButton0
		'
		Me.StyleButton0.BackColor = System.Drawing.SystemColors.Control
		Me.StyleButton0.Cursor = System.Windows.Forms.Cursors.Default
		Me.StyleButton0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StyleButton0.Image = CType(resources.GetObject("_btnStyle_0.Image"), System.Drawing.Image)
		Me.StyleButton0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.StyleButton0.Location = New System.Drawing.Point(22, 25)
		Me.StyleButton0.Name = "_btnStyle_0"
		Me.StyleButton0.Size = New System.Drawing.Size(54, 54)
		Me.StyleButton0.TabIndex = 33
		Me.StyleButton0.Tag = "35750"
		Me.StyleButton0.Text = "按行"
		Me.StyleButton0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.StyleButton0.UseVisualStyleBackColor = False
		'
		'StyleButton1
		'
		Me.StyleButton1.BackColor = System.Drawing.SystemColors.Control
		Me.StyleButton1.Cursor = System.Windows.Forms.Cursors.Default
		Me.StyleButton1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StyleButton1.Image = CType(resources.GetObject("_btnStyle_1.Image"), System.Drawing.Image)
		Me.StyleButton1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.StyleButton1.Location = New System.Drawing.Point(22, 92)
		Me.StyleButton1.Name = "_btnStyle_1"
		Me.StyleButton1.Size = New System.Drawing.Size(54, 54)
		Me.StyleButton1.TabIndex = 32
		Me.StyleButton1.Tag = "35751"
		Me.StyleButton1.Text = "按列"
		Me.StyleButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.StyleButton1.UseVisualStyleBackColor = False
		'
		'StyleButton2
		'
		Me.StyleButton2.BackColor = System.Drawing.SystemColors.Control
		Me.StyleButton2.Cursor = System.Windows.Forms.Cursors.Default
		Me.StyleButton2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StyleButton2.Image = CType(resources.GetObject("_btnStyle_2.Image"), System.Drawing.Image)
		Me.StyleButton2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.StyleButton2.Location = New System.Drawing.Point(22, 158)
		Me.StyleButton2.Name = "_btnStyle_2"
		Me.StyleButton2.Size = New System.Drawing.Size(54, 54)
		Me.StyleButton2.TabIndex = 31
		Me.StyleButton2.Tag = "35752"
		Me.StyleButton2.Text = "交叉表"
		Me.StyleButton2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.StyleButton2.UseVisualStyleBackColor = False
		'
		'CellsHintLabel
		'
		Me.CellsHintLabel.AutoSize = True
		Me.CellsHintLabel.BackColor = System.Drawing.Color.Transparent
		Me.CellsHintLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.CellsHintLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CellsHintLabel.Location = New System.Drawing.Point(90, 110)
		Me.CellsHintLabel.Name = "Label8"
		Me.CellsHintLabel.Size = New System.Drawing.Size(96, 20)
		Me.CellsHintLabel.TabIndex = 45
		Me.CellsHintLabel.Tag = "35743"
		Me.CellsHintLabel.Text = "左侧标题列数:"
		'
		'ColHintLabel
		'
		Me.ColHintLabel.AutoSize = True
		Me.ColHintLabel.BackColor = System.Drawing.Color.Transparent
		Me.ColHintLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.ColHintLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ColHintLabel.Location = New System.Drawing.Point(90, 44)
		Me.ColHintLabel.Name = "Label7"
		Me.ColHintLabel.Size = New System.Drawing.Size(96, 20)
		Me.ColHintLabel.TabIndex = 44
		Me.ColHintLabel.Tag = "35742"
		Me.ColHintLabel.Text = "上方标题行数:"
		'
		'RowHintLabel
		'
		Me.RowHintLabel.AutoSize = True
		Me.RowHintLabel.BackColor = System.Drawing.Color.Transparent
		Me.RowHintLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.RowHintLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RowHintLabel.Location = New System.Drawing.Point(90, 160)
		Me.RowHintLabel.Name = "Label5"
		Me.RowHintLabel.Size = New System.Drawing.Size(96, 20)
		Me.RowHintLabel.TabIndex = 43
		Me.RowHintLabel.Tag = "35744"
		Me.RowHintLabel.Text = "上方标题行数:"
		'
		'StyleHintLabel
		'
		Me.StyleHintLabel.AutoSize = True
		Me.StyleHintLabel.BackColor = System.Drawing.Color.Transparent
		Me.StyleHintLabel.Cursor = System.Windows.Forms.Cursors.Default
		Me.StyleHintLabel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StyleHintLabel.Location = New System.Drawing.Point(90, 190)
		Me.StyleHintLabel.Name = "_Label2_0"
		Me.StyleHintLabel.Size = New System.Drawing.Size(96, 20)
		Me.StyleHintLabel.TabIndex = 42
		Me.StyleHintLabel.Tag = "35745"
		Me.StyleHintLabel.Text = "左侧标题列数:"
		'
		'FieldDefinitionDialog
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(582, 386)
		Me.Controls.Add(Me.CancelButton)
		Me.Controls.Add(Me.NextButton)
		Me.Controls.Add(Me.PreviousButton)
		Me.Controls.Add(Me.DividerLine)
		Me.Controls.Add(Me.PicturePanel)
		Me.Controls.Add(Me.PreviewPicture1)
		Me.Controls.Add(Me.PreviewPicture0)
		Me.Controls.Add(Me.PreviewPicture4)
		Me.Controls.Add(Me.PreviewPicture3)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.KeyPreview = False
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = True
		Me.MinimumSize = New System.Drawing.Size(582, 386)
		Me.Name = "frmDgn_Table_1"
		Me.Tag = "35700"
		Me.Text = "定义单一数据项"
		CType(Me.PreviewPicture0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PreviewPicture0.ResumeLayout(False)
		Me.PreviewPicture0.PerformLayout()
		CType(Me.PreviewPicture4, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PreviewPicture4.ResumeLayout(False)
		Me.PreviewPicture4.PerformLayout()
		CType(Me.PreviewPicture3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PreviewPicture3.ResumeLayout(False)
		Me.PreviewPicture3.PerformLayout()
		CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
		Me.DataTypePanel.ResumeLayout(False)
		Me.DataTypePanel.PerformLayout()
		Me.PicturePanel.ResumeLayout(False)
		Me.HeadMarkPanel.ResumeLayout(False)
		Me.HeadMarkPanel.PerformLayout()
		CType(Me.PreviewPicture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.PreviewPicture1.ResumeLayout(False)
		Me.PreviewPicture1.PerformLayout()
		Me.StyleGroup.ResumeLayout(False)
		Me.StyleGroup.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
End Class
End Namespace
