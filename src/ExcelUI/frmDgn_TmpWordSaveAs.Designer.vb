Namespace ExcelUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_TmpWordSaveAs
    Inherits BaseDialogForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents txtRepName As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtRepNo As MetroFramework.Controls.MetroTextBox
    Private WithEvents chkRule As MetroFramework.Controls.MetroCheckBox
    Private WithEvents Label2_0 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents picPage0 As System.Windows.Forms.Panel
    Private WithEvents cmdOK As MetroFramework.Controls.MetroButton
    Private WithEvents cmdNext As MetroFramework.Controls.MetroButton
    Private WithEvents cmdBack As MetroFramework.Controls.MetroButton
    Private WithEvents Line2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Line1 As MetroFramework.Controls.MetroLabel
    Private WithEvents Picture1 As System.Windows.Forms.Panel
    Private WithEvents picPage1 As System.Windows.Forms.Panel
    Private WithEvents gridTab As ControlLibrary.MyGrid
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents picPage2 As System.Windows.Forms.Panel
    Private WithEvents grdRules As ControlLibrary.MyGrid
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents TmpClassTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents TmpClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents SelectTmpClassButton As MetroFramework.Controls.MetroButton
    Private WithEvents chkTable As MetroFramework.Controls.MetroCheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.picPage0 = New System.Windows.Forms.Panel()
        Me.chkTable = New MetroFramework.Controls.MetroCheckBox()
        Me.SelectTmpClassButton = New MetroFramework.Controls.MetroButton()
        Me.TmpClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.TmpClassTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.txtRepName = New MetroFramework.Controls.MetroTextBox()
        Me.txtRepNo = New MetroFramework.Controls.MetroTextBox()
        Me.chkRule = New MetroFramework.Controls.MetroCheckBox()
        Me.Label2_0 = New MetroFramework.Controls.MetroLabel()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.Picture1 = New System.Windows.Forms.Panel()
        Me.cmdOK = New MetroFramework.Controls.MetroButton()
        Me.cmdNext = New MetroFramework.Controls.MetroButton()
        Me.cmdBack = New MetroFramework.Controls.MetroButton()
        Me.Line2 = New MetroFramework.Controls.MetroLabel()
        Me.Line1 = New MetroFramework.Controls.MetroLabel()
        Me.picPage1 = New System.Windows.Forms.Panel()
        Me.gridTab = New ControlLibrary.MyGrid()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.picPage2 = New System.Windows.Forms.Panel()
        Me.grdRules = New ControlLibrary.MyGrid()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.picPage0.SuspendLayout()
        Me.Picture1.SuspendLayout()
        Me.picPage1.SuspendLayout()
        CType(Me.gridTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picPage2.SuspendLayout()
        CType(Me.grdRules, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picPage0
        '
        Me.picPage0.BackColor = System.Drawing.Color.Transparent
        Me.picPage0.Controls.Add(Me.chkTable)
        Me.picPage0.Controls.Add(Me.SelectTmpClassButton)
        Me.picPage0.Controls.Add(Me.TmpClassLabel)
        Me.picPage0.Controls.Add(Me.TmpClassTextBox)
        Me.picPage0.Controls.Add(Me.txtRepName)
        Me.picPage0.Controls.Add(Me.txtRepNo)
        Me.picPage0.Controls.Add(Me.chkRule)
        Me.picPage0.Controls.Add(Me.Label2_0)
        Me.picPage0.Controls.Add(Me.Label3)
        Me.picPage0.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPage0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPage0.Location = New System.Drawing.Point(6, 33)
        Me.picPage0.Name = "picPage0"
        Me.picPage0.Size = New System.Drawing.Size(542, 281)
        Me.picPage0.TabIndex = 4
        Me.picPage0.TabStop = True
        '
        'chkTable
        '
        Me.chkTable.BackColor = System.Drawing.Color.Transparent
        Me.chkTable.Checked = True
        Me.chkTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTable.Enabled = False
        Me.chkTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTable.Location = New System.Drawing.Point(136, 153)
        Me.chkTable.Name = "chkTable"
        Me.chkTable.Size = New System.Drawing.Size(351, 19)
        Me.chkTable.TabIndex = 18
        Me.chkTable.Tag = "R27203"
        Me.chkTable.Text = "27203 另存旧模板上的数据表"
        Me.chkTable.UseSelectable = True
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
        Me.TmpClassTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.TmpClassTextBox.WordWrap = True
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
        Me.txtRepName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtRepName.WordWrap = True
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
        Me.txtRepNo.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtRepNo.WordWrap = True
        '
        'chkRule
        '
        Me.chkRule.BackColor = System.Drawing.Color.Transparent
        Me.chkRule.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRule.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRule.Location = New System.Drawing.Point(136, 189)
        Me.chkRule.Name = "chkRule"
        Me.chkRule.Size = New System.Drawing.Size(351, 19)
        Me.chkRule.TabIndex = 13
        Me.chkRule.Tag = "R27204"
        Me.chkRule.Text = "27204 另存旧模板上的表间公式"
        Me.chkRule.UseSelectable = True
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
        Me.Picture1.Location = New System.Drawing.Point(6, 320)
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
        Me.Line1.Location = New System.Drawing.Point(3, 0)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(536, 1)
        Me.Line1.TabIndex = 11
        '
        'picPage1
        '
        Me.picPage1.BackColor = System.Drawing.Color.Transparent
        Me.picPage1.Controls.Add(Me.gridTab)
        Me.picPage1.Controls.Add(Me.Label4)
        Me.picPage1.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPage1.Location = New System.Drawing.Point(6, 33)
        Me.picPage1.Name = "picPage1"
        Me.picPage1.Size = New System.Drawing.Size(542, 281)
        Me.picPage1.TabIndex = 25
        Me.picPage1.TabStop = True
        Me.picPage1.Visible = False
        '
        'gridTab
        '
        Me.gridTab.AllowUserToAddRows = False
        Me.gridTab.AllowUserToDeleteRows = False
        dataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.gridTab.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle1
        Me.gridTab.AutoSort = True
        Me.gridTab.BackgroundColor = System.Drawing.SystemColors.Window
        Me.gridTab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.gridTab.ChkMultiSelect = False
        Me.gridTab.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        dataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        dataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridTab.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle2
        Me.gridTab.ColumnHeadersHeight = 30
        Me.gridTab.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        dataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTab.DefaultCellStyle = dataGridViewCellStyle3
        Me.gridTab.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.gridTab.GridColor = System.Drawing.SystemColors.Control
        Me.gridTab.ImageValue = Nothing
        Me.gridTab.Location = New System.Drawing.Point(19, 39)
        Me.gridTab.MultiSelectChecked = False
        Me.gridTab.Name = "gridTab"
        dataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        dataGridViewCellStyle10.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        dataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.gridTab.RowHeadersDefaultCellStyle = dataGridViewCellStyle10
        Me.gridTab.RowHeadersWidth = 30
        dataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        Me.gridTab.RowsDefaultCellStyle = dataGridViewCellStyle11
        Me.gridTab.RowTemplate.Height = 23
        Me.gridTab.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTab.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridTab.Size = New System.Drawing.Size(506, 220)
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
        Me.Label4.Location = New System.Drawing.Point(19, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 20)
        Me.Label4.TabIndex = 21
        Me.Label4.Tag = "27231"
        Me.Label4.Text = "数据表"
        '
        'picPage2
        '
        Me.picPage2.BackColor = System.Drawing.Color.Transparent
        Me.picPage2.Controls.Add(Me.grdRules)
        Me.picPage2.Controls.Add(Me.Label1)
        Me.picPage2.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPage2.Location = New System.Drawing.Point(6, 33)
        Me.picPage2.Name = "picPage2"
        Me.picPage2.Size = New System.Drawing.Size(542, 281)
        Me.picPage2.TabIndex = 26
        Me.picPage2.TabStop = True
        '
        'grdRules
        '
        Me.grdRules.AllowUserToAddRows = False
        Me.grdRules.AllowUserToDeleteRows = False
        dataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdRules.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle4
        Me.grdRules.AutoSort = True
        Me.grdRules.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdRules.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRules.ChkMultiSelect = True
        Me.grdRules.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        dataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        dataGridViewCellStyle5.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        dataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRules.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle5
        Me.grdRules.ColumnHeadersHeight = 30
        Me.grdRules.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        dataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle6.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        dataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        dataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRules.DefaultCellStyle = dataGridViewCellStyle6
        Me.grdRules.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRules.GridColor = System.Drawing.SystemColors.[Control]
        Me.grdRules.ImageValue = Nothing
        Me.grdRules.Location = New System.Drawing.Point(19, 39)
        Me.grdRules.MultiSelectChecked = False
        Me.grdRules.Name = "grdRules"
        dataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        dataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        dataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRules.RowHeadersDefaultCellStyle = dataGridViewCellStyle7
        Me.grdRules.RowHeadersWidth = 30
        dataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        Me.grdRules.RowsDefaultCellStyle = dataGridViewCellStyle8
        Me.grdRules.RowTemplate.Height = 23
        Me.grdRules.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRules.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRules.Size = New System.Drawing.Size(506, 220)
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
        Me.Label1.Location = New System.Drawing.Point(19, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 20)
        Me.Label1.TabIndex = 22
        Me.Label1.Tag = "R27239"
        Me.Label1.Text = "选择要保存的表间公式："
        '
        'frmDgn_TmpWordSaveAs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(552, 373)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.picPage1)
        Me.Controls.Add(Me.picPage2)
        Me.Controls.Add(Me.picPage0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmDgn_TmpWordSaveAs"
        Me.Resizable = False
        Me.Tag = "R27200"
        Me.Text = "27200 Template Save As ..."
        Me.picPage0.ResumeLayout(False)
        Me.picPage0.PerformLayout()
        Me.Picture1.ResumeLayout(False)
        Me.picPage1.ResumeLayout(False)
        Me.picPage1.PerformLayout()
        CType(Me.gridTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picPage2.ResumeLayout(False)
        Me.picPage2.PerformLayout()
        CType(Me.grdRules, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
