Option Compare Text

Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_TmpClass
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnOK = New MetroFramework.Controls.MetroButton()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.grpDefClassic = New ControlLibrary.MyGroupBox(Me.components)
        Me.btnBrowser = New MetroFramework.Controls.MetroButton()
        Me.txtSuper = New MetroFramework.Controls.MetroTextBox()
        Me.lblMarkUpClass = New MetroFramework.Controls.MetroLabel()
        Me.txtSortName = New MetroFramework.Controls.MetroTextBox()
        Me.lblMarkClassicName = New MetroFramework.Controls.MetroLabel()
        Me.grpDefClassic.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOK.Highlight = True
        Me.btnOK.Location = New System.Drawing.Point(256, 180)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag = "R51906"
        Me.btnOK.Text = "确定R51906"
        Me.btnOK.UseSelectable = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(337, 180)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag = "R51907"
        Me.btnCancel.Text = "取消R51907"
        Me.btnCancel.UseSelectable = True
        '
        'grpDefClassic
        '
        Me.grpDefClassic.BackColor = System.Drawing.Color.Transparent
        Me.grpDefClassic.Controls.Add(Me.btnBrowser)
        Me.grpDefClassic.Controls.Add(Me.txtSuper)
        Me.grpDefClassic.Controls.Add(Me.lblMarkUpClass)
        Me.grpDefClassic.Controls.Add(Me.txtSortName)
        Me.grpDefClassic.Controls.Add(Me.lblMarkClassicName)
        Me.grpDefClassic.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.grpDefClassic.Location = New System.Drawing.Point(12, 33)
        Me.grpDefClassic.Name = "grpDefClassic"
        Me.grpDefClassic.Size = New System.Drawing.Size(400, 135)
        Me.grpDefClassic.TabIndex = 1
        Me.grpDefClassic.TabStop = False
        Me.grpDefClassic.Tag = "R51902"
        Me.grpDefClassic.Text = "定义分类R51902"
        '
        'btnBrowser
        '
        Me.btnBrowser.Location = New System.Drawing.Point(354, 71)
        Me.btnBrowser.Name = "btnBrowser"
        Me.btnBrowser.Size = New System.Drawing.Size(31, 25)
        Me.btnBrowser.TabIndex = 4
        Me.btnBrowser.Text = "..."
        Me.btnBrowser.UseSelectable = True
        '
        'txtSuper
        '
        '
        '
        '
        Me.txtSuper.CustomButton.Image = Nothing
        Me.txtSuper.CustomButton.Location = New System.Drawing.Point(222, 1)
        Me.txtSuper.CustomButton.Name = ""
        Me.txtSuper.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtSuper.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSuper.CustomButton.TabIndex = 1
        Me.txtSuper.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSuper.CustomButton.UseSelectable = True
        Me.txtSuper.CustomButton.Visible = False
        Me.txtSuper.Lines = New String(-1) {}
        Me.txtSuper.Location = New System.Drawing.Point(102, 71)
        Me.txtSuper.MaxLength = 32767
        Me.txtSuper.Name = "txtSuper"
        Me.txtSuper.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSuper.ReadOnly = True
        Me.txtSuper.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSuper.SelectedText = ""
        Me.txtSuper.SelectionLength = 0
        Me.txtSuper.SelectionStart = 0
        Me.txtSuper.ShortcutsEnabled = True
        Me.txtSuper.Size = New System.Drawing.Size(246, 25)
        Me.txtSuper.TabIndex = 3
        Me.txtSuper.UseSelectable = True
        Me.txtSuper.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSuper.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'lblMarkUpClass
        '
        Me.lblMarkUpClass.AutoSize = True
        Me.lblMarkUpClass.Location = New System.Drawing.Point(21, 73)
        Me.lblMarkUpClass.Name = "lblMarkUpClass"
        Me.lblMarkUpClass.Size = New System.Drawing.Size(128, 20)
        Me.lblMarkUpClass.TabIndex = 2
        Me.lblMarkUpClass.Tag = "R51904"
        Me.lblMarkUpClass.Text = "上级分类：R51904"
        '
        'txtSortName
        '
        '
        '
        '
        Me.txtSortName.CustomButton.Image = Nothing
        Me.txtSortName.CustomButton.Location = New System.Drawing.Point(222, 1)
        Me.txtSortName.CustomButton.Name = ""
        Me.txtSortName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtSortName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSortName.CustomButton.TabIndex = 1
        Me.txtSortName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSortName.CustomButton.UseSelectable = True
        Me.txtSortName.CustomButton.Visible = False
        Me.txtSortName.Lines = New String(-1) {}
        Me.txtSortName.Location = New System.Drawing.Point(102, 37)
        Me.txtSortName.MaxLength = 50
        Me.txtSortName.Name = "txtSortName"
        Me.txtSortName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSortName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSortName.SelectedText = ""
        Me.txtSortName.SelectionLength = 0
        Me.txtSortName.SelectionStart = 0
        Me.txtSortName.ShortcutsEnabled = True
        Me.txtSortName.Size = New System.Drawing.Size(246, 25)
        Me.txtSortName.TabIndex = 1
        Me.txtSortName.UseSelectable = True
        Me.txtSortName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSortName.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'lblMarkClassicName
        '
        Me.lblMarkClassicName.AutoSize = True
        Me.lblMarkClassicName.Location = New System.Drawing.Point(21, 39)
        Me.lblMarkClassicName.Name = "lblMarkClassicName"
        Me.lblMarkClassicName.Size = New System.Drawing.Size(128, 20)
        Me.lblMarkClassicName.TabIndex = 0
        Me.lblMarkClassicName.Tag = "R51903"
        Me.lblMarkClassicName.Text = "分类名称：R51903"
        '
        'frmDgn_TmpClass
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(426, 228)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpDefClassic)
        Me.Name = "frmDgn_TmpClass"
        Me.Resizable = False
        Me.ShowInTaskbar = False
        Me.Tag = "R51900"
        Me.Text = "模板定义分类R51901"
        Me.grpDefClassic.ResumeLayout(False)
        Me.grpDefClassic.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnOK As MetroFramework.Controls.MetroButton
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents grpDefClassic As ControlLibrary.MyGroupBox
    Private WithEvents lblMarkUpClass As MetroFramework.Controls.MetroLabel
    Private WithEvents lblMarkClassicName As MetroFramework.Controls.MetroLabel
    Private WithEvents txtSuper As MetroFramework.Controls.MetroTextBox
    Private WithEvents btnBrowser As MetroFramework.Controls.MetroButton
    Private WithEvents txtSortName As MetroFramework.Controls.MetroTextBox
End Class
End Namespace
