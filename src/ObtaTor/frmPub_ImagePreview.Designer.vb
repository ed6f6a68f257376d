Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPub_ImagePreview
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub
    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer
    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainPicture = New System.Windows.Forms.PictureBox()
        CType(Me.MainPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picMain
        '
        Me.MainPicture.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPicture.ImageLocation = ""
        Me.MainPicture.Location = New System.Drawing.Point(1, 30)
        Me.MainPicture.Name = "picMain"
        Me.MainPicture.Size = New System.Drawing.Size(303, 229)
        Me.MainPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.MainPicture.TabIndex = 0
        Me.MainPicture.TabStop = False
        '
        'frmPub_ImagePreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(305, 279)
        Me.Controls.Add(Me.MainPicture)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton = False
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(10, 16)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmPub_ImagePreview"
        Me.Padding = New System.Windows.Forms.Padding(1, 30, 1, 20)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "58908"
        Me.Text = "图片预览"
        Me.TopMost = True
        CType(Me.MainPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainPicture As System.Windows.Forms.PictureBox
#End Region 
End Class
End Namespace
