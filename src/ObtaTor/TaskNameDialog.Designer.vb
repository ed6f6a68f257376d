Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TaskNameDialog
#Region "Windows 窗体设计器生成的代码 "
    '窗体重写 dispose 以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    Private WithEvents txtTaskName As MetroFramework.Controls.MetroTextBox
    Private WithEvents CmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.txtTaskName = New MetroFramework.Controls.MetroTextBox()
        Me.CmdOk = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.SuspendLayout()
        '
        'txtTaskName
        '
        '
        'txtTaskName.CustomButton
        '
        Me.txtTaskName.CustomButton.Image = Nothing
        Me.txtTaskName.CustomButton.Location = New System.Drawing.Point(183, 1)
        Me.txtTaskName.CustomButton.Name = ""
        Me.txtTaskName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtTaskName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtTaskName.CustomButton.TabIndex = 1
        Me.txtTaskName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtTaskName.CustomButton.UseSelectable = True
        Me.txtTaskName.CustomButton.Visible = False
        Me.txtTaskName.Lines = New String(-1) {}
        Me.txtTaskName.Location = New System.Drawing.Point(105, 50)
        Me.txtTaskName.MaxLength = 32767
        Me.txtTaskName.Name = "txtTaskName"
        Me.txtTaskName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtTaskName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtTaskName.SelectedText = ""
        Me.txtTaskName.SelectionLength = 0
        Me.txtTaskName.SelectionStart = 0
        Me.txtTaskName.ShortcutsEnabled = True
        Me.txtTaskName.Size = New System.Drawing.Size(207, 25)
        Me.txtTaskName.TabIndex = 1
        Me.txtTaskName.UseSelectable = True
        Me.txtTaskName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtTaskName.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'CmdOk
        '
        Me.CmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.CmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdOk.Highlight = True
        Me.CmdOk.Location = New System.Drawing.Point(105, 91)
        Me.CmdOk.Name = "CmdOk"
        Me.CmdOk.Size = New System.Drawing.Size(85, 25)
        Me.CmdOk.TabIndex = 2
        Me.CmdOk.Tag = "1"
        Me.CmdOk.Text = "确定"
        Me.CmdOk.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(196, 91)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "34700"
        Me.Label1.Text = "接入点序号："
        '
        'frmDgn_wfIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 154)
        Me.Controls.Add(Me.txtTaskName)
        Me.Controls.Add(Me.CmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmDgn_wfIn"
        Me.Resizable = False
        Me.Tag = "34704"
        Me.Text = "流程接入点"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
