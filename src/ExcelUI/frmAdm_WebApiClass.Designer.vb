Namespace ExcelUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdm_WebApiClass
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
        Me.StdClassGroup = New ControlLibrary.MyGroupBox(Me.components)
        Me.BrowseButton = New MetroFramework.Controls.MetroButton()
        Me.SuperTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.NameTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SuperClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.NameLabel = New MetroFramework.Controls.MetroLabel()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.StdClassGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'StdClassGroup
        '
        Me.StdClassGroup.BackColor = System.Drawing.Color.Transparent
        Me.StdClassGroup.Controls.Add(Me.BrowseButton)
        Me.StdClassGroup.Controls.Add(Me.SuperTextBox)
        Me.StdClassGroup.Controls.Add(Me.NameTextBox)
        Me.StdClassGroup.Controls.Add(Me.SuperClassLabel)
        Me.StdClassGroup.Controls.Add(Me.NameLabel)
        Me.StdClassGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.StdClassGroup.Location = New System.Drawing.Point(13, 46)
        Me.StdClassGroup.Name = "grpStdClass"
        Me.StdClassGroup.Size = New System.Drawing.Size(411, 135)
        Me.StdClassGroup.TabIndex = 0
        Me.StdClassGroup.TabStop = False
        Me.StdClassGroup.Tag = "R58600"
        Me.StdClassGroup.Text = "分类定义"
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
        'SuperTextBox
        '
        '
        '
        '
        Me.SuperTextBox.CustomButton.Image = Nothing
        Me.SuperTextBox.CustomButton.Location = New System.Drawing.Point(243, 1)
        Me.SuperTextBox.CustomButton.Name = ""
        Me.SuperTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.SuperTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SuperTextBox.CustomButton.TabIndex = 1
        Me.SuperTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SuperTextBox.CustomButton.UseSelectable = True
        Me.SuperTextBox.CustomButton.Visible = False
        Me.SuperTextBox.Enabled = False
        Me.SuperTextBox.Lines = New String(-1) {}
        Me.SuperTextBox.Location = New System.Drawing.Point(93, 71)
        Me.SuperTextBox.MaxLength = 32767
        Me.SuperTextBox.Name = "txtSuper"
        Me.SuperTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SuperTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SuperTextBox.SelectedText = ""
        Me.SuperTextBox.SelectionLength = 0
        Me.SuperTextBox.SelectionStart = 0
        Me.SuperTextBox.ShortcutsEnabled = True
        Me.SuperTextBox.Size = New System.Drawing.Size(267, 25)
        Me.SuperTextBox.TabIndex = 1
        Me.SuperTextBox.UseSelectable = True
        Me.SuperTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SuperTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.SuperTextBox.WordWrap = True
        '
        'NameTextBox
        '
        '
        '
        '
        Me.NameTextBox.CustomButton.Image = Nothing
        Me.NameTextBox.CustomButton.Location = New System.Drawing.Point(243, 1)
        Me.NameTextBox.CustomButton.Name = ""
        Me.NameTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.NameTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.NameTextBox.CustomButton.TabIndex = 1
        Me.NameTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.NameTextBox.CustomButton.UseSelectable = True
        Me.NameTextBox.CustomButton.Visible = False
        Me.NameTextBox.Lines = New String(-1) {}
        Me.NameTextBox.Location = New System.Drawing.Point(93, 37)
        Me.NameTextBox.MaxLength = 32767
        Me.NameTextBox.Name = "txtName"
        Me.NameTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NameTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NameTextBox.SelectedText = ""
        Me.NameTextBox.SelectionLength = 0
        Me.NameTextBox.SelectionStart = 0
        Me.NameTextBox.ShortcutsEnabled = True
        Me.NameTextBox.Size = New System.Drawing.Size(267, 25)
        Me.NameTextBox.TabIndex = 1
        Me.NameTextBox.UseSelectable = True
        Me.NameTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NameTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.NameTextBox.WordWrap = True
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
        'frmAdm_WebApiClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 238)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.StdClassGroup)
        Me.Name = "frmAdm_WebApiClass"
        Me.Resizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "新建分类"
        Me.StdClassGroup.ResumeLayout(False)
        Me.StdClassGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StdClassGroup As ControlLibrary.MyGroupBox
    Friend WithEvents BrowseButton As MetroFramework.Controls.MetroButton
    Friend WithEvents SuperTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents NameTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SuperClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents NameLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
