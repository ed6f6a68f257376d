Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_TmpNew
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Private WithEvents txtClass As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtNo As MetroFramework.Controls.MetroTextBox
    Private WithEvents cmdSelectClass As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents txtFileName As MetroFramework.Controls.MetroTextBox
    Private WithEvents cmdFile As MetroFramework.Controls.MetroButton
    Private WithEvents Frame1 As ControlLibrary.MyGroupBox
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents optLayout0 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents optLayout1 As MetroFramework.Controls.MetroRadioButton
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtClass = New MetroFramework.Controls.MetroTextBox()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.txtNo = New MetroFramework.Controls.MetroTextBox()
        Me.cmdSelectClass = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.Frame1 = New ControlLibrary.MyGroupBox(Me.components)
        Me.optLayout0 = New MetroFramework.Controls.MetroRadioButton()
        Me.optLayout1 = New MetroFramework.Controls.MetroRadioButton()
        Me.txtFileName = New MetroFramework.Controls.MetroTextBox()
        Me.cmdFile = New MetroFramework.Controls.MetroButton()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtClass
        '
        '
        '
        '
        Me.txtClass.CustomButton.Image = Nothing
        Me.txtClass.CustomButton.Location = New System.Drawing.Point(321, 1)
        Me.txtClass.CustomButton.Name = ""
        Me.txtClass.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtClass.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtClass.CustomButton.TabIndex = 1
        Me.txtClass.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtClass.CustomButton.UseSelectable = True
        Me.txtClass.CustomButton.Visible = False
        Me.txtClass.Lines = New String(-1) {}
        Me.txtClass.Location = New System.Drawing.Point(127, 110)
        Me.txtClass.MaxLength = 32767
        Me.txtClass.Name = "txtClass"
        Me.txtClass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtClass.ReadOnly = True
        Me.txtClass.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtClass.SelectedText = ""
        Me.txtClass.SelectionLength = 0
        Me.txtClass.SelectionStart = 0
        Me.txtClass.ShortcutsEnabled = True
        Me.txtClass.Size = New System.Drawing.Size(345, 25)
        Me.txtClass.TabIndex = 12
        Me.txtClass.UseSelectable = True
        Me.txtClass.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtClass.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'txtName
        '
        '
        '
        '
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(321, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(127, 78)
        Me.txtName.MaxLength = 32767
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(345, 25)
        Me.txtName.TabIndex = 1
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'txtNo
        '
        '
        '
        '
        Me.txtNo.CustomButton.Image = Nothing
        Me.txtNo.CustomButton.Location = New System.Drawing.Point(321, 1)
        Me.txtNo.CustomButton.Name = ""
        Me.txtNo.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtNo.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtNo.CustomButton.TabIndex = 1
        Me.txtNo.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtNo.CustomButton.UseSelectable = True
        Me.txtNo.CustomButton.Visible = False
        Me.txtNo.Lines = New String(-1) {}
        Me.txtNo.Location = New System.Drawing.Point(127, 46)
        Me.txtNo.MaxLength = 32767
        Me.txtNo.Name = "txtNo"
        Me.txtNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtNo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtNo.SelectedText = ""
        Me.txtNo.SelectionLength = 0
        Me.txtNo.SelectionStart = 0
        Me.txtNo.ShortcutsEnabled = True
        Me.txtNo.Size = New System.Drawing.Size(345, 25)
        Me.txtNo.TabIndex = 0
        Me.txtNo.UseSelectable = True
        Me.txtNo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtNo.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'cmdSelectClass
        '
        Me.cmdSelectClass.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelectClass.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectClass.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectClass.Location = New System.Drawing.Point(475, 110)
        Me.cmdSelectClass.Name = "cmdSelectClass"
        Me.cmdSelectClass.Size = New System.Drawing.Size(31, 25)
        Me.cmdSelectClass.TabIndex = 11
        Me.cmdSelectClass.Text = "..."
        Me.cmdSelectClass.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(439, 292)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(77, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(352, 292)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 3
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.optLayout0)
        Me.Frame1.Controls.Add(Me.optLayout1)
        Me.Frame1.Controls.Add(Me.txtFileName)
        Me.Frame1.Controls.Add(Me.cmdFile)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(11, 146)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(505, 129)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Tag = "36704"
        Me.Frame1.Text = "模板表样"
        '
        'optLayout0
        '
        Me.optLayout0.BackColor = System.Drawing.Color.Transparent
        Me.optLayout0.Checked = True
        Me.optLayout0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLayout0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLayout0.Location = New System.Drawing.Point(24, 30)
        Me.optLayout0.Name = "optLayout0"
        Me.optLayout0.Size = New System.Drawing.Size(249, 21)
        Me.optLayout0.TabIndex = 17
        Me.optLayout0.TabStop = True
        Me.optLayout0.Tag = "36705"
        Me.optLayout0.Text = "在空白工作簿上自己画"
        Me.optLayout0.UseSelectable = True
        '
        'optLayout1
        '
        Me.optLayout1.BackColor = System.Drawing.Color.Transparent
        Me.optLayout1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optLayout1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLayout1.Location = New System.Drawing.Point(24, 56)
        Me.optLayout1.Name = "optLayout1"
        Me.optLayout1.Size = New System.Drawing.Size(249, 21)
        Me.optLayout1.TabIndex = 16
        Me.optLayout1.TabStop = True
        Me.optLayout1.Tag = "36706"
        Me.optLayout1.Text = "用以下Excel文件的格式作为表样"
        Me.optLayout1.UseSelectable = True
        '
        'txtFileName
        '
        '
        '
        '
        Me.txtFileName.CustomButton.Image = Nothing
        Me.txtFileName.CustomButton.Location = New System.Drawing.Point(396, 1)
        Me.txtFileName.CustomButton.Name = ""
        Me.txtFileName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFileName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFileName.CustomButton.TabIndex = 1
        Me.txtFileName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFileName.CustomButton.UseSelectable = True
        Me.txtFileName.CustomButton.Visible = False
        Me.txtFileName.Lines = New String(-1) {}
        Me.txtFileName.Location = New System.Drawing.Point(41, 83)
        Me.txtFileName.MaxLength = 32767
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFileName.SelectedText = ""
        Me.txtFileName.SelectionLength = 0
        Me.txtFileName.SelectionStart = 0
        Me.txtFileName.ShortcutsEnabled = True
        Me.txtFileName.Size = New System.Drawing.Size(420, 25)
        Me.txtFileName.TabIndex = 10
        Me.txtFileName.UseSelectable = True
        Me.txtFileName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFileName.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'cmdFile
        '
        Me.cmdFile.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFile.Enabled = False
        Me.cmdFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFile.Location = New System.Drawing.Point(464, 83)
        Me.cmdFile.Name = "cmdFile"
        Me.cmdFile.Size = New System.Drawing.Size(31, 25)
        Me.cmdFile.TabIndex = 2
        Me.cmdFile.Text = "..."
        Me.cmdFile.UseSelectable = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(23, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Tag = "36701"
        Me.Label1.Text = "模板编号:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(23, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 20)
        Me.Label2.TabIndex = 7
        Me.Label2.Tag = "36702"
        Me.Label2.Text = "模板名称:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(23, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Tag = "36703"
        Me.Label3.Text = "模板分类:"
        '
        'frmDgn_TmpNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(530, 333)
        Me.Controls.Add(Me.txtClass)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtNo)
        Me.Controls.Add(Me.cmdSelectClass)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmDgn_TmpNew"
        Me.Resizable = False
        Me.Tag = "36700"
        Me.Text = "新建模板"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
