Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPub_SelectDept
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
        Me.DeptTree = New ControlLibrary.MyNewTree()
        Me.CheckDescendant = New MetroFramework.Controls.MetroCheckBox()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.SuspendLayout()
        '
        'DeptTree
        '
        Me.DeptTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.DeptTree.CreateNewTree = False
        Me.DeptTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DeptTree.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.DeptTree.HasBorder = True
        Me.DeptTree.ImgTreeList = Nothing
        Me.DeptTree.Location = New System.Drawing.Point(10, 60)
        Me.DeptTree.Name = "tvDept"
        Me.DeptTree.Scrollable = True
        Me.DeptTree.SelectedNode = Nothing
        Me.DeptTree.Size = New System.Drawing.Size(364, 409)
        Me.DeptTree.TabIndex = 1
        '
        'CheckDescendant
        '
        Me.CheckDescendant.AccessibleDescription = ""
        Me.CheckDescendant.Dock = System.Windows.Forms.DockStyle.Top
        Me.CheckDescendant.Location = New System.Drawing.Point(10, 35)
        Me.CheckDescendant.Name = "chkCheckDescendant"
        Me.CheckDescendant.Size = New System.Drawing.Size(364, 25)
        Me.CheckDescendant.TabIndex = 39
        Me.CheckDescendant.Tag = "58804"
        Me.CheckDescendant.Text = "勾选父节点时，自动勾选所有子节点"
        Me.CheckDescendant.UseSelectable = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(101, 475)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(85, 25)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Tag = "R51304"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Enabled = False
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(10, 475)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(85, 25)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Tag = "R51303"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        '
        'FrmPub_SelectDept
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 519)
        Me.Controls.Add(Me.DeptTree)
        Me.Controls.Add(Me.CheckDescendant)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "FrmPub_SelectDept"
        Me.Padding = New System.Windows.Forms.Padding(10, 35, 10, 50)
        Me.Tag = "R51301"
        Me.Text = "选择部门"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents DeptTree As ControlLibrary.MyNewTree
    Friend WithEvents CheckDescendant As MetroFramework.Controls.MetroCheckBox
End Class
End Namespace
