<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SaveTemplateDialog
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
	Private WithEvents cmdClose As MetroFramework.Controls.MetroButton
	Private WithEvents txtFileName As MetroFramework.Controls.MetroTextBox
	Private WithEvents grdSheet As ControlLibrary.MyGrid
    Private WithEvents cmdFile As MetroFramework.Controls.MetroButton
    Private WithEvents chkSaveLocal As MetroFramework.Controls.MetroCheckBox
	Private WithEvents chkMakeWeb As MetroFramework.Controls.MetroCheckBox
    Private WithEvents lblMakeWeb As MetroFramework.Controls.MetroLabel
	Private WithEvents Frame1 As System.Windows.Forms.GroupBox
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.cmdClose = New MetroFramework.Controls.MetroButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.SeparatorGroupBox = New System.Windows.Forms.GroupBox()
        Me.FileFormatComboBox = New ControlLibrary.MyNoEditCbo()
        Me.FileFormatLabel = New MetroFramework.Controls.MetroLabel()
        Me.cboProtect = New ControlLibrary.MyNoEditCbo()
        Me.txtFileName = New MetroFramework.Controls.MetroTextBox()
        Me.grdSheet = New ControlLibrary.MyGrid()
        Me.cmdFile = New MetroFramework.Controls.MetroButton()
        Me.chkSaveLocal = New MetroFramework.Controls.MetroCheckBox()
        Me.chkMakeWeb = New MetroFramework.Controls.MetroCheckBox()
        Me.lblMakeWeb = New MetroFramework.Controls.MetroLabel()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdSave = New MetroFramework.Controls.MetroButton()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Frame1.SuspendLayout()
        CType(Me.grdSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtName
        '
        '
        '
        '
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(215, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(106, 40)
        Me.txtName.MaxLength = 32767
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ReadOnly = True
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(239, 25)
        Me.txtName.TabIndex = 12
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(364, 110)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(81, 25)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Tag = "R53008"
        Me.cmdClose.Text = "不保存"
        Me.cmdClose.UseSelectable = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.SeparatorGroupBox)
        Me.Frame1.Controls.Add(Me.FileFormatComboBox)
        Me.Frame1.Controls.Add(Me.FileFormatLabel)
        Me.Frame1.Controls.Add(Me.cboProtect)
        Me.Frame1.Controls.Add(Me.txtFileName)
        Me.Frame1.Controls.Add(Me.grdSheet)
        Me.Frame1.Controls.Add(Me.cmdFile)
        Me.Frame1.Controls.Add(Me.chkSaveLocal)
        Me.Frame1.Controls.Add(Me.chkMakeWeb)
        Me.Frame1.Controls.Add(Me.lblMakeWeb)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(9, 72)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(349, 368)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Tag = "R53003"
        Me.Frame1.Text = "保存选项"
        '
        'SeparatorGroupBox
        '
        Me.SeparatorGroupBox.Location = New System.Drawing.Point(6, 166)
        Me.SeparatorGroupBox.Name = "GroupBox1"
        Me.SeparatorGroupBox.Size = New System.Drawing.Size(339, 2)
        Me.SeparatorGroupBox.TabIndex = 20
        Me.SeparatorGroupBox.TabStop = False
        '
        'FileFormatComboBox
        '
        Me.FileFormatComboBox.DisplayMember = "text"
        Me.FileFormatComboBox.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FileFormatComboBox.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.FileFormatComboBox.FormattingEnabled = True
        Me.FileFormatComboBox.ItemData = Nothing
        Me.FileFormatComboBox.ItemHeight = 19
        Me.FileFormatComboBox.Location = New System.Drawing.Point(97, 323)
        Me.FileFormatComboBox.Name = "cboXlFileFormat"
        Me.FileFormatComboBox.Size = New System.Drawing.Size(239, 25)
        Me.FileFormatComboBox.TabIndex = 19
        Me.FileFormatComboBox.UseSelectable = True
        Me.FileFormatComboBox.ValueMember = "item"
        '
        'FileFormatLabel
        '
        Me.FileFormatLabel.AutoSize = True
        Me.FileFormatLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.FileFormatLabel.Location = New System.Drawing.Point(9, 327)
        Me.FileFormatLabel.Name = "lblXlFileFormat"
        Me.FileFormatLabel.Size = New System.Drawing.Size(59, 17)
        Me.FileFormatLabel.TabIndex = 18
        Me.FileFormatLabel.Tag = "R53017"
        Me.FileFormatLabel.Text = "文件格式:"
        '
        'cboProtect
        '
        Me.cboProtect.DisplayMember = "text"
        Me.cboProtect.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboProtect.ItemData = Nothing
        Me.cboProtect.ItemHeight = 22
        Me.cboProtect.Location = New System.Drawing.Point(12, 20)
        Me.cboProtect.Name = "cboProtect"
        Me.cboProtect.Size = New System.Drawing.Size(157, 28)
        Me.cboProtect.TabIndex = 15
        Me.cboProtect.UseSelectable = True
        Me.cboProtect.ValueMember = "item"
        '
        'txtFileName
        '
        '
        '
        '
        Me.txtFileName.CustomButton.Image = Nothing
        Me.txtFileName.CustomButton.Location = New System.Drawing.Point(281, 1)
        Me.txtFileName.CustomButton.Name = ""
        Me.txtFileName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFileName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFileName.CustomButton.TabIndex = 1
        Me.txtFileName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFileName.CustomButton.UseSelectable = True
        Me.txtFileName.CustomButton.Visible = False
        Me.txtFileName.Enabled = False
        Me.txtFileName.Lines = New String(-1) {}
        Me.txtFileName.Location = New System.Drawing.Point(32, 199)
        Me.txtFileName.MaxLength = 32767
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFileName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFileName.SelectedText = ""
        Me.txtFileName.SelectionLength = 0
        Me.txtFileName.SelectionStart = 0
        Me.txtFileName.ShortcutsEnabled = True
        Me.txtFileName.Size = New System.Drawing.Size(305, 25)
        Me.txtFileName.TabIndex = 5
        Me.txtFileName.UseSelectable = True
        Me.txtFileName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFileName.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'grdSheet
        '
        Me.grdSheet.AllowUserToAddRows = False
        Me.grdSheet.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdSheet.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdSheet.AutoSort = True
        Me.grdSheet.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdSheet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdSheet.ChkMultiSelect = False
        Me.grdSheet.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdSheet.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdSheet.ColumnHeadersHeight = 30
        Me.grdSheet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSheet.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdSheet.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdSheet.GridColor = System.Drawing.SystemColors.Control
        Me.grdSheet.ImageValue = Nothing
        Me.grdSheet.Location = New System.Drawing.Point(12, 54)
        Me.grdSheet.MultiSelectChecked = False
        Me.grdSheet.Name = "grdSheet"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdSheet.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdSheet.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.grdSheet.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdSheet.RowTemplate.Height = 23
        Me.grdSheet.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSheet.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSheet.Size = New System.Drawing.Size(325, 102)
        Me.grdSheet.TabIndex = 10
        Me.grdSheet.Value = Nothing
        Me.grdSheet.ValueIsIcon = False
        '
        'cmdFile
        '
        Me.cmdFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFile.Enabled = False
        Me.cmdFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFile.Location = New System.Drawing.Point(264, 230)
        Me.cmdFile.Name = "cmdFile"
        Me.cmdFile.Size = New System.Drawing.Size(73, 23)
        Me.cmdFile.TabIndex = 6
        Me.cmdFile.Tag = "R53006"
        Me.cmdFile.Text = "Browse.."
        Me.cmdFile.UseSelectable = True
        '
        'chkSaveLocal
        '
        Me.chkSaveLocal.BackColor = System.Drawing.Color.Transparent
        Me.chkSaveLocal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSaveLocal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSaveLocal.Location = New System.Drawing.Point(12, 176)
        Me.chkSaveLocal.Name = "chkSaveLocal"
        Me.chkSaveLocal.Size = New System.Drawing.Size(293, 19)
        Me.chkSaveLocal.TabIndex = 4
        Me.chkSaveLocal.Tag = "R53010"
        Me.chkSaveLocal.Text = "保存本地副本"
        Me.chkSaveLocal.UseSelectable = True
        '
        'chkMakeWeb
        '
        Me.chkMakeWeb.BackColor = System.Drawing.Color.Transparent
        Me.chkMakeWeb.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMakeWeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMakeWeb.Location = New System.Drawing.Point(11, 252)
        Me.chkMakeWeb.Name = "chkMakeWeb"
        Me.chkMakeWeb.Size = New System.Drawing.Size(325, 19)
        Me.chkMakeWeb.TabIndex = 3
        Me.chkMakeWeb.Tag = "R53005"
        Me.chkMakeWeb.Text = "支持网页填报"
        Me.chkMakeWeb.UseSelectable = True
        '
        'lblMakeWeb
        '
        Me.lblMakeWeb.BackColor = System.Drawing.Color.Transparent
        Me.lblMakeWeb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMakeWeb.FontSize = MetroFramework.MetroLabelSize.Small
        Me.lblMakeWeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMakeWeb.Location = New System.Drawing.Point(31, 272)
        Me.lblMakeWeb.Name = "lblMakeWeb"
        Me.lblMakeWeb.Size = New System.Drawing.Size(305, 48)
        Me.lblMakeWeb.TabIndex = 14
        Me.lblMakeWeb.Tag = "R53011"
        Me.lblMakeWeb.Text = "（此步骤时间较长，如果模板格式没有变化，或还没有最后确定，可以不必勾选）"
        Me.lblMakeWeb.WrapToLine = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(364, 141)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Tag = "R2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Highlight = True
        Me.cmdSave.Location = New System.Drawing.Point(364, 79)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(81, 25)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Tag = "R53007"
        Me.cmdSave.Text = "保存"
        Me.cmdSave.UseSelectable = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Tag = "R53002"
        Me.Label1.Text = "模板名称:"
        '
        'SaveTemplateDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(457, 450)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Name = "frmDgn_TmpSave"
        Me.Resizable = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "R53001"
        Me.Text = "保存模板"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.grdSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents cboProtect As ControlLibrary.MyNoEditCbo
    Private WithEvents cmdSave As MetroFramework.Controls.MetroButton
    Friend WithEvents FileFormatComboBox As ControlLibrary.MyNoEditCbo
    Friend WithEvents FileFormatLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents SeparatorGroupBox As System.Windows.Forms.GroupBox
#End Region 
End Class
