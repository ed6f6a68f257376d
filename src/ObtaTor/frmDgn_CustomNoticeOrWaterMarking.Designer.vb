Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_CustomNotice
    Inherits BaseDialogForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Tree = New ControlLibrary.MyTree()
        Me.DescBox = New System.Windows.Forms.TextBox()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.SuspendLayout()
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "34957"
        Me.Label1.Text = "可选项目："
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(211, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "34962"
        Me.Label2.Text = "邮件正文："
        'tv
        Me.Tree.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Tree.FullRowSelect = True
        Me.Tree.HideSelection = False
        Me.Tree.HotTracking = True
        Me.Tree.ItemHeight = 23
        Me.Tree.LeafOnly = False
        Me.Tree.Location = New System.Drawing.Point(12, 64)
        Me.Tree.MultiSelect = False
        Me.Tree.Name = "tv"
        Me.Tree.ShowLines = False
        Me.Tree.Size = New System.Drawing.Size(193, 431)
        Me.Tree.TabIndex = 2
        'txtDesc
        Me.DescBox.Location = New System.Drawing.Point(211, 64)
        Me.DescBox.Multiline = True
        Me.DescBox.Name = "txtDesc"
        Me.DescBox.Size = New System.Drawing.Size(370, 431)
        Me.DescBox.TabIndex = 3
        'CmdOk
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(425, 501)
        Me.OkButton.Name = "CmdOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 4
        Me.OkButton.Tag = "1"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        'cmdCancel
        Me.CancelButton.Location = New System.Drawing.Point(506, 501)
        Me.CancelButton.Name = "cmdCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Tag = "2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        'frmDgn_CustomNotice
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 542)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DescBox)
        Me.Controls.Add(Me.Tree)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmDgn_CustomNotice"
        Me.Resizable = False
        Me.Tag = "34956"
        Me.Text = "自定义信息"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Tree As ControlLibrary.MyTree
    Friend WithEvents DescBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_CustomWaterMarking
    Inherits BaseDialogForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Tree = New ControlLibrary.MyTree()
        Me.DescBox = New System.Windows.Forms.TextBox()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.SuspendLayout()
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "34957"
        Me.Label1.Text = "可选项目："
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(211, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "62814"
        Me.Label2.Text = "内容："
        'tv
        Me.Tree.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Tree.FullRowSelect = True
        Me.Tree.HideSelection = False
        Me.Tree.HotTracking = True
        Me.Tree.ItemHeight = 23
        Me.Tree.LeafOnly = False
        Me.Tree.Location = New System.Drawing.Point(12, 64)
        Me.Tree.MultiSelect = False
        Me.Tree.Name = "tv"
        Me.Tree.ShowLines = False
        Me.Tree.Size = New System.Drawing.Size(193, 431)
        Me.Tree.TabIndex = 2
        'txtDesc
        Me.DescBox.Location = New System.Drawing.Point(211, 64)
        Me.DescBox.Multiline = True
        Me.DescBox.Name = "txtDesc"
        Me.DescBox.Size = New System.Drawing.Size(370, 431)
        Me.DescBox.TabIndex = 3
        'CmdOk
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(425, 501)
        Me.OkButton.Name = "CmdOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 4
        Me.OkButton.Tag = "1"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        'cmdCancel
        Me.CancelButton.Location = New System.Drawing.Point(506, 501)
        Me.CancelButton.Name = "cmdCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 5
        Me.CancelButton.Tag = "2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        'frmDgn_CustomWaterMarking
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 542)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.DescBox)
        Me.Controls.Add(Me.Tree)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmDgn_CustomWaterMarking"
        Me.Resizable = False
        Me.Tag = "62813"
        Me.Text = "自定义水印"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Tree As ControlLibrary.MyTree
    Friend WithEvents DescBox As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
