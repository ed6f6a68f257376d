Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdm_StdClass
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
        Me.ClassGroup = New ControlLibrary.MyGroupBox(Me.components)
        Me.BrowseButton = New MetroFramework.Controls.MetroButton()
        Me.SuperClassBox = New MetroFramework.Controls.MetroTextBox()
        Me.NameBox = New MetroFramework.Controls.MetroTextBox()
        Me.SuperClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.NameLabel = New MetroFramework.Controls.MetroLabel()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.ClassGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClassGroup
        '
        Me.ClassGroup.BackColor = System.Drawing.Color.Transparent
        Me.ClassGroup.Controls.Add(Me.BrowseButton)
        Me.ClassGroup.Controls.Add(Me.SuperClassBox)
        Me.ClassGroup.Controls.Add(Me.NameBox)
        Me.ClassGroup.Controls.Add(Me.SuperClassLabel)
        Me.ClassGroup.Controls.Add(Me.NameLabel)
        Me.ClassGroup.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ClassGroup.Location = New System.Drawing.Point(13, 46)
        Me.ClassGroup.Name = "grpStdClass"
        Me.ClassGroup.Size = New System.Drawing.Size(411, 135)
        Me.ClassGroup.TabIndex = 0
        Me.ClassGroup.TabStop = False
        Me.ClassGroup.Tag = "R58600"
        Me.ClassGroup.Text = "分类定义"
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(366, 71)
        Me.BrowseButton.Name = "btnBrowser"
        Me.BrowseButton.Size = New System.Drawing.Size(34, 25)
        Me.BrowseButton.TabIndex = 2
        Me.BrowseButton.Text = "..."
        Me.BrowseButton.UseSelectable = True
        '
        'SuperClassBox
        '
        '
        '
        '
        Me.SuperClassBox.CustomButton.Image = Nothing
        Me.SuperClassBox.CustomButton.Location = New System.Drawing.Point(243, 1)
        Me.SuperClassBox.CustomButton.Name = ""
        Me.SuperClassBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.SuperClassBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SuperClassBox.CustomButton.TabIndex = 1
        Me.SuperClassBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SuperClassBox.CustomButton.UseSelectable = True
        Me.SuperClassBox.CustomButton.Visible = False
        Me.SuperClassBox.Enabled = False
        Me.SuperClassBox.Lines = New String(-1) {}
        Me.SuperClassBox.Location = New System.Drawing.Point(93, 71)
        Me.SuperClassBox.MaxLength = 32767
        Me.SuperClassBox.Name = "txtSuper"
        Me.SuperClassBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SuperClassBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SuperClassBox.SelectedText = ""
        Me.SuperClassBox.SelectionLength = 0
        Me.SuperClassBox.SelectionStart = 0
        Me.SuperClassBox.ShortcutsEnabled = True
        Me.SuperClassBox.Size = New System.Drawing.Size(267, 25)
        Me.SuperClassBox.TabIndex = 1
        Me.SuperClassBox.UseSelectable = True
        Me.SuperClassBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SuperClassBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'NameBox
        '
        '
        '
        '
        Me.NameBox.CustomButton.Image = Nothing
        Me.NameBox.CustomButton.Location = New System.Drawing.Point(243, 1)
        Me.NameBox.CustomButton.Name = ""
        Me.NameBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.NameBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.NameBox.CustomButton.TabIndex = 1
        Me.NameBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.NameBox.CustomButton.UseSelectable = True
        Me.NameBox.CustomButton.Visible = False
        Me.NameBox.Lines = New String(-1) {}
        Me.NameBox.Location = New System.Drawing.Point(93, 37)
        Me.NameBox.MaxLength = 32767
        Me.NameBox.Name = "txtName"
        Me.NameBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NameBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NameBox.SelectedText = ""
        Me.NameBox.SelectionLength = 0
        Me.NameBox.SelectionStart = 0
        Me.NameBox.ShortcutsEnabled = True
        Me.NameBox.Size = New System.Drawing.Size(267, 25)
        Me.NameBox.TabIndex = 1
        Me.NameBox.UseSelectable = True
        Me.NameBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NameBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'SuperClassLabel
        '
        Me.SuperClassLabel.AutoSize = True
        Me.SuperClassLabel.Location = New System.Drawing.Point(21, 73)
        Me.SuperClassLabel.Name = "lblSuperClass"
        Me.SuperClassLabel.Size = New System.Drawing.Size(68, 20)
        Me.SuperClassLabel.TabIndex = 0
        Me.SuperClassLabel.Tag = "R58602"
        Me.SuperClassLabel.Text = "上级分类:"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(21, 39)
        Me.NameLabel.Name = "lblName"
        Me.NameLabel.Size = New System.Drawing.Size(68, 20)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Tag = "R58601"
        Me.NameLabel.Text = "分类名称:"
        '
        'OkButton
        '
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(268, 200)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Tag = "R1"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(349, 200)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Tag = "R2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        '
        'frmAdm_StdClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 238)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.ClassGroup)
        Me.Name = "frmAdm_StdClass"
        Me.Resizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "新建数据规范分类"
        Me.ClassGroup.ResumeLayout(False)
        Me.ClassGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClassGroup As ControlLibrary.MyGroupBox
    Friend WithEvents BrowseButton As MetroFramework.Controls.MetroButton
    Friend WithEvents SuperClassBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents NameBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SuperClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents NameLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
