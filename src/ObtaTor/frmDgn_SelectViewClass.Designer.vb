Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_SelectViewClass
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
        Me.SelectViewClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.ViewTree = New ControlLibrary.MyNewTree()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.AddButton = New MetroFramework.Controls.MetroButton()
        Me.SuspendLayout()
        '
        'SelectViewClassLabel
        '
        Me.SelectViewClassLabel.AutoSize = True
        Me.SelectViewClassLabel.BackColor = System.Drawing.Color.Transparent
        Me.SelectViewClassLabel.Location = New System.Drawing.Point(12, 43)
        Me.SelectViewClassLabel.Name = "lblSelectViewClass"
        Me.SelectViewClassLabel.Size = New System.Drawing.Size(107, 20)
        Me.SelectViewClassLabel.TabIndex = 0
        Me.SelectViewClassLabel.Tag = "R58708"
        Me.SelectViewClassLabel.Text = "选择视图分类："
        '
        'ViewTree
        '
        Me.ViewTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ViewTree.CheckBoxes = True
        Me.ViewTree.CreateNewTree = False
        Me.ViewTree.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ViewTree.HasBorder = True
        Me.ViewTree.ImgTreeList = Nothing
        Me.ViewTree.Location = New System.Drawing.Point(12, 68)
        Me.ViewTree.Name = "tv"
        Me.ViewTree.Scrollable = True
        Me.ViewTree.SelectedNode = Nothing
        Me.ViewTree.Size = New System.Drawing.Size(392, 395)
        Me.ViewTree.TabIndex = 1
        '
        'OkButton
        '
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(248, 469)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Tag = "R1"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(329, 469)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Tag = "R2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(12, 469)
        Me.AddButton.Name = "btnAdd"
        Me.AddButton.Size = New System.Drawing.Size(75, 25)
        Me.AddButton.TabIndex = 3
        Me.AddButton.Tag = "R58701"
        Me.AddButton.Text = "增加"
        Me.AddButton.UseSelectable = True
        '
        'frmDgn_SelectViewClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 517)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.ViewTree)
        Me.Controls.Add(Me.SelectViewClassLabel)
        Me.Name = "frmDgn_SelectViewClass"
        Me.Tag = "R58707"
        Me.Text = "选择视图分类"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SelectViewClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents ViewTree As ControlLibrary.MyNewTree
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents AddButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
