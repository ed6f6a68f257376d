Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_SelectFields
    Inherits BaseDialogForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.InfoLabel = New MetroFramework.Controls.MetroLabel()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.FieldTree = New ControlLibrary.MyNewTree()
        Me.TreePanel = New System.Windows.Forms.Panel()
        Me.TreePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.BackColor = System.Drawing.Color.Transparent
        Me.InfoLabel.Location = New System.Drawing.Point(12, 43)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(79, 20)
        Me.InfoLabel.TabIndex = 1
        Me.InfoLabel.Tag = "35027"
        Me.InfoLabel.Text = "此数据项："
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(14, 468)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Tag = "1"
        Me.OkButton.Text = "ok"
        Me.OkButton.UseSelectable = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.Location = New System.Drawing.Point(95, 468)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Tag = "2"
        Me.CancelButton.Text = "cancel"
        Me.CancelButton.UseSelectable = True
        '
        'FieldTree
        '
        Me.FieldTree.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.FieldTree.CreateNewTree = False
        Me.FieldTree.HasBorder = True
        Me.FieldTree.ImgTreeList = Nothing
        Me.FieldTree.Location = New System.Drawing.Point(0, 0)
        Me.FieldTree.Name = "FieldTree"
        Me.FieldTree.Scrollable = True
        Me.FieldTree.SelectedNode = Nothing
        Me.FieldTree.Size = New System.Drawing.Size(415, 393)
        Me.FieldTree.TabIndex = 4
        '
        'TreePanel
        '
        Me.TreePanel.Controls.Add(Me.FieldTree)
        Me.TreePanel.Location = New System.Drawing.Point(14, 69)
        Me.TreePanel.Name = "TreePanel"
        Me.TreePanel.Size = New System.Drawing.Size(415, 393)
        Me.TreePanel.TabIndex = 5
        '
        'frmDgn_SelectFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(443, 512)
        Me.Controls.Add(Me.TreePanel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.InfoLabel)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_SelectFields"
        Me.Tag = "35021"
        Me.Text = "选择..."
        Me.TreePanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub
    Friend WithEvents InfoLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FieldTree As ControlLibrary.MyNewTree
    Friend WithEvents TreePanel As System.Windows.Forms.Panel
End Class
End Namespace
