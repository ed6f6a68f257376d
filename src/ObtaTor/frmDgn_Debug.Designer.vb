Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_Debug
    Inherits BaseForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MessageList = New System.Windows.Forms.ListBox()
        Me.HelpTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'MessageList
        '
        Me.MessageList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MessageList.FormattingEnabled = True
        Me.MessageList.ItemHeight = 12
        Me.MessageList.Location = New System.Drawing.Point(20, 30)
        Me.MessageList.Margin = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.MessageList.Name = "lstMsg"
        Me.MessageList.Size = New System.Drawing.Size(354, 485)
        Me.MessageList.TabIndex = 0
        '
        'frmDgn_Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 535)
        Me.Controls.Add(Me.MessageList)
        Me.Name = "frmDgn_Debug"
        Me.Text = "frmDgn_Debug"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MessageList As System.Windows.Forms.ListBox
    Friend WithEvents HelpTips As System.Windows.Forms.ToolTip
End Class
End Namespace
