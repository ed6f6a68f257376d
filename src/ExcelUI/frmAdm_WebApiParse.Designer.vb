Namespace ExcelUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdm_WebApiParse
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Label1 = New MetroFramework.Controls.MetroLabel()
        SourceTextBox = New System.Windows.Forms.RichTextBox()
        btnParse = New MetroFramework.Controls.MetroButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label1.Location = New System.Drawing.Point(23, 47)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(556, 50)
        Label1.TabIndex = 0
        Label1.Tag = "85681"
        Label1.Text = "查看接口文档，如果其中存在json格式的请求参数示例，将其拷贝粘贴到下面区域，然后点击【识别】按钮，可自动识别body参数" '"85681"
        Label1.WrapToLine = True
        '
        'rtx
        '
        SourceTextBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        SourceTextBox.Location = New System.Drawing.Point(23, 141)
        SourceTextBox.Name = "rtx"
        SourceTextBox.Size = New System.Drawing.Size(556, 366)
        SourceTextBox.TabIndex = 32
        SourceTextBox.Text = ""
        '
        'btnParse
        '
        btnParse.BackColor = System.Drawing.SystemColors.Control
        btnParse.Cursor = System.Windows.Forms.Cursors.Default
        btnParse.ForeColor = System.Drawing.SystemColors.ControlText
        btnParse.Location = New System.Drawing.Point(23, 100)
        btnParse.Name = "btnParse"
        btnParse.Size = New System.Drawing.Size(75, 25)
        btnParse.TabIndex = 33
        btnParse.Tag = "85665"
        btnParse.Text = "识别"
        btnParse.UseSelectable = True
        '
        'frmAdm_WebApiParse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(603, 530)
        Me.Controls.Add(btnParse)
        Me.Controls.Add(SourceTextBox)
        Me.Controls.Add(Label1)
        Me.MaximizeBox = True
        Me.Name = "frmAdm_WebApiParse"
        Me.Resizable = False
        Me.Tag = "85682"
        Me.Text = "根据接口文档自动识别参数"
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents SourceTextBox As System.Windows.Forms.RichTextBox
    Private WithEvents btnParse As MetroFramework.Controls.MetroButton
End Class
End Namespace
