Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_selectTmpClass
    Inherits BaseDialogForm

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.btnOK = New MetroFramework.Controls.MetroButton()
        Me.btnAdd = New MetroFramework.Controls.MetroButton()
        Me.TmpTree = New ControlLibrary.MyNewTree()
        Me.TreePanel = New System.Windows.Forms.Panel()
        Me.TreePanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(289, 477)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Tag = "2"
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseSelectable = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(208, 477)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Tag = "1"
        Me.btnOK.Text = "确定"
        Me.btnOK.UseSelectable = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(12, 477)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 25)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Tag = "48102"
        Me.btnAdd.Text = "增加...R48102"
        Me.btnAdd.UseSelectable = True
        '
        'TmpTree
        '
        Me.TmpTree.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.TmpTree.CreateNewTree = False
        Me.TmpTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TmpTree.HasBorder = True
        Me.TmpTree.ImgTreeList = Nothing
        Me.TmpTree.Location = New System.Drawing.Point(0, 0)
        Me.TmpTree.Name = "Trv"
        Me.TmpTree.Scrollable = True
        Me.TmpTree.SelectedNode = Nothing
        Me.TmpTree.Size = New System.Drawing.Size(352, 428)
        Me.TmpTree.TabIndex = 5
        '
        'TreePanel
        '
        Me.TreePanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreePanel.Controls.Add(Me.TmpTree)
        Me.TreePanel.Location = New System.Drawing.Point(12, 43)
        Me.TreePanel.Name = "Panel1"
        Me.TreePanel.Size = New System.Drawing.Size(352, 428)
        Me.TreePanel.TabIndex = 6
        '
        'frmDgn_selectTmpClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(376, 518)
        Me.Controls.Add(Me.TreePanel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_selectTmpClass"
        Me.Padding = New System.Windows.Forms.Padding(20, 40, 20, 25)
        Me.ShowInTaskbar = False
        Me.Tag = "48100"
        Me.Text = "选择模板分类R48100"
        Me.TreePanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btnOK As MetroFramework.Controls.MetroButton
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents btnAdd As MetroFramework.Controls.MetroButton
    Friend WithEvents TmpTree As ControlLibrary.MyNewTree
    Friend WithEvents TreePanel As System.Windows.Forms.Panel
End Class
End Namespace
