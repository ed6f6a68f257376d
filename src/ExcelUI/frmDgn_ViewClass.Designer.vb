Namespace ExcelUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_ViewClass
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
        Me.ViewClassGroup = New ControlLibrary.MyGroupBox(Me.components)
        Me.BrowseButton = New MetroFramework.Controls.MetroButton()
        Me.SuperTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.NameTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SuperLabel = New MetroFramework.Controls.MetroLabel()
        Me.NameLabel = New MetroFramework.Controls.MetroLabel()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.ViewClassGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ViewClassGroup
        '
        Me.ViewClassGroup.BackColor = System.Drawing.Color.Transparent
        Me.ViewClassGroup.Controls.Add(Me.BrowseButton)
        Me.ViewClassGroup.Controls.Add(Me.SuperTextBox)
        Me.ViewClassGroup.Controls.Add(Me.NameTextBox)
        Me.ViewClassGroup.Controls.Add(Me.SuperLabel)
        Me.ViewClassGroup.Controls.Add(Me.NameLabel)
        Me.ViewClassGroup.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ViewClassGroup.Location = New System.Drawing.Point(12, 48)
        Me.ViewClassGroup.Name = "grpViewClass"
        Me.ViewClassGroup.Size = New System.Drawing.Size(377, 135)
        Me.ViewClassGroup.TabIndex = 0
        Me.ViewClassGroup.TabStop = False
        Me.ViewClassGroup.Tag = "R58600"
        Me.ViewClassGroup.Text = "分类定义"
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(322, 71)
        Me.BrowseButton.Name = "btnBrowser"
        Me.BrowseButton.Size = New System.Drawing.Size(26, 25)
        Me.BrowseButton.TabIndex = 3
        Me.BrowseButton.Text = "..."
        Me.BrowseButton.UseSelectable = True
        '
        'SuperTextBox
        '
        '
        '
        '
        Me.SuperTextBox.CustomButton.Image = Nothing
        Me.SuperTextBox.CustomButton.Location = New System.Drawing.Point(183, 1)
        Me.SuperTextBox.CustomButton.Name = ""
        Me.SuperTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.SuperTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SuperTextBox.CustomButton.TabIndex = 1
        Me.SuperTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SuperTextBox.CustomButton.UseSelectable = True
        Me.SuperTextBox.CustomButton.Visible = False
        Me.SuperTextBox.Enabled = False
        Me.SuperTextBox.Lines = New String(-1) {}
        Me.SuperTextBox.Location = New System.Drawing.Point(109, 71)
        Me.SuperTextBox.MaxLength = 32767
        Me.SuperTextBox.Name = "txtSuper"
        Me.SuperTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SuperTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SuperTextBox.SelectedText = ""
        Me.SuperTextBox.SelectionLength = 0
        Me.SuperTextBox.SelectionStart = 0
        Me.SuperTextBox.ShortcutsEnabled = True
        Me.SuperTextBox.Size = New System.Drawing.Size(207, 25)
        Me.SuperTextBox.TabIndex = 2
        Me.SuperTextBox.UseSelectable = True
        Me.SuperTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.SuperTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'NameTextBox
        '
        '
        '
        '
        Me.NameTextBox.CustomButton.Image = Nothing
        Me.NameTextBox.CustomButton.Location = New System.Drawing.Point(183, 1)
        Me.NameTextBox.CustomButton.Name = ""
        Me.NameTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.NameTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.NameTextBox.CustomButton.TabIndex = 1
        Me.NameTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.NameTextBox.CustomButton.UseSelectable = True
        Me.NameTextBox.CustomButton.Visible = False
        Me.NameTextBox.Lines = New String(-1) {}
        Me.NameTextBox.Location = New System.Drawing.Point(109, 40)
        Me.NameTextBox.MaxLength = 50
        Me.NameTextBox.Name = "txtName"
        Me.NameTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NameTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NameTextBox.SelectedText = ""
        Me.NameTextBox.SelectionLength = 0
        Me.NameTextBox.SelectionStart = 0
        Me.NameTextBox.ShortcutsEnabled = True
        Me.NameTextBox.Size = New System.Drawing.Size(207, 25)
        Me.NameTextBox.TabIndex = 2
        Me.NameTextBox.UseSelectable = True
        Me.NameTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NameTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'SuperLabel
        '
        Me.SuperLabel.AutoSize = True
        Me.SuperLabel.Location = New System.Drawing.Point(21, 74)
        Me.SuperLabel.Name = "lblSuperClass"
        Me.SuperLabel.Size = New System.Drawing.Size(79, 20)
        Me.SuperLabel.TabIndex = 1
        Me.SuperLabel.Tag = "R58602"
        Me.SuperLabel.Text = "上级分类："
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Location = New System.Drawing.Point(24, 40)
        Me.NameLabel.Name = "lblName"
        Me.NameLabel.Size = New System.Drawing.Size(79, 20)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Tag = "R58601"
        Me.NameLabel.Text = "分类名称："
        '
        'OkButton
        '
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(233, 189)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 1
        Me.OkButton.Tag = "R1"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(314, 189)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Tag = "R2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        '
        'frmDgn_ViewClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 238)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.ViewClassGroup)
        Me.Name = "frmDgn_ViewClass"
        Me.Resizable = False
        Me.Tag = "R58610"
        Me.Text = "定义视图分类"
        Me.ViewClassGroup.ResumeLayout(False)
        Me.ViewClassGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ViewClassGroup As ControlLibrary.MyGroupBox
    Friend WithEvents BrowseButton As MetroFramework.Controls.MetroButton
    Friend WithEvents SuperTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents NameTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SuperLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents NameLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton

End Class
End Namespace
