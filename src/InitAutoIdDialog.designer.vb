<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InitAutoIdDialog
    Inherits ObtaTor.BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancle As MetroFramework.Controls.MetroButton
    Private WithEvents grd As ControlLibrary.MyGrid
    Friend WithEvents InfoLabel As MetroFramework.Controls.MetroLabel

	'Windows 窗体设计器所必需的
	Private components As System.ComponentModel.IContainer

	'注意: 以下过程是 Windows 窗体设计器所必需的
	'可以使用 Windows 窗体设计器修改它。
	'不要使用代码编辑器修改它。
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.cmdOk = New MetroFramework.Controls.MetroButton()
		Me.cmdCancle = New MetroFramework.Controls.MetroButton()
		Me.grd = New ControlLibrary.MyGrid()
		Me.InfoLabel = New MetroFramework.Controls.MetroLabel()
		CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdOk
		'
		Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Highlight = True
		Me.cmdOk.Location = New System.Drawing.Point(374, 441)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(93, 25)
		Me.cmdOk.TabIndex = 1
		Me.cmdOk.Tag = "1"
		Me.cmdOk.Text = "确定 25701"
		Me.cmdOk.UseSelectable = True
		'
		'cmdCancle
		'
		Me.cmdCancle.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancle.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancle.Location = New System.Drawing.Point(474, 441)
		Me.cmdCancle.Name = "cmdCancle"
		Me.cmdCancle.Size = New System.Drawing.Size(93, 25)
		Me.cmdCancle.TabIndex = 0
		Me.cmdCancle.Tag = "2"
		Me.cmdCancle.Text = "取消 25702"
		Me.cmdCancle.UseSelectable = True
		'
		'grd
		'
		Me.grd.AllowUserToAddRows = False
		Me.grd.AllowUserToDeleteRows = False
		DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
		Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
		Me.grd.AutoSort = True
		Me.grd.BackgroundColor = System.Drawing.SystemColors.Window
		Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.grd.ChkMultiSelect = False
		Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		Me.grd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
		Me.grd.ColumnHeadersHeight = 30
		Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
		DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
		DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
		DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
		DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
		Me.grd.DefaultCellStyle = DataGridViewCellStyle3
		Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
		Me.grd.GridColor = System.Drawing.SystemColors.Control
		Me.grd.ImageValue = Nothing
		Me.grd.Location = New System.Drawing.Point(10, 66)
		Me.grd.MultiSelectChecked = False
		Me.grd.Name = "grd"
		DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
		DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
		DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
		Me.grd.RowHeadersWidth = 30
		DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
		Me.grd.RowsDefaultCellStyle = DataGridViewCellStyle5
		Me.grd.RowTemplate.Height = 23
		Me.grd.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grd.Size = New System.Drawing.Size(557, 364)
		Me.grd.TabIndex = 2
		Me.grd.Value = Nothing
		Me.grd.ValueIsIcon = False
		'
		'InfoLabel
		'
		Me.InfoLabel.AutoSize = True
		Me.InfoLabel.BackColor = System.Drawing.Color.Transparent
		Me.InfoLabel.Location = New System.Drawing.Point(11, 42)
		Me.InfoLabel.Name = "Label1"
		Me.InfoLabel.Size = New System.Drawing.Size(163, 20)
		Me.InfoLabel.TabIndex = 3
		Me.InfoLabel.Tag = "60201"
		Me.InfoLabel.Text = "自动编号将被初始化为："
		'
		'InitAutoIdDialog
		'
		Me.AcceptButton = Me.cmdOk
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(579, 485)
		Me.Controls.Add(Me.InfoLabel)
		Me.Controls.Add(Me.cmdOk)
		Me.Controls.Add(Me.cmdCancle)
		Me.Controls.Add(Me.grd)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.HelpButton = False
		Me.KeyPreview = False
		Me.Location = New System.Drawing.Point(3, 22)
		Me.Name = "frmDgn_ShowInitAutoId"
		Me.Resizable = False
		Me.Tag = "60200"
		Me.Text = "初始化自动编号"
		CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
