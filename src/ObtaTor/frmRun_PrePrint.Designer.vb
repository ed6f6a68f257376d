Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRun_PrePrint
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

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRun_PrePrint))
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.GroupBox1 = New ControlLibrary.MyGroupBox(Me.components)
        Me.TextRangeEnd = New System.Windows.Forms.NumericUpDown()
        Me.TextRangeStart = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.OptionRange_Page = New MetroFramework.Controls.MetroRadioButton()
        Me.OptionRange_All = New MetroFramework.Controls.MetroRadioButton()
        Me.GroupBox2 = New ControlLibrary.MyGroupBox(Me.components)
        Me.OptionTarget_All = New MetroFramework.Controls.MetroRadioButton()
        Me.OptionTarget_Sel = New MetroFramework.Controls.MetroRadioButton()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.btnCnl = New MetroFramework.Controls.MetroButton()
        Me.LabelWarning = New MetroFramework.Controls.MetroLabel()
        Me.TextCopies = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TextRangeEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextRangeStart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TextCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(13, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "R33209"
        Me.Label1.Text = "Copies:"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.TextRangeEnd)
        Me.GroupBox1.Controls.Add(Me.TextRangeStart)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.OptionRange_Page)
        Me.GroupBox1.Controls.Add(Me.OptionRange_All)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 84)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(346, 102)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "R33204"
        Me.GroupBox1.Text = "范围"
        '
        'TextRangeEnd
        '
        Me.TextRangeEnd.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TextRangeEnd.Location = New System.Drawing.Point(255, 62)
        Me.TextRangeEnd.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.TextRangeEnd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TextRangeEnd.Name = "TextRangeEnd"
        Me.TextRangeEnd.Size = New System.Drawing.Size(69, 23)
        Me.TextRangeEnd.TabIndex = 6
        Me.TextRangeEnd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TextRangeStart
        '
        Me.TextRangeStart.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TextRangeStart.Location = New System.Drawing.Point(127, 62)
        Me.TextRangeStart.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.TextRangeStart.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TextRangeStart.Name = "TextRangeStart"
        Me.TextRangeStart.Size = New System.Drawing.Size(69, 23)
        Me.TextRangeStart.TabIndex = 5
        Me.TextRangeStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.FontSize = MetroFramework.MetroLabelSize.Small
        Me.Label3.Location = New System.Drawing.Point(207, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Tag = "R33207"
        Me.Label3.Text = "至 (&T)："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FontSize = MetroFramework.MetroLabelSize.Small
        Me.Label2.Location = New System.Drawing.Point(80, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "R33208"
        Me.Label2.Text = "由 (&F)："
        '
        'OptionRange_Page
        '
        Me.OptionRange_Page.AutoSize = True
        Me.OptionRange_Page.BackColor = System.Drawing.Color.Transparent
        Me.OptionRange_Page.Location = New System.Drawing.Point(15, 65)
        Me.OptionRange_Page.Name = "OptionRange_Page"
        Me.OptionRange_Page.Size = New System.Drawing.Size(57, 17)
        Me.OptionRange_Page.TabIndex = 1
        Me.OptionRange_Page.TabStop = True
        Me.OptionRange_Page.Tag = "R33205"
        Me.OptionRange_Page.Text = "页 (&G)"
        Me.OptionRange_Page.UseSelectable = True
        '
        'OptionRange_All
        '
        Me.OptionRange_All.AutoSize = True
        Me.OptionRange_All.BackColor = System.Drawing.Color.Transparent
        Me.OptionRange_All.Checked = True
        Me.OptionRange_All.Location = New System.Drawing.Point(15, 36)
        Me.OptionRange_All.Name = "OptionRange_All"
        Me.OptionRange_All.Size = New System.Drawing.Size(68, 17)
        Me.OptionRange_All.TabIndex = 0
        Me.OptionRange_All.TabStop = True
        Me.OptionRange_All.Tag = "R33206"
        Me.OptionRange_All.Text = "全部 (&A)"
        Me.OptionRange_All.UseSelectable = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.OptionTarget_All)
        Me.GroupBox2.Controls.Add(Me.OptionTarget_Sel)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 192)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(346, 102)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "R33201"
        Me.GroupBox2.Text = "打印"
        '
        'OptionTarget_All
        '
        Me.OptionTarget_All.AutoSize = True
        Me.OptionTarget_All.Location = New System.Drawing.Point(15, 60)
        Me.OptionTarget_All.Name = "OptionTarget_All"
        Me.OptionTarget_All.Size = New System.Drawing.Size(103, 17)
        Me.OptionTarget_All.TabIndex = 1
        Me.OptionTarget_All.TabStop = True
        Me.OptionTarget_All.Tag = "R33202"
        Me.OptionTarget_All.Text = "整个工作簿 (&E)"
        Me.OptionTarget_All.UseSelectable = True
        '
        'OptionTarget_Sel
        '
        Me.OptionTarget_Sel.AutoSize = True
        Me.OptionTarget_Sel.BackColor = System.Drawing.Color.Transparent
        Me.OptionTarget_Sel.Checked = True
        Me.OptionTarget_Sel.Location = New System.Drawing.Point(15, 29)
        Me.OptionTarget_Sel.Name = "OptionTarget_Sel"
        Me.OptionTarget_Sel.Size = New System.Drawing.Size(106, 17)
        Me.OptionTarget_Sel.TabIndex = 0
        Me.OptionTarget_Sel.TabStop = True
        Me.OptionTarget_Sel.Tag = "R33203"
        Me.OptionTarget_Sel.Text = "选定工作表 (&N)"
        Me.OptionTarget_Sel.UseSelectable = True
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.Color.Transparent
        Me.cmdPrint.Image = CType(resources.GetObject("cmdPrint.Image"), System.Drawing.Image)
        Me.cmdPrint.Location = New System.Drawing.Point(375, 92)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(64, 56)
        Me.cmdPrint.TabIndex = 5
        Me.cmdPrint.Tag = "R33212"
        Me.cmdPrint.Text = "打印 (&P)"
        Me.cmdPrint.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdPreview
        '
        Me.cmdPreview.BackColor = System.Drawing.Color.Transparent
        Me.cmdPreview.Image = CType(resources.GetObject("cmdPreview.Image"), System.Drawing.Image)
        Me.cmdPreview.Location = New System.Drawing.Point(375, 163)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(64, 56)
        Me.cmdPreview.TabIndex = 6
        Me.cmdPreview.Tag = "R33213"
        Me.cmdPreview.Text = "Previe&w"
        Me.cmdPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdPreview.UseVisualStyleBackColor = False
        '
        'btnCnl
        '
        Me.btnCnl.BackColor = System.Drawing.Color.Transparent
        Me.btnCnl.Location = New System.Drawing.Point(375, 269)
        Me.btnCnl.Name = "btnCnl"
        Me.btnCnl.Size = New System.Drawing.Size(64, 25)
        Me.btnCnl.TabIndex = 7
        Me.btnCnl.Tag = "R2"
        Me.btnCnl.Text = "Cancel"
        Me.btnCnl.UseSelectable = True
        '
        'LabelWarning
        '
        Me.LabelWarning.AutoSize = True
        Me.LabelWarning.Location = New System.Drawing.Point(197, 47)
        Me.LabelWarning.Name = "LabelWarning"
        Me.LabelWarning.Size = New System.Drawing.Size(0, 0)
        Me.LabelWarning.TabIndex = 8
        '
        'TextCopies
        '
        Me.TextCopies.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TextCopies.Location = New System.Drawing.Point(88, 46)
        Me.TextCopies.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.TextCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TextCopies.Name = "TextCopies"
        Me.TextCopies.Size = New System.Drawing.Size(90, 23)
        Me.TextCopies.TabIndex = 9
        Me.TextCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmRun_PrePrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 314)
        Me.Controls.Add(Me.TextCopies)
        Me.Controls.Add(Me.LabelWarning)
        Me.Controls.Add(Me.btnCnl)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmRun_PrePrint"
        Me.Resizable = False
        Me.Tag = "R33200"
        Me.Text = "frmRun_PrePrint"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TextRangeEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextRangeStart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TextCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents GroupBox1 As ControlLibrary.MyGroupBox
    Private WithEvents OptionRange_Page As MetroFramework.Controls.MetroRadioButton
    Private WithEvents OptionRange_All As MetroFramework.Controls.MetroRadioButton
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents GroupBox2 As ControlLibrary.MyGroupBox
    Private WithEvents OptionTarget_All As MetroFramework.Controls.MetroRadioButton
    Private WithEvents OptionTarget_Sel As MetroFramework.Controls.MetroRadioButton
    Private WithEvents cmdPrint As System.Windows.Forms.Button
    Private WithEvents cmdPreview As System.Windows.Forms.Button
    Private WithEvents btnCnl As MetroFramework.Controls.MetroButton
    Private WithEvents LabelWarning As MetroFramework.Controls.MetroLabel
    Private WithEvents TextCopies As NumericUpDown
    Private WithEvents TextRangeEnd As NumericUpDown
    Private WithEvents TextRangeStart As NumericUpDown
End Class
End Namespace
