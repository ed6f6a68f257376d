Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDgn_SelectWebApiClass
    Inherits BaseDialogForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ClassTree = New ControlLibrary.MyNewTree
        Me.SelectLabel = New MetroFramework.Controls.MetroLabel
        Me.AddButton = New MetroFramework.Controls.MetroButton
        Me.OkButton = New MetroFramework.Controls.MetroButton
        Me.CancelButton = New MetroFramework.Controls.MetroButton
        Me.PrintDocument = New System.Drawing.Printing.PrintDocument
        Me.SuspendLayout()
        '
        'ClassTree
        '
        Me.ClassTree.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ClassTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.ClassTree.CheckBoxes = True
        Me.ClassTree.CreateNewTree = False
        Me.ClassTree.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ClassTree.HasBorder = True
        Me.ClassTree.ImgTreeList = Nothing
        Me.ClassTree.Location = New System.Drawing.Point(12, 68)
        Me.ClassTree.Name = "trv"
        Me.ClassTree.Scrollable = True
        Me.ClassTree.SelectedNode = Nothing
        Me.ClassTree.Size = New System.Drawing.Size(354, 368)
        Me.ClassTree.TabIndex = 0
        '
        'SelectLabel
        '
        Me.SelectLabel.AutoSize = True
        Me.SelectLabel.BackColor = System.Drawing.Color.Transparent
        Me.SelectLabel.Location = New System.Drawing.Point(12, 43)
        Me.SelectLabel.Name = "lblSelectStdClass"
        Me.SelectLabel.Size = New System.Drawing.Size(122, 20)
        Me.SelectLabel.TabIndex = 1
        Me.SelectLabel.Tag = "51914"
        Me.SelectLabel.Text = "选择WebApi分类:"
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
        'frmDgn_SelectWebApiClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 490)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.SelectLabel)
        Me.Controls.Add(Me.ClassTree)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_SelectWebApiClass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "51913"
        Me.Text = "选择分类"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ClassTree As ControlLibrary.MyNewTree
    Friend WithEvents SelectLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents AddButton As MetroFramework.Controls.MetroButton
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents PrintDocument As System.Drawing.Printing.PrintDocument

End Class
End Namespace
