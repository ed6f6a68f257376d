Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_AttchFldCompute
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
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.lblName = New MetroFramework.Controls.MetroLabel()
        Me.txtExpr = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.btnExpr = New MetroFramework.Controls.MetroButton()
        Me.cboFlds = New ControlLibrary.MyNoEditCbo()
        Me.rboAttch = New MetroFramework.Controls.MetroRadioButton()
        Me.rboAttchBind = New MetroFramework.Controls.MetroRadioButton()
        Me.lblFldName = New MetroFramework.Controls.MetroLabel()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(534, 358)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(86, 25)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(442, 358)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(86, 25)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(443, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(153, 300)
        Me.txtName.MaxLength = 32767
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(467, 25)
        Me.txtName.TabIndex = 1
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtName.WordWrap = True
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(22, 300)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(65, 20)
        Me.lblName.TabIndex = 13
        Me.lblName.Tag = "87201"
        Me.lblName.Text = "字段名："
        '
        'txtExpr
        '
        Me.txtExpr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtExpr.CustomButton.Image = Nothing
        Me.txtExpr.CustomButton.Location = New System.Drawing.Point(417, 1)
        Me.txtExpr.CustomButton.Name = ""
        Me.txtExpr.CustomButton.Size = New System.Drawing.Size(179, 179)
        Me.txtExpr.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtExpr.CustomButton.TabIndex = 1
        Me.txtExpr.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtExpr.CustomButton.UseSelectable = True
        Me.txtExpr.CustomButton.Visible = False
        Me.txtExpr.Lines = New String(-1) {}
        Me.txtExpr.Location = New System.Drawing.Point(23, 75)
        Me.txtExpr.MaxLength = 32767
        Me.txtExpr.Multiline = True
        Me.txtExpr.Name = "txtExpr"
        Me.txtExpr.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtExpr.ReadOnly = True
        Me.txtExpr.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtExpr.SelectedText = ""
        Me.txtExpr.SelectionLength = 0
        Me.txtExpr.SelectionStart = 0
        Me.txtExpr.ShortcutsEnabled = True
        Me.txtExpr.Size = New System.Drawing.Size(597, 181)
        Me.txtExpr.TabIndex = 2
        Me.txtExpr.UseSelectable = True
        Me.txtExpr.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtExpr.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtExpr.WordWrap = True
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel2.Location = New System.Drawing.Point(23, 49)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(79, 20)
        Me.MetroLabel2.TabIndex = 15
        Me.MetroLabel2.Tag = "87202"
        Me.MetroLabel2.Text = "计算公式："
        '
        'btnExpr
        '
        Me.btnExpr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExpr.BackColor = System.Drawing.SystemColors.Control
        Me.btnExpr.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnExpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExpr.Location = New System.Drawing.Point(534, 44)
        Me.btnExpr.Name = "btnExpr"
        Me.btnExpr.Size = New System.Drawing.Size(86, 25)
        Me.btnExpr.TabIndex = 3
        Me.btnExpr.Tag = "R87203"
        Me.btnExpr.Text = "表达式..."
        Me.btnExpr.UseSelectable = True
        '
        'cboFlds
        '
        Me.cboFlds.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFlds.DisplayMember = "text"
        Me.cboFlds.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboFlds.ItemData = Nothing
        Me.cboFlds.ItemHeight = 22
        Me.cboFlds.Location = New System.Drawing.Point(153, 331)
        Me.cboFlds.Name = "cboFlds"
        Me.cboFlds.Size = New System.Drawing.Size(467, 28)
        Me.cboFlds.TabIndex = 30
        Me.cboFlds.UseSelectable = True
        Me.cboFlds.ValueMember = "item"
        '
        'rboAttch
        '
        Me.rboAttch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rboAttch.AutoSize = True
        Me.rboAttch.Checked = True
        Me.rboAttch.Location = New System.Drawing.Point(22, 271)
        Me.rboAttch.Name = "rboAttch"
        Me.rboAttch.Size = New System.Drawing.Size(72, 17)
        Me.rboAttch.TabIndex = 31
        Me.rboAttch.TabStop = True
        Me.rboAttch.Tag = "87224"
        Me.rboAttch.Text = "全新字段"
        Me.rboAttch.UseSelectable = True
        '
        'rboAttchBind
        '
        Me.rboAttchBind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rboAttchBind.AutoSize = True
        Me.rboAttchBind.Location = New System.Drawing.Point(229, 271)
        Me.rboAttchBind.Name = "rboAttchBind"
        Me.rboAttchBind.Size = New System.Drawing.Size(168, 17)
        Me.rboAttchBind.TabIndex = 31
        Me.rboAttchBind.Tag = "87223"
        Me.rboAttchBind.Text = "绑定到本表上的未创建字段"
        Me.rboAttchBind.UseSelectable = True
        '
        'lblFldName
        '
        Me.lblFldName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFldName.AutoSize = True
        Me.lblFldName.BackColor = System.Drawing.Color.Transparent
        Me.lblFldName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFldName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFldName.Location = New System.Drawing.Point(23, 331)
        Me.lblFldName.Name = "lblFldName"
        Me.lblFldName.Size = New System.Drawing.Size(93, 20)
        Me.lblFldName.TabIndex = 13
        Me.lblFldName.Tag = "87225"
        Me.lblFldName.Text = "绑定到字段："
        '
        'frmDgn_AttchFldCompute
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(643, 406)
        Me.Controls.Add(Me.rboAttchBind)
        Me.Controls.Add(Me.rboAttch)
        Me.Controls.Add(Me.cboFlds)
        Me.Controls.Add(Me.txtExpr)
        Me.Controls.Add(Me.MetroLabel2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblFldName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.btnExpr)
        Me.Controls.Add(Me.cmdOk)
        Me.MaximizeBox = True
        Me.MinimumSize = New System.Drawing.Size(643, 406)
        Me.Name = "frmDgn_AttchFldCompute"
        Me.Tag = "87200"
        Me.Text = "计算字段"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents lblName As MetroFramework.Controls.MetroLabel
    Private WithEvents txtExpr As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents btnExpr As MetroFramework.Controls.MetroButton
    Private WithEvents cboFlds As ControlLibrary.MyNoEditCbo
    Private WithEvents rboAttch As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rboAttchBind As MetroFramework.Controls.MetroRadioButton
    Private WithEvents lblFldName As MetroFramework.Controls.MetroLabel
End Class
End Namespace
