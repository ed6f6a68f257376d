Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_Exp_Input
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
        Me.TextBox1 = New MetroFramework.Controls.MetroTextBox()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.cboType = New ControlLibrary.MyNoEditCbo()
        Me.OKButton = New MetroFramework.Controls.MetroButton()
        Me.CnlButton = New MetroFramework.Controls.MetroButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "3602"
        Me.Label1.Text = "Prompt:"
        '
        'TextBox1
        '
        '
        '
        '
        Me.TextBox1.CustomButton.Image = Nothing
        Me.TextBox1.CustomButton.Location = New System.Drawing.Point(250, 1)
        Me.TextBox1.CustomButton.Name = ""
        Me.TextBox1.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.TextBox1.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.TextBox1.CustomButton.TabIndex = 1
        Me.TextBox1.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.TextBox1.CustomButton.UseSelectable = True
        Me.TextBox1.CustomButton.Visible = False
        Me.TextBox1.Lines = New String(-1) {}
        Me.TextBox1.Location = New System.Drawing.Point(96, 45)
        Me.TextBox1.MaxLength = 32767
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TextBox1.SelectedText = ""
        Me.TextBox1.SelectionLength = 0
        Me.TextBox1.SelectionStart = 0
        Me.TextBox1.ShortcutsEnabled = True
        Me.TextBox1.Size = New System.Drawing.Size(274, 25)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.UseSelectable = True
        Me.TextBox1.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TextBox1.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "3603"
        Me.Label2.Text = "Data Type:"
        '
        'cboType
        '
        Me.cboType.DisplayMember = "text"
        Me.cboType.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboType.FormattingEnabled = True
        Me.cboType.ItemData = Nothing
        Me.cboType.ItemHeight = 22
        Me.cboType.Location = New System.Drawing.Point(96, 76)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(274, 28)
        Me.cboType.TabIndex = 3
        Me.cboType.UseSelectable = True
        Me.cboType.ValueMember = "item"
        '
        'OKButton
        '
        Me.OKButton.Highlight = True
        Me.OKButton.Location = New System.Drawing.Point(214, 120)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(75, 25)
        Me.OKButton.TabIndex = 4
        Me.OKButton.Tag = "1"
        Me.OKButton.Text = "OK"
        Me.OKButton.UseSelectable = True
        '
        'CnlButton
        '
        Me.CnlButton.Location = New System.Drawing.Point(295, 120)
        Me.CnlButton.Name = "CnlButton"
        Me.CnlButton.Size = New System.Drawing.Size(75, 25)
        Me.CnlButton.TabIndex = 5
        Me.CnlButton.Tag = "2"
        Me.CnlButton.Text = "Cancel"
        Me.CnlButton.UseSelectable = True
        '
        'frmDgn_Exp_Input
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 173)
        Me.Controls.Add(Me.CnlButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmDgn_Exp_Input"
        Me.Resizable = False
        Me.Tag = "3601"
        Me.Text = "Dialog Caption"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents TextBox1 As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents cboType As ControlLibrary.MyNoEditCbo
    Private WithEvents OKButton As MetroFramework.Controls.MetroButton
    Private WithEvents CnlButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
