Imports ObtaTor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NotNullCondDialog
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

    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.ExpressionTextBox = New System.Windows.Forms.RichTextBox()
        Me.btnExp = New MetroFramework.Controls.MetroButton()
        Me.DistinctCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(389, 220)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(302, 220)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseSelectable = True
        '
        'ExpressionTextBox
        '
        Me.ExpressionTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ExpressionTextBox.Location = New System.Drawing.Point(23, 73)
        Me.ExpressionTextBox.Name = "txtExp"
        Me.ExpressionTextBox.ReadOnly = True
        Me.ExpressionTextBox.Size = New System.Drawing.Size(447, 117)
        Me.ExpressionTextBox.TabIndex = 5
        Me.ExpressionTextBox.Text = ""
        '
        'btnExp
        '
        Me.btnExp.Location = New System.Drawing.Point(23, 44)
        Me.btnExp.Name = "btnExp"
        Me.btnExp.Size = New System.Drawing.Size(108, 23)
        Me.btnExp.TabIndex = 4
        Me.btnExp.Tag = "48792"
        Me.btnExp.Text = "表达式R48792"
        Me.btnExp.UseSelectable = True
        '
        'DistinctCheckBox
        '
        Me.DistinctCheckBox.AutoSize = True
        Me.DistinctCheckBox.Checked = True
        Me.DistinctCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DistinctCheckBox.Location = New System.Drawing.Point(23, 196)
        Me.DistinctCheckBox.Name = "ChkDistinctFromSelf"
        Me.DistinctCheckBox.Size = New System.Drawing.Size(232, 17)
        Me.DistinctCheckBox.TabIndex = 39
        Me.DistinctCheckBox.Tag = "39992"
        Me.DistinctCheckBox.Text = "从本报表明细表提数时过滤重复项3992"
        Me.DistinctCheckBox.UseSelectable = True
        '
        'frmDgn_NotNullCond
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(493, 268)
        Me.Controls.Add(Me.DistinctCheckBox)
        Me.Controls.Add(Me.ExpressionTextBox)
        Me.Controls.Add(Me.btnExp)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Name = "frmDgn_NotNullCond"
        Me.Resizable = False
        Me.Tag = "21324"
        Me.Text = "必填条件"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ExpressionTextBox As System.Windows.Forms.RichTextBox
    Private WithEvents btnExp As MetroFramework.Controls.MetroButton
    Friend WithEvents DistinctCheckBox As MetroFramework.Controls.MetroCheckBox

End Class
