<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class PrintPreviewForm
    Inherits ObtaTor.BaseDialogForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal b As Boolean)
        If b AndAlso components IsNot Nothing Then
            components.Dispose()

        End If
        MyBase.Dispose(b)

    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer


    Private WithEvents ctlPrinter1 As ctlPrinter


    Private WithEvents lblFrmCaption As MetroFramework.Controls.MetroLabel

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ctlPrinter1 = New ctlPrinter()
        Me.lblFrmCaption = New MetroFramework.Controls.MetroLabel()
        Me.SuspendLayout()
        '
        'ctlPrinter1
        '
        Me.ctlPrinter1.App = 0
        Me.ctlPrinter1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlPrinter1.ImgShape = Nothing
        Me.ctlPrinter1.Location = New System.Drawing.Point(1, 32)
        Me.ctlPrinter1.Name = "ctlPrinter1"
        Me.ctlPrinter1.OpStackXml = ""
        Me.ctlPrinter1.Options = ""
        Me.ctlPrinter1.PropXml = ""
        Me.ctlPrinter1.RcXml = ""
        Me.ctlPrinter1.ShapeXml = ""
        Me.ctlPrinter1.Size = New System.Drawing.Size(892, 655)
        Me.ctlPrinter1.TabIndex = 0
        Me.ctlPrinter1.TpXml = ""
        '
        'lblFrmCaption
        '
        Me.lblFrmCaption.AutoSize = True
        Me.lblFrmCaption.BackColor = System.Drawing.Color.Transparent
        Me.lblFrmCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFrmCaption.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblFrmCaption.Location = New System.Drawing.Point(-14, 6)
        Me.lblFrmCaption.Name = "lblFrmCaption"
        Me.lblFrmCaption.Size = New System.Drawing.Size(0, 0)
        Me.lblFrmCaption.TabIndex = 1
        '
        'frmRun_Printer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(894, 688)
        Me.Controls.Add(Me.ctlPrinter1)
        Me.Controls.Add(Me.lblFrmCaption)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.HelpButton = False
        Me.KeyPreview = False
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmRun_Printer"
        Me.Padding = New System.Windows.Forms.Padding(1, 32, 1, 1)
        Me.ShowInTaskbar = False
        Me.Tag = "5206"
        Me.Text = "打印预览"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
