<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PrintExpressionForm
	Inherits ObtaTor.BaseDialogForm

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private components As System.ComponentModel.IContainer

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。  
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrintExpressionForm))
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.ExpressionFrame = New System.Windows.Forms.GroupBox()
		Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
		Me.TextExp = New System.Windows.Forms.RichTextBox()
		Me.btnOk = New MetroFramework.Controls.MetroButton()
		Me.btnCancel = New MetroFramework.Controls.MetroButton()
		Me.ExpressionFrame.SuspendLayout()
		Me.SuspendLayout()
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ImageList1.Images.SetKeyName(0, "PrintTime")
		Me.ImageList1.Images.SetKeyName(1, "PageNumber")
		Me.ImageList1.Images.SetKeyName(2, "TotalPage")
		Me.ImageList1.Images.SetKeyName(3, "SumInPage")
		'
		'ExpressionFrame
		'
		Me.ExpressionFrame.BackColor = System.Drawing.SystemColors.Control
		Me.ExpressionFrame.Controls.Add(Me.Toolbar1)
		Me.ExpressionFrame.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExpressionFrame.Location = New System.Drawing.Point(6, 34)
		Me.ExpressionFrame.Name = "Frame1"
		Me.ExpressionFrame.Size = New System.Drawing.Size(84, 193)
		Me.ExpressionFrame.TabIndex = 3
		Me.ExpressionFrame.TabStop = False
		'
		'Toolbar1
		'
		Me.Toolbar1.ImageList = Me.ImageList1
		Me.Toolbar1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Table
		Me.Toolbar1.Location = New System.Drawing.Point(3, 17)
		Me.Toolbar1.Name = "Toolbar1"
		Me.Toolbar1.Size = New System.Drawing.Size(78, 0)
		Me.Toolbar1.TabIndex = 4
		'
		'TextExp
		'
		Me.TextExp.Font = New System.Drawing.Font("SimSun", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.TextExp.Location = New System.Drawing.Point(90, 37)
		Me.TextExp.Name = "TextExp"
		Me.TextExp.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
		Me.TextExp.Size = New System.Drawing.Size(305, 190)
		Me.TextExp.TabIndex = 2
		Me.TextExp.Text = ""
		'
		'btnOk
		'
		Me.btnOk.BackColor = System.Drawing.SystemColors.Control
		Me.btnOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnOk.Highlight = True
		Me.btnOk.Location = New System.Drawing.Point(401, 171)
		Me.btnOk.Name = "btnOk"
		Me.btnOk.Size = New System.Drawing.Size(81, 25)
		Me.btnOk.TabIndex = 1
		Me.btnOk.Tag = "R1"
		Me.btnOk.Text = "OK"
		Me.btnOk.UseSelectable = True
		'
		'btnCancel
		'
		Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
		Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnCancel.Location = New System.Drawing.Point(401, 202)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(81, 25)
		Me.btnCancel.TabIndex = 0
		Me.btnCancel.Tag = "R2"
		Me.btnCancel.Text = "Cancel"
		Me.btnCancel.UseSelectable = True
		'
		'PrintExpressionForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(492, 240)
		Me.Controls.Add(Me.ExpressionFrame)
		Me.Controls.Add(Me.TextExp)
		Me.Controls.Add(Me.btnOk)
		Me.Controls.Add(Me.btnCancel)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.KeyPreview = False
		Me.Location = New System.Drawing.Point(184, 250)
		Me.Name = "frmDgn_PrintExp"
		Me.Resizable = False
		Me.ShowInTaskbar = False
		Me.Tag = "R33127"
		Me.Text = "自定义打印表达式"
		Me.ExpressionFrame.ResumeLayout(False)
		Me.ExpressionFrame.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Private WithEvents ImageList1 As ImageList
	Public WithEvents ExpressionFrame As GroupBox
	Private WithEvents Toolbar1 As ToolStrip
	Private WithEvents TextExp As RichTextBox
	Private WithEvents btnOk As MetroFramework.Controls.MetroButton
	Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
End Class
