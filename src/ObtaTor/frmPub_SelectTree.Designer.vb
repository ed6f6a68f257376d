Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPub_SelectTree
#Region "Windows 窗体设计器生成的代码"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cboTree As ControlLibrary.MyNoEditCbo
    Friend WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Friend WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Friend WithEvents cboTreeFld As ControlLibrary.MyNoEditCbo
    Friend WithEvents cboFldType As ControlLibrary.MyNoEditCbo
    Friend WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Label1 As MetroFramework.Controls.MetroLabel
    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboTree = New ControlLibrary.MyNoEditCbo()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cboTreeFld = New ControlLibrary.MyNoEditCbo()
        Me.cboFldType = New ControlLibrary.MyNoEditCbo()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.SuspendLayout()
        '
        'cboTree
        '
        Me.cboTree.DisplayMember = "text"
        Me.cboTree.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboTree.ItemData = Nothing
        Me.cboTree.ItemHeight = 22
        Me.cboTree.Location = New System.Drawing.Point(101, 47)
        Me.cboTree.Name = "cboTree"
        Me.cboTree.Size = New System.Drawing.Size(267, 28)
        Me.cboTree.TabIndex = 2
        Me.cboTree.UseSelectable = True
        Me.cboTree.ValueMember = "item"
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.Color.Transparent
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(212, 125)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(293, 125)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 0
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cboTreeFld
        '
        Me.cboTreeFld.DisplayMember = "text"
        Me.cboTreeFld.Enabled = False
        Me.cboTreeFld.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboTreeFld.ItemData = Nothing
        Me.cboTreeFld.ItemHeight = 22
        Me.cboTreeFld.Location = New System.Drawing.Point(212, 81)
        Me.cboTreeFld.Name = "cboTreeFld"
        Me.cboTreeFld.Size = New System.Drawing.Size(156, 28)
        Me.cboTreeFld.TabIndex = 5
        Me.cboTreeFld.UseSelectable = True
        Me.cboTreeFld.ValueMember = "item"
        '
        'cboFldType
        '
        Me.cboFldType.DisplayMember = "text"
        Me.cboFldType.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboFldType.ItemData = Nothing
        Me.cboFldType.ItemHeight = 22
        Me.cboFldType.Location = New System.Drawing.Point(101, 81)
        Me.cboFldType.Name = "cboFldType"
        Me.cboFldType.Size = New System.Drawing.Size(105, 28)
        Me.cboFldType.TabIndex = 6
        Me.cboFldType.UseSelectable = True
        Me.cboFldType.ValueMember = "item"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(10, 85)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Tag = "36141"
        Me.Label2.Text = "关联数据项："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Tag = "36140"
        Me.Label1.Text = "树型名称："
        '
        'frmPub_SelectTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(383, 185)
        Me.Controls.Add(Me.cboTree)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cboTreeFld)
        Me.Controls.Add(Me.cboFldType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.Name = "frmPub_SelectTree"
        Me.Resizable = False
        Me.ShowInTaskbar = False
        Me.Tag = "36139"
        Me.Text = "选择关联树型"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
