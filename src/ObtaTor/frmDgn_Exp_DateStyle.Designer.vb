Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_Exp_DateStyle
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New ControlLibrary.MyGroupBox(Me.components)
        Me.rbNum2Char = New MetroFramework.Controls.MetroRadioButton()
        Me.rbDate2Char = New MetroFramework.Controls.MetroRadioButton()
        Me.grpFormat = New ControlLibrary.MyGroupBox(Me.components)
        Me.grpTime = New ControlLibrary.MyGroupBox(Me.components)
        Me.RadioButton20 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton19 = New MetroFramework.Controls.MetroRadioButton()
        Me.grpDate2 = New ControlLibrary.MyGroupBox(Me.components)
        Me.RadioButton18 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton17 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton16 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton15 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton14 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton13 = New MetroFramework.Controls.MetroRadioButton()
        Me.grpDate4 = New ControlLibrary.MyGroupBox(Me.components)
        Me.RadioButton12 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton11 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton10 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton9 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton8 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton7 = New MetroFramework.Controls.MetroRadioButton()
        Me.RadioButton6 = New MetroFramework.Controls.MetroRadioButton()
        Me.GroupBox3 = New ControlLibrary.MyGroupBox(Me.components)
        Me.rbTime = New MetroFramework.Controls.MetroRadioButton()
        Me.rbDate2 = New MetroFramework.Controls.MetroRadioButton()
        Me.rbDate4 = New MetroFramework.Controls.MetroRadioButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.GroupBox1.SuspendLayout()
        Me.grpFormat.SuspendLayout()
        Me.grpTime.SuspendLayout()
        Me.grpDate2.SuspendLayout()
        Me.grpDate4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbNum2Char)
        Me.GroupBox1.Controls.Add(Me.rbDate2Char)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(432, 56)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "2713"
        Me.GroupBox1.Text = "转换类别:"
        '
        'rbNum2Char
        '
        Me.rbNum2Char.AutoSize = True
        Me.rbNum2Char.Location = New System.Drawing.Point(221, 24)
        Me.rbNum2Char.Name = "rbNum2Char"
        Me.rbNum2Char.Size = New System.Drawing.Size(84, 17)
        Me.rbNum2Char.TabIndex = 1
        Me.rbNum2Char.TabStop = True
        Me.rbNum2Char.Tag = "2715"
        Me.rbNum2Char.Text = "数字转文字"
        Me.rbNum2Char.UseSelectable = True
        '
        'rbDate2Char
        '
        Me.rbDate2Char.AutoSize = True
        Me.rbDate2Char.Location = New System.Drawing.Point(12, 24)
        Me.rbDate2Char.Name = "rbDate2Char"
        Me.rbDate2Char.Size = New System.Drawing.Size(84, 17)
        Me.rbDate2Char.TabIndex = 0
        Me.rbDate2Char.TabStop = True
        Me.rbDate2Char.Tag = "2714"
        Me.rbDate2Char.Text = "日期转文字"
        Me.rbDate2Char.UseSelectable = True
        '
        'grpFormat
        '
        Me.grpFormat.Controls.Add(Me.GroupBox3)
        Me.grpFormat.Controls.Add(Me.grpTime)
        Me.grpFormat.Controls.Add(Me.grpDate2)
        Me.grpFormat.Controls.Add(Me.grpDate4)
        Me.grpFormat.Controls.Add(Me.rbTime)
        Me.grpFormat.Controls.Add(Me.rbDate2)
        Me.grpFormat.Controls.Add(Me.rbDate4)
        Me.grpFormat.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpFormat.Location = New System.Drawing.Point(10, 113)
        Me.grpFormat.Name = "grpFormat"
        Me.grpFormat.Size = New System.Drawing.Size(432, 248)
        Me.grpFormat.TabIndex = 1
        Me.grpFormat.TabStop = False
        Me.grpFormat.Tag = "2716"
        Me.grpFormat.Text = "日期格式:"
        '
        'grpTime
        '
        Me.grpTime.Controls.Add(Me.RadioButton20)
        Me.grpTime.Controls.Add(Me.RadioButton19)
        Me.grpTime.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpTime.Location = New System.Drawing.Point(280, 60)
        Me.grpTime.Name = "grpTime"
        Me.grpTime.Size = New System.Drawing.Size(146, 180)
        Me.grpTime.TabIndex = 6
        Me.grpTime.TabStop = False
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(125, 17)
        Me.RadioButton20.TabIndex = 1
        Me.RadioButton20.TabStop = True
        Me.RadioButton20.Text = "HH:MM:SS:MMM"
        Me.RadioButton20.UseSelectable = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(12, 20)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(86, 17)
        Me.RadioButton19.TabIndex = 0
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "HH:MM:SS"
        Me.RadioButton19.UseSelectable = True
        '
        'grpDate2
        '
        Me.grpDate2.Controls.Add(Me.RadioButton18)
        Me.grpDate2.Controls.Add(Me.RadioButton17)
        Me.grpDate2.Controls.Add(Me.RadioButton16)
        Me.grpDate2.Controls.Add(Me.RadioButton15)
        Me.grpDate2.Controls.Add(Me.RadioButton14)
        Me.grpDate2.Controls.Add(Me.RadioButton13)
        Me.grpDate2.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpDate2.Location = New System.Drawing.Point(143, 60)
        Me.grpDate2.Name = "grpDate2"
        Me.grpDate2.Size = New System.Drawing.Size(131, 180)
        Me.grpDate2.TabIndex = 5
        Me.grpDate2.TabStop = False
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(12, 130)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton18.TabIndex = 5
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "DD/MM/YY"
        Me.RadioButton18.UseSelectable = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(12, 108)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton17.TabIndex = 4
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "MM/DD/YY"
        Me.RadioButton17.UseSelectable = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(12, 86)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton16.TabIndex = 3
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "YY/MM/DD"
        Me.RadioButton16.UseSelectable = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(12, 64)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton15.TabIndex = 2
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "DD-MM-YY"
        Me.RadioButton15.UseSelectable = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "MM-DD-YY"
        Me.RadioButton14.UseSelectable = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(12, 20)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "YYMMDD"
        Me.RadioButton13.UseSelectable = True
        '
        'grpDate4
        '
        Me.grpDate4.Controls.Add(Me.RadioButton12)
        Me.grpDate4.Controls.Add(Me.RadioButton11)
        Me.grpDate4.Controls.Add(Me.RadioButton10)
        Me.grpDate4.Controls.Add(Me.RadioButton9)
        Me.grpDate4.Controls.Add(Me.RadioButton8)
        Me.grpDate4.Controls.Add(Me.RadioButton7)
        Me.grpDate4.Controls.Add(Me.RadioButton6)
        Me.grpDate4.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpDate4.Location = New System.Drawing.Point(6, 60)
        Me.grpDate4.Name = "grpDate4"
        Me.grpDate4.Size = New System.Drawing.Size(131, 180)
        Me.grpDate4.TabIndex = 4
        Me.grpDate4.TabStop = False
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 152)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton12.TabIndex = 6
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "DD/MM/YYYY"
        Me.RadioButton12.UseSelectable = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 130)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton11.TabIndex = 5
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "MM/DD/YYYY"
        Me.RadioButton11.UseSelectable = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 108)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton10.TabIndex = 4
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "YYYY/MM/DD"
        Me.RadioButton10.UseSelectable = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 86)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton9.TabIndex = 3
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "DD-MM-YYYY"
        Me.RadioButton9.UseSelectable = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 64)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton8.TabIndex = 2
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "MM-DD-YYYY"
        Me.RadioButton8.UseSelectable = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 42)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "YYYY-MM-DD"
        Me.RadioButton7.UseSelectable = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(94, 17)
        Me.RadioButton6.TabIndex = 0
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "YYYYMMDD"
        Me.RadioButton6.UseSelectable = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 51)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(419, 10)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        '
        'rbTime
        '
        Me.rbTime.AutoSize = True
        Me.rbTime.Location = New System.Drawing.Point(292, 28)
        Me.rbTime.Name = "rbTime"
        Me.rbTime.Size = New System.Drawing.Size(48, 17)
        Me.rbTime.TabIndex = 2
        Me.rbTime.TabStop = True
        Me.rbTime.Tag = "2719"
        Me.rbTime.Text = "时间"
        Me.rbTime.UseSelectable = True
        '
        'rbDate2
        '
        Me.rbDate2.AutoSize = True
        Me.rbDate2.Location = New System.Drawing.Point(155, 28)
        Me.rbDate2.Name = "rbDate2"
        Me.rbDate2.Size = New System.Drawing.Size(92, 17)
        Me.rbDate2.TabIndex = 1
        Me.rbDate2.TabStop = True
        Me.rbDate2.Tag = "2718"
        Me.rbDate2.Text = "日期(两位年)"
        Me.rbDate2.UseSelectable = True
        '
        'rbDate4
        '
        Me.rbDate4.AutoSize = True
        Me.rbDate4.Location = New System.Drawing.Point(12, 28)
        Me.rbDate4.Name = "rbDate4"
        Me.rbDate4.Size = New System.Drawing.Size(92, 17)
        Me.rbDate4.TabIndex = 0
        Me.rbDate4.TabStop = True
        Me.rbDate4.Tag = "2717"
        Me.rbDate4.Text = "日期(四位年)"
        Me.rbDate4.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(286, 371)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(367, 371)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Tag = "3"
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseSelectable = True
        '
        'frmDgn_Exp_DateStyle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(453, 418)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.grpFormat)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmDgn_Exp_DateStyle"
        Me.Resizable = False
        Me.Tag = "2712"
        Me.Text = "请选择转文字时使用的格式"
        Me.UseCustomBackColor = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpFormat.ResumeLayout(False)
        Me.grpFormat.PerformLayout()
        Me.grpTime.ResumeLayout(False)
        Me.grpTime.PerformLayout()
        Me.grpDate2.ResumeLayout(False)
        Me.grpDate2.PerformLayout()
        Me.grpDate4.ResumeLayout(False)
        Me.grpDate4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents GroupBox1 As ControlLibrary.MyGroupBox
    Private WithEvents rbNum2Char As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rbDate2Char As MetroFramework.Controls.MetroRadioButton
    Private WithEvents grpFormat As ControlLibrary.MyGroupBox
    Private WithEvents rbTime As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rbDate2 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rbDate4 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents GroupBox3 As ControlLibrary.MyGroupBox
    Private WithEvents grpDate4 As ControlLibrary.MyGroupBox
    Private WithEvents grpDate2 As ControlLibrary.MyGroupBox
    Private WithEvents grpTime As ControlLibrary.MyGroupBox
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents RadioButton12 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton11 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton10 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton9 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton8 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton7 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton6 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton18 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton17 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton16 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton15 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton14 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton13 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton20 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RadioButton19 As MetroFramework.Controls.MetroRadioButton
End Class
End Namespace
