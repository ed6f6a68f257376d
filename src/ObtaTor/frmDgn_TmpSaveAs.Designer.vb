Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDgn_TmpSaveAs
    Inherits BaseDialogForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private WithEvents rtxRule As System.Windows.Forms.RichTextBox
    Private WithEvents txtRepName As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtRepNo As MetroFramework.Controls.MetroTextBox
    Private WithEvents chkWorkFlow As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkRule As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkTable As MetroFramework.Controls.MetroCheckBox
    Private WithEvents Label2_0 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents picPage0 As System.Windows.Forms.Panel
    Private WithEvents cmdOK As MetroFramework.Controls.MetroButton
    Private WithEvents cmdNext As MetroFramework.Controls.MetroButton
    Private WithEvents cmdBack As MetroFramework.Controls.MetroButton
    Private WithEvents Line2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Line1 As MetroFramework.Controls.MetroLabel
    Private WithEvents Picture1 As System.Windows.Forms.Panel
    Private WithEvents txtProcDesc As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtProcName As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label2_1 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Private WithEvents picPage3 As System.Windows.Forms.Panel

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.rtxRule = New System.Windows.Forms.RichTextBox()
        Me.picPage0 = New System.Windows.Forms.Panel()
        Me.SelectTmpClassButton = New MetroFramework.Controls.MetroButton()
        Me.TmpClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.TmpClassTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.txtRepName = New MetroFramework.Controls.MetroTextBox()
        Me.txtRepNo = New MetroFramework.Controls.MetroTextBox()
        Me.chkWorkFlow = New MetroFramework.Controls.MetroCheckBox()
        Me.chkRule = New MetroFramework.Controls.MetroCheckBox()
        Me.chkTable = New MetroFramework.Controls.MetroCheckBox()
        Me.Label2_0 = New MetroFramework.Controls.MetroLabel()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.picPage3 = New System.Windows.Forms.Panel()
        Me.txtProcDesc = New MetroFramework.Controls.MetroTextBox()
        Me.txtProcName = New MetroFramework.Controls.MetroTextBox()
        Me.Label2_1 = New MetroFramework.Controls.MetroLabel()
        Me.Label5 = New MetroFramework.Controls.MetroLabel()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.cmdOK = New MetroFramework.Controls.MetroButton()
        Me.cmdNext = New MetroFramework.Controls.MetroButton()
        Me.cmdBack = New MetroFramework.Controls.MetroButton()
        Me.Line2 = New MetroFramework.Controls.MetroLabel()
        Me.Line1 = New MetroFramework.Controls.MetroLabel()
        Me.picPage1 = New System.Windows.Forms.Panel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.gridTab = New ControlLibrary.MyGrid()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.picPage2 = New System.Windows.Forms.Panel()
        Me.grdRules = New ControlLibrary.MyGrid()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.picPage0.SuspendLayout()
        Me.picPage3.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.picPage1.SuspendLayout()
        CType(Me.gridTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picPage2.SuspendLayout()
        CType(Me.grdRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rtxRule
        '
        Me.rtxRule.Location = New System.Drawing.Point(586, 206)
        Me.rtxRule.Name = "rtxRule"
        Me.rtxRule.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtxRule.Size = New System.Drawing.Size(59, 39)
        Me.rtxRule.TabIndex = 24
        Me.rtxRule.Text = "R48007"
        Me.rtxRule.Visible = False
        '
        'picPage0
        '
        Me.picPage0.BackColor = System.Drawing.Color.Transparent
        Me.picPage0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPage0.Controls.Add(Me.SelectTmpClassButton)
        Me.picPage0.Controls.Add(Me.TmpClassLabel)
        Me.picPage0.Controls.Add(Me.TmpClassTextBox)
        Me.picPage0.Controls.Add(Me.txtRepName)
        Me.picPage0.Controls.Add(Me.txtRepNo)
        Me.picPage0.Controls.Add(Me.chkWorkFlow)
        Me.picPage0.Controls.Add(Me.chkRule)
        Me.picPage0.Controls.Add(Me.chkTable)
        Me.picPage0.Controls.Add(Me.Label2_0)
        Me.picPage0.Controls.Add(Me.Label3)
        Me.picPage0.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPage0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPage0.Location = New System.Drawing.Point(4, 33)
        Me.picPage0.Name = "picPage0"
        Me.picPage0.Size = New System.Drawing.Size(542, 281)
        Me.picPage0.TabIndex = 4
        Me.picPage0.TabStop = True
        '
        'SelectTmpClassButton
        '
        Me.SelectTmpClassButton.Location = New System.Drawing.Point(424, 110)
        Me.SelectTmpClassButton.Name = "btnSelectTmpClass"
        Me.SelectTmpClassButton.Size = New System.Drawing.Size(35, 25)
        Me.SelectTmpClassButton.TabIndex = 17
        Me.SelectTmpClassButton.Text = "..."
        Me.SelectTmpClassButton.UseSelectable = True
        '
        'TmpClassLabel
        '
        Me.TmpClassLabel.AutoSize = True
        Me.TmpClassLabel.Location = New System.Drawing.Point(46, 112)
        Me.TmpClassLabel.Name = "Label6"
        Me.TmpClassLabel.Size = New System.Drawing.Size(68, 20)
        Me.TmpClassLabel.TabIndex = 16
        Me.TmpClassLabel.Tag = "R36703"
        Me.TmpClassLabel.Text = "模板分类:"
        '
        'TmpClassTextBox
        '
        Me.TmpClassTextBox.BackColor = System.Drawing.Color.LightCyan
        '
        '
        '
        Me.TmpClassTextBox.CustomButton.Image = Nothing
        Me.TmpClassTextBox.CustomButton.Location = New System.Drawing.Point(257, 1)
        Me.TmpClassTextBox.CustomButton.Name = ""
        Me.TmpClassTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.TmpClassTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.TmpClassTextBox.CustomButton.TabIndex = 1
        Me.TmpClassTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.TmpClassTextBox.CustomButton.UseSelectable = True
        Me.TmpClassTextBox.CustomButton.Visible = False
        Me.TmpClassTextBox.Lines = New String(-1) {}
        Me.TmpClassTextBox.Location = New System.Drawing.Point(136, 110)
        Me.TmpClassTextBox.MaxLength = 32767
        Me.TmpClassTextBox.Name = "txtTmpClass"
        Me.TmpClassTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TmpClassTextBox.ReadOnly = True
        Me.TmpClassTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TmpClassTextBox.SelectedText = ""
        Me.TmpClassTextBox.SelectionLength = 0
        Me.TmpClassTextBox.SelectionStart = 0
        Me.TmpClassTextBox.ShortcutsEnabled = True
        Me.TmpClassTextBox.Size = New System.Drawing.Size(281, 25)
        Me.TmpClassTextBox.TabIndex = 15
        Me.TmpClassTextBox.UseSelectable = True
        Me.TmpClassTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TmpClassTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'txtRepName
        '
        Me.txtRepName.BackColor = System.Drawing.Color.LightCyan
        '
        '
        '
        Me.txtRepName.CustomButton.Image = Nothing
        Me.txtRepName.CustomButton.Location = New System.Drawing.Point(257, 1)
        Me.txtRepName.CustomButton.Name = ""
        Me.txtRepName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtRepName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtRepName.CustomButton.TabIndex = 1
        Me.txtRepName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtRepName.CustomButton.UseSelectable = True
        Me.txtRepName.CustomButton.Visible = False
        Me.txtRepName.Lines = New String(-1) {}
        Me.txtRepName.Location = New System.Drawing.Point(136, 79)
        Me.txtRepName.MaxLength = 50
        Me.txtRepName.Name = "txtRepName"
        Me.txtRepName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtRepName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRepName.SelectedText = ""
        Me.txtRepName.SelectionLength = 0
        Me.txtRepName.SelectionStart = 0
        Me.txtRepName.ShortcutsEnabled = True
        Me.txtRepName.Size = New System.Drawing.Size(281, 25)
        Me.txtRepName.TabIndex = 2
        Me.txtRepName.UseSelectable = True
        Me.txtRepName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRepName.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'txtRepNo
        '
        Me.txtRepNo.BackColor = System.Drawing.Color.LightCyan
        '
        '
        '
        Me.txtRepNo.CustomButton.Image = Nothing
        Me.txtRepNo.CustomButton.Location = New System.Drawing.Point(257, 1)
        Me.txtRepNo.CustomButton.Name = ""
        Me.txtRepNo.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtRepNo.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtRepNo.CustomButton.TabIndex = 1
        Me.txtRepNo.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtRepNo.CustomButton.UseSelectable = True
        Me.txtRepNo.CustomButton.Visible = False
        Me.txtRepNo.Lines = New String(-1) {}
        Me.txtRepNo.Location = New System.Drawing.Point(136, 48)
        Me.txtRepNo.MaxLength = 50
        Me.txtRepNo.Name = "txtRepNo"
        Me.txtRepNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtRepNo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtRepNo.SelectedText = ""
        Me.txtRepNo.SelectionLength = 0
        Me.txtRepNo.SelectionStart = 0
        Me.txtRepNo.ShortcutsEnabled = True
        Me.txtRepNo.Size = New System.Drawing.Size(281, 25)
        Me.txtRepNo.TabIndex = 1
        Me.txtRepNo.UseSelectable = True
        Me.txtRepNo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtRepNo.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'chkWorkFlow
        '
        Me.chkWorkFlow.BackColor = System.Drawing.Color.Transparent
        Me.chkWorkFlow.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWorkFlow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWorkFlow.Location = New System.Drawing.Point(136, 220)
        Me.chkWorkFlow.Name = "chkWorkFlow"
        Me.chkWorkFlow.Size = New System.Drawing.Size(351, 19)
        Me.chkWorkFlow.TabIndex = 14
        Me.chkWorkFlow.Tag = "R27205"
        Me.chkWorkFlow.Text = "27205 另存旧模板上的工作流"
        Me.chkWorkFlow.UseSelectable = True
        '
        'chkRule
        '
        Me.chkRule.BackColor = System.Drawing.Color.Transparent
        Me.chkRule.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRule.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRule.Location = New System.Drawing.Point(136, 186)
        Me.chkRule.Name = "chkRule"
        Me.chkRule.Size = New System.Drawing.Size(351, 19)
        Me.chkRule.TabIndex = 13
        Me.chkRule.Tag = "R27204"
        Me.chkRule.Text = "27204 另存旧模板上的表间公式"
        Me.chkRule.UseSelectable = True
        '
        'chkTable
        '
        Me.chkTable.BackColor = System.Drawing.Color.Transparent
        Me.chkTable.Checked = True
        Me.chkTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTable.Location = New System.Drawing.Point(136, 152)
        Me.chkTable.Name = "chkTable"
        Me.chkTable.Size = New System.Drawing.Size(351, 19)
        Me.chkTable.TabIndex = 12
        Me.chkTable.Tag = "R27203"
        Me.chkTable.Text = "27203 另存旧模板上的数据表"
        Me.chkTable.UseSelectable = True
        '
        'Label2_0
        '
        Me.Label2_0.AutoSize = True
        Me.Label2_0.BackColor = System.Drawing.Color.Transparent
        Me.Label2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_0.Location = New System.Drawing.Point(44, 81)
        Me.Label2_0.Name = "Label2_0"
        Me.Label2_0.Size = New System.Drawing.Size(145, 20)
        Me.Label2_0.TabIndex = 11
        Me.Label2_0.Tag = "R27202"
        Me.Label2_0.Text = "27202 Report Name:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(44, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Tag = "R27201"
        Me.Label3.Text = "27201 Report No:"
        '
        'picPage3
        '
        Me.picPage3.BackColor = System.Drawing.Color.Transparent
        Me.picPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPage3.Controls.Add(Me.txtProcDesc)
        Me.picPage3.Controls.Add(Me.txtProcName)
        Me.picPage3.Controls.Add(Me.Label2_1)
        Me.picPage3.Controls.Add(Me.Label5)
        Me.picPage3.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPage3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPage3.Location = New System.Drawing.Point(604, 463)
        Me.picPage3.Name = "picPage3"
        Me.picPage3.Size = New System.Drawing.Size(553, 281)
        Me.picPage3.TabIndex = 15
        Me.picPage3.TabStop = True
        '
        'txtProcDesc
        '
        '
        '
        '
        Me.txtProcDesc.CustomButton.Image = Nothing
        Me.txtProcDesc.CustomButton.Location = New System.Drawing.Point(77, 2)
        Me.txtProcDesc.CustomButton.Name = ""
        Me.txtProcDesc.CustomButton.Size = New System.Drawing.Size(175, 175)
        Me.txtProcDesc.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtProcDesc.CustomButton.TabIndex = 1
        Me.txtProcDesc.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtProcDesc.CustomButton.UseSelectable = True
        Me.txtProcDesc.CustomButton.Visible = False
        Me.txtProcDesc.Lines = New String(-1) {}
        Me.txtProcDesc.Location = New System.Drawing.Point(197, 72)
        Me.txtProcDesc.MaxLength = 32767
        Me.txtProcDesc.Multiline = True
        Me.txtProcDesc.Name = "txtProcDesc"
        Me.txtProcDesc.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtProcDesc.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtProcDesc.SelectedText = ""
        Me.txtProcDesc.SelectionLength = 0
        Me.txtProcDesc.SelectionStart = 0
        Me.txtProcDesc.ShortcutsEnabled = True
        Me.txtProcDesc.Size = New System.Drawing.Size(255, 180)
        Me.txtProcDesc.TabIndex = 17
        Me.txtProcDesc.UseSelectable = True
        Me.txtProcDesc.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtProcDesc.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'txtProcName
        '
        '
        '
        '
        Me.txtProcName.CustomButton.Image = Nothing
        Me.txtProcName.CustomButton.Location = New System.Drawing.Point(230, 1)
        Me.txtProcName.CustomButton.Name = ""
        Me.txtProcName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtProcName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtProcName.CustomButton.TabIndex = 1
        Me.txtProcName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtProcName.CustomButton.UseSelectable = True
        Me.txtProcName.CustomButton.Visible = False
        Me.txtProcName.Lines = New String(-1) {}
        Me.txtProcName.Location = New System.Drawing.Point(197, 40)
        Me.txtProcName.MaxLength = 32767
        Me.txtProcName.Name = "txtProcName"
        Me.txtProcName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtProcName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtProcName.SelectedText = ""
        Me.txtProcName.SelectionLength = 0
        Me.txtProcName.SelectionStart = 0
        Me.txtProcName.ShortcutsEnabled = True
        Me.txtProcName.Size = New System.Drawing.Size(254, 25)
        Me.txtProcName.TabIndex = 16
        Me.txtProcName.UseSelectable = True
        Me.txtProcName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtProcName.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'Label2_1
        '
        Me.Label2_1.AutoSize = True
        Me.Label2_1.BackColor = System.Drawing.Color.Transparent
        Me.Label2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2_1.Location = New System.Drawing.Point(48, 72)
        Me.Label2_1.Name = "Label2_1"
        Me.Label2_1.Size = New System.Drawing.Size(143, 20)
        Me.Label2_1.TabIndex = 19
        Me.Label2_1.Tag = "R27242"
        Me.Label2_1.Text = "Process Description:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(48, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 20)
        Me.Label5.TabIndex = 18
        Me.Label5.Tag = "R27241"
        Me.Label5.Text = "Process Name:"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Controls.Add(Me.cmdOK)
        Me.Picture1.Controls.Add(Me.cmdNext)
        Me.Picture1.Controls.Add(Me.cmdBack)
        Me.Picture1.Controls.Add(Me.Line2)
        Me.Picture1.Controls.Add(Me.Line1)
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(4, 314)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(542, 50)
        Me.Picture1.TabIndex = 5
        Me.Picture1.TabStop = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(460, 16)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 25)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Tag = "R27208"
        Me.cmdOK.Text = "取消 27208"
        Me.cmdOK.UseSelectable = True
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(372, 16)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(80, 25)
        Me.cmdNext.TabIndex = 7
        Me.cmdNext.Tag = "R27207"
        Me.cmdNext.Text = "下一步 27207"
        Me.cmdNext.UseSelectable = True
        '
        'cmdBack
        '
        Me.cmdBack.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBack.Enabled = False
        Me.cmdBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBack.Location = New System.Drawing.Point(284, 16)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(80, 25)
        Me.cmdBack.TabIndex = 6
        Me.cmdBack.Tag = "R27206"
        Me.cmdBack.Text = "上一步 27206"
        Me.cmdBack.UseSelectable = True
        '
        'Line2
        '
        Me.Line2.BackColor = System.Drawing.SystemColors.Window
        Me.Line2.Location = New System.Drawing.Point(12, 5)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(565, 1)
        Me.Line2.TabIndex = 10
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Line1.Location = New System.Drawing.Point(12, 4)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(565, 1)
        Me.Line1.TabIndex = 11
        '
        'picPage1
        '
        Me.picPage1.BackColor = System.Drawing.Color.Transparent
        Me.picPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPage1.Controls.Add(Me.Label2)
        Me.picPage1.Controls.Add(Me.gridTab)
        Me.picPage1.Controls.Add(Me.Label4)
        Me.picPage1.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPage1.Location = New System.Drawing.Point(14, 369)
        Me.picPage1.Name = "picPage1"
        Me.picPage1.Size = New System.Drawing.Size(553, 281)
        Me.picPage1.TabIndex = 25
        Me.picPage1.TabStop = True
        Me.picPage1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 0)
        Me.Label2.TabIndex = 27
        Me.Label2.Tag = "R27238"
        '
        'gridTab
        '
        Me.gridTab.AllowUserToAddRows = False
        Me.gridTab.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.gridTab.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridTab.AutoSort = True
        Me.gridTab.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridTab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gridTab.ChkMultiSelect = False
        Me.gridTab.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridTab.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridTab.ColumnHeadersHeight = 30
        Me.gridTab.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTab.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridTab.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.gridTab.GridColor = System.Drawing.SystemColors.Control
        Me.gridTab.ImageValue = Nothing
        Me.gridTab.Location = New System.Drawing.Point(28, 64)
        Me.gridTab.MultiSelectChecked = False
        Me.gridTab.Name = "gridTab"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridTab.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridTab.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.gridTab.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridTab.RowTemplate.Height = 23
        Me.gridTab.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTab.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridTab.Size = New System.Drawing.Size(493, 197)
        Me.gridTab.TabIndex = 26
        Me.gridTab.Value = Nothing
        Me.gridTab.ValueIsIcon = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(28, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 20)
        Me.Label4.TabIndex = 21
        Me.Label4.Tag = "R27210"
        Me.Label4.Text = "说明："
        '
        'picPage2
        '
        Me.picPage2.BackColor = System.Drawing.Color.Transparent
        Me.picPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPage2.Controls.Add(Me.grdRules)
        Me.picPage2.Controls.Add(Me.Label1)
        Me.picPage2.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPage2.Location = New System.Drawing.Point(12, 669)
        Me.picPage2.Name = "picPage2"
        Me.picPage2.Size = New System.Drawing.Size(553, 281)
        Me.picPage2.TabIndex = 26
        Me.picPage2.TabStop = True
        '
        'grdRules
        '
        Me.grdRules.AllowUserToAddRows = False
        Me.grdRules.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdRules.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdRules.AutoSort = True
        Me.grdRules.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdRules.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRules.ChkMultiSelect = True
        Me.grdRules.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRules.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdRules.ColumnHeadersHeight = 30
        Me.grdRules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRules.DefaultCellStyle = DataGridViewCellStyle8
        Me.grdRules.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRules.GridColor = System.Drawing.SystemColors.Control
        Me.grdRules.ImageValue = Nothing
        Me.grdRules.Location = New System.Drawing.Point(34, 50)
        Me.grdRules.MultiSelectChecked = False
        Me.grdRules.Name = "grdRules"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRules.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdRules.RowHeadersWidth = 30
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        Me.grdRules.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdRules.RowTemplate.Height = 23
        Me.grdRules.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRules.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRules.Size = New System.Drawing.Size(473, 220)
        Me.grdRules.TabIndex = 25
        Me.grdRules.Value = Nothing
        Me.grdRules.ValueIsIcon = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(34, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 20)
        Me.Label1.TabIndex = 22
        Me.Label1.Tag = "R27239"
        Me.Label1.Text = "选择要保存的表间公式："
        '
        'frmDgn_TmpSaveAs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(554, 368)
        Me.Controls.Add(Me.picPage1)
        Me.Controls.Add(Me.picPage2)
        Me.Controls.Add(Me.rtxRule)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.picPage3)
        Me.Controls.Add(Me.picPage0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmDgn_TmpSaveAs"
        Me.Resizable = False
        Me.Tag = "R27200"
        Me.Text = "27200 Template Save As ..."
        Me.picPage0.ResumeLayout(False)
        Me.picPage0.PerformLayout()
        Me.picPage3.ResumeLayout(False)
        Me.picPage3.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.picPage1.ResumeLayout(False)
        Me.picPage1.PerformLayout()
        CType(Me.gridTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picPage2.ResumeLayout(False)
        Me.picPage2.PerformLayout()
        CType(Me.grdRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents picPage1 As System.Windows.Forms.Panel
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents gridTab As ControlLibrary.MyGrid
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents picPage2 As System.Windows.Forms.Panel
    Private WithEvents grdRules As ControlLibrary.MyGrid
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents TmpClassTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents TmpClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents SelectTmpClassButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
