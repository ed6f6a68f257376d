Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRun_PopSign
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
        Me.SignListView = New System.Windows.Forms.ListView()
        Me.SignImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.SignPicture = New System.Windows.Forms.PictureBox()
        Me.SignHintLabel = New MetroFramework.Controls.MetroLabel()
        Me.PreviewLabel = New MetroFramework.Controls.MetroLabel()
        Me.SignButton = New MetroFramework.Controls.MetroButton()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        CType(Me.SignPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SignListView
        '
        Me.SignListView.LargeImageList = Me.SignImageList
        Me.SignListView.Location = New System.Drawing.Point(14, 70)
        Me.SignListView.MultiSelect = False
        Me.SignListView.Name = "ltvSign"
        Me.SignListView.Size = New System.Drawing.Size(378, 123)
        Me.SignListView.SmallImageList = Me.SignImageList
        Me.SignListView.TabIndex = 0
        Me.SignListView.UseCompatibleStateImageBehavior = False
        '
        'SignImageList
        '
        Me.SignImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.SignImageList.ImageSize = New System.Drawing.Size(125, 125)
        Me.SignImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'SignPicture
        '
        Me.SignPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SignPicture.Location = New System.Drawing.Point(14, 237)
        Me.SignPicture.Name = "picSign"
        Me.SignPicture.Size = New System.Drawing.Size(200, 200)
        Me.SignPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.SignPicture.TabIndex = 1
        Me.SignPicture.TabStop = False
        '
        'SignHintLabel
        '
        Me.SignHintLabel.AutoSize = True
        Me.SignHintLabel.BackColor = System.Drawing.Color.Transparent
        Me.SignHintLabel.Location = New System.Drawing.Point(12, 44)
        Me.SignHintLabel.Name = "Label1"
        Me.SignHintLabel.Size = New System.Drawing.Size(212, 20)
        Me.SignHintLabel.TabIndex = 2
        Me.SignHintLabel.Tag = "R62601"
        Me.SignHintLabel.Text = "R62601选择需要使用的电子签章"
        '
        'PreviewLabel
        '
        Me.PreviewLabel.AutoSize = True
        Me.PreviewLabel.BackColor = System.Drawing.Color.Transparent
        Me.PreviewLabel.Location = New System.Drawing.Point(12, 211)
        Me.PreviewLabel.Name = "Label2"
        Me.PreviewLabel.Size = New System.Drawing.Size(86, 20)
        Me.PreviewLabel.TabIndex = 3
        Me.PreviewLabel.Tag = "R62602"
        Me.PreviewLabel.Text = "R62602预览"
        '
        'SignButton
        '
        Me.SignButton.Location = New System.Drawing.Point(244, 237)
        Me.SignButton.Name = "btnSign"
        Me.SignButton.Size = New System.Drawing.Size(120, 29)
        Me.SignButton.TabIndex = 4
        Me.SignButton.Tag = "R62603"
        Me.SignButton.Text = "R62603签字"
        Me.SignButton.UseSelectable = True
        '
        'OkButton
        '
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(244, 373)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(120, 29)
        Me.OkButton.TabIndex = 5
        Me.OkButton.Tag = "R62604"
        Me.OkButton.Text = "R62604确定"
        Me.OkButton.UseSelectable = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(244, 408)
        Me.CancelButton.Name = "btnCancle"
        Me.CancelButton.Size = New System.Drawing.Size(120, 29)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Tag = "R62605"
        Me.CancelButton.Text = "R62605取消"
        Me.CancelButton.UseSelectable = True
        '
        'frmRun_PopSign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(408, 454)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.SignButton)
        Me.Controls.Add(Me.PreviewLabel)
        Me.Controls.Add(Me.SignHintLabel)
        Me.Controls.Add(Me.SignPicture)
        Me.Controls.Add(Me.SignListView)
        Me.Name = "frmRun_PopSign"
        Me.Resizable = False
        Me.Tag = "R62600"
        Me.Text = "R62600电子签章"
        CType(Me.SignPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SignListView As System.Windows.Forms.ListView
    Friend WithEvents SignPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SignHintLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents PreviewLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents SignButton As MetroFramework.Controls.MetroButton
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents SignImageList As System.Windows.Forms.ImageList
End Class
End Namespace
