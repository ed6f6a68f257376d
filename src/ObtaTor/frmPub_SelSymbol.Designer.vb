Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPub_SelSymbol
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPub_SelSymbol))
        Me.TabButton = New MetroFramework.Controls.MetroButton()
        Me.LineFeedButton = New MetroFramework.Controls.MetroButton()
        Me.CarriageReturnButton = New MetroFramework.Controls.MetroButton()
        Me.FsButton = New MetroFramework.Controls.MetroButton()
        Me.RsButton = New MetroFramework.Controls.MetroButton()
        Me.GsButton = New MetroFramework.Controls.MetroButton()
        Me.SuspendLayout()
        '
        'TabButton
        '
        Me.TabButton.Location = New System.Drawing.Point(36, 52)
        Me.TabButton.Name = "btn9"
        Me.TabButton.Size = New System.Drawing.Size(75, 23)
        Me.TabButton.TabIndex = 0
        Me.TabButton.TabStop = False
        Me.TabButton.Tag = "70001"
        Me.TabButton.Text = "制表符"
        Me.TabButton.UseSelectable = True
        '
        'LineFeedButton
        '
        Me.LineFeedButton.Location = New System.Drawing.Point(135, 52)
        Me.LineFeedButton.Name = "btn10"
        Me.LineFeedButton.Size = New System.Drawing.Size(75, 23)
        Me.LineFeedButton.TabIndex = 0
        Me.LineFeedButton.TabStop = False
        Me.LineFeedButton.Tag = "70002"
        Me.LineFeedButton.Text = "换行符"
        Me.LineFeedButton.UseSelectable = True
        '
        'CarriageReturnButton
        '
        Me.CarriageReturnButton.Location = New System.Drawing.Point(235, 52)
        Me.CarriageReturnButton.Name = "btn13"
        Me.CarriageReturnButton.Size = New System.Drawing.Size(75, 23)
        Me.CarriageReturnButton.TabIndex = 0
        Me.CarriageReturnButton.TabStop = False
        Me.CarriageReturnButton.Tag = "70003"
        Me.CarriageReturnButton.Text = "回车符"
        Me.CarriageReturnButton.UseSelectable = True
        '
        'FsButton
        '
        Me.FsButton.Location = New System.Drawing.Point(36, 99)
        Me.FsButton.Name = "btn28"
        Me.FsButton.Size = New System.Drawing.Size(75, 23)
        Me.FsButton.TabIndex = 0
        Me.FsButton.TabStop = False
        Me.FsButton.Tag = "70004"
        Me.FsButton.Text = "FS"
        Me.FsButton.UseSelectable = True
        '
        'RsButton
        '
        Me.RsButton.Location = New System.Drawing.Point(235, 99)
        Me.RsButton.Name = "btn30"
        Me.RsButton.Size = New System.Drawing.Size(75, 23)
        Me.RsButton.TabIndex = 0
        Me.RsButton.TabStop = False
        Me.RsButton.Tag = "70006"
        Me.RsButton.Text = "RS"
        Me.RsButton.UseSelectable = True
        '
        'GsButton
        '
        Me.GsButton.Location = New System.Drawing.Point(135, 99)
        Me.GsButton.Name = "btn29"
        Me.GsButton.Size = New System.Drawing.Size(75, 23)
        Me.GsButton.TabIndex = 0
        Me.GsButton.TabStop = False
        Me.GsButton.Tag = "70005"
        Me.GsButton.Text = "GS"
        Me.GsButton.UseSelectable = True
        '
        'frmPub_SelSymbol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(345, 159)
        Me.Controls.Add(Me.GsButton)
        Me.Controls.Add(Me.RsButton)
        Me.Controls.Add(Me.FsButton)
        Me.Controls.Add(Me.CarriageReturnButton)
        Me.Controls.Add(Me.LineFeedButton)
        Me.Controls.Add(Me.TabButton)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPub_SelSymbol"
        Me.Resizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "70000"
        Me.Text = "选择符号"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabButton As MetroFramework.Controls.MetroButton
    Friend WithEvents LineFeedButton As MetroFramework.Controls.MetroButton
    Friend WithEvents CarriageReturnButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FsButton As MetroFramework.Controls.MetroButton
    Friend WithEvents RsButton As MetroFramework.Controls.MetroButton
    Friend WithEvents GsButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
