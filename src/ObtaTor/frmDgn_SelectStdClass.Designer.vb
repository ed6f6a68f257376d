Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_SelectStdClass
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
        Me.StdClassTree = New ControlLibrary.MyNewTree()
        Me.SelectLabel = New MetroFramework.Controls.MetroLabel()
        Me.AddButton = New MetroFramework.Controls.MetroButton()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.PrintDoc = New System.Drawing.Printing.PrintDocument()
        Me.SuspendLayout()
        '
        'StdClassTree
        '
        Me.StdClassTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StdClassTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.StdClassTree.CheckBoxes = True
        Me.StdClassTree.CreateNewTree = False
        Me.StdClassTree.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.StdClassTree.HasBorder = True
        Me.StdClassTree.ImgTreeList = Nothing
        Me.StdClassTree.Location = New System.Drawing.Point(12, 68)
        Me.StdClassTree.Name = "trv"
        Me.StdClassTree.Scrollable = True
        Me.StdClassTree.SelectedNode = Nothing
        Me.StdClassTree.Size = New System.Drawing.Size(354, 368)
        Me.StdClassTree.TabIndex = 0
        '
        'SelectLabel
        '
        Me.SelectLabel.AutoSize = True
        Me.SelectLabel.BackColor = System.Drawing.Color.Transparent
        Me.SelectLabel.Location = New System.Drawing.Point(12, 43)
        Me.SelectLabel.Name = "lblSelectStdClass"
        Me.SelectLabel.Size = New System.Drawing.Size(124, 20)
        Me.SelectLabel.TabIndex = 1
        Me.SelectLabel.Tag = "R58700"
        Me.SelectLabel.Text = "选择数据规范分类:"
        '
        'AddButton
        '
        Me.AddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AddButton.Location = New System.Drawing.Point(12, 442)
        Me.AddButton.Name = "btnAdd"
        Me.AddButton.Size = New System.Drawing.Size(75, 25)
        Me.AddButton.TabIndex = 2
        Me.AddButton.Tag = "R58701"
        Me.AddButton.Text = "增加"
        Me.AddButton.UseSelectable = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(210, 442)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Tag = "R1"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(291, 442)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Tag = "R2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        '
        'frmDgn_SelectStdClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 490)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.SelectLabel)
        Me.Controls.Add(Me.StdClassTree)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_SelectStdClass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "R58700"
        Me.Text = "frmDgn_SelectStdClass"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StdClassTree As ControlLibrary.MyNewTree
    Friend WithEvents SelectLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents AddButton As MetroFramework.Controls.MetroButton
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents PrintDoc As System.Drawing.Printing.PrintDocument
End Class
End Namespace
