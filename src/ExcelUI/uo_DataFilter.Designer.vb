Namespace ExcelUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uo_DataFilter
    Inherits Uo_BaseControl

    'UserControl 重写 Dispose，以清理组件列表。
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PnlTop = New System.Windows.Forms.Panel()
        Me.ChkAdv = New MetroFramework.Controls.MetroCheckBox()
        Me.btnAdd = New MetroFramework.Controls.MetroButton()
        Me.PnlNorBtn = New System.Windows.Forms.Panel()
        Me.rdoOr = New MetroFramework.Controls.MetroRadioButton()
        Me.rdoAnd = New MetroFramework.Controls.MetroRadioButton()
        Me.LblLogic = New MetroFramework.Controls.MetroLabel()
        Me.PnlAdvBtn = New System.Windows.Forms.Panel()
        Me.btnDel = New MetroFramework.Controls.MetroButton()
        Me.btnUp = New MetroFramework.Controls.MetroButton()
        Me.btnDown = New MetroFramework.Controls.MetroButton()
        Me.grd = New ControlLibrary.MyGrid()
        Me.PnlTop.SuspendLayout()
        Me.PnlNorBtn.SuspendLayout()
        Me.PnlAdvBtn.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PnlTop
        '
        Me.PnlTop.Controls.Add(Me.ChkAdv)
        Me.PnlTop.Controls.Add(Me.btnAdd)
        Me.PnlTop.Controls.Add(Me.PnlNorBtn)
        Me.PnlTop.Controls.Add(Me.PnlAdvBtn)
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop.Name = "pnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(630, 40)
        Me.PnlTop.TabIndex = 1
        '
        'ChkAdv
        '
        Me.ChkAdv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChkAdv.AutoSize = True
        Me.ChkAdv.Location = New System.Drawing.Point(579, 17)
        Me.ChkAdv.Name = "chkAdv"
        Me.ChkAdv.Size = New System.Drawing.Size(48, 17)
        Me.ChkAdv.TabIndex = 25
        Me.ChkAdv.Tag = "R33028"
        Me.ChkAdv.Text = "高级"
        Me.ChkAdv.UseSelectable = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(3, 9)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(111, 25)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Tag = "27556"
        Me.btnAdd.Text = "添加数据项..."
        Me.btnAdd.UseSelectable = True
        '
        'PnlNorBtn
        '
        Me.PnlNorBtn.Controls.Add(Me.rdoOr)
        Me.PnlNorBtn.Controls.Add(Me.rdoAnd)
        Me.PnlNorBtn.Controls.Add(Me.LblLogic)
        Me.PnlNorBtn.Location = New System.Drawing.Point(117, 6)
        Me.PnlNorBtn.Name = "pnlNorBtn"
        Me.PnlNorBtn.Size = New System.Drawing.Size(244, 31)
        Me.PnlNorBtn.TabIndex = 27
        '
        'rdoOr
        '
        Me.rdoOr.AutoSize = True
        Me.rdoOr.Location = New System.Drawing.Point(140, 8)
        Me.rdoOr.Name = "rdoOr"
        Me.rdoOr.Size = New System.Drawing.Size(48, 17)
        Me.rdoOr.TabIndex = 34
        Me.rdoOr.Tag = "27503"
        Me.rdoOr.Text = "或者"
        Me.rdoOr.UseSelectable = True
        '
        'rdoAnd
        '
        Me.rdoAnd.AutoSize = True
        Me.rdoAnd.Checked = True
        Me.rdoAnd.Location = New System.Drawing.Point(86, 8)
        Me.rdoAnd.Name = "rdoAnd"
        Me.rdoAnd.Size = New System.Drawing.Size(48, 17)
        Me.rdoAnd.TabIndex = 33
        Me.rdoAnd.TabStop = True
        Me.rdoAnd.Tag = "27502"
        Me.rdoAnd.Text = "并且"
        Me.rdoAnd.UseSelectable = True
        '
        'LblLogic
        '
        Me.LblLogic.AutoSize = True
        Me.LblLogic.Location = New System.Drawing.Point(12, 5)
        Me.LblLogic.Name = "Label4"
        Me.LblLogic.Size = New System.Drawing.Size(68, 20)
        Me.LblLogic.TabIndex = 32
        Me.LblLogic.Tag = "27558"
        Me.LblLogic.Text = "逻辑关系:"
        '
        'PnlAdvBtn
        '
        Me.PnlAdvBtn.Controls.Add(Me.btnDel)
        Me.PnlAdvBtn.Controls.Add(Me.btnUp)
        Me.PnlAdvBtn.Controls.Add(Me.btnDown)
        Me.PnlAdvBtn.Location = New System.Drawing.Point(117, 6)
        Me.PnlAdvBtn.Name = "pnlAdvBtn"
        Me.PnlAdvBtn.Size = New System.Drawing.Size(244, 31)
        Me.PnlAdvBtn.TabIndex = 26
        '
        'btnDel
        '
        Me.btnDel.Location = New System.Drawing.Point(3, 3)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 25)
        Me.btnDel.TabIndex = 2
        Me.btnDel.Tag = "36128"
        Me.btnDel.Text = "删除"
        Me.btnDel.UseSelectable = True
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(84, 3)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(75, 25)
        Me.btnUp.TabIndex = 3
        Me.btnUp.Tag = "53607"
        Me.btnUp.Text = "上移"
        Me.btnUp.UseSelectable = True
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(165, 3)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(75, 25)
        Me.btnDown.TabIndex = 4
        Me.btnDown.Tag = "53608"
        Me.btnDown.Text = "下移"
        Me.btnDown.UseSelectable = True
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
        Me.grd.CanPaste2Popup = False
        Me.grd.ChkMultiSelect = False
        Me.grd.ClickCellToChecked = True
        Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grd.ColumnHeadersHeight = 30
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.DefaultCellStyle = DataGridViewCellStyle3
        Me.grd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grd.GridColor = System.Drawing.SystemColors.Control
        Me.grd.ImageValue = Nothing
        Me.grd.Location = New System.Drawing.Point(0, 40)
        Me.grd.MultiSelectChecked = False
        Me.grd.Name = "grd"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grd.RowHeadersWidth = 30
        Me.grd.RowTemplate.Height = 23
        Me.grd.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd.Size = New System.Drawing.Size(630, 486)
        Me.grd.TabIndex = 2
        Me.grd.Value = Nothing
        Me.grd.ValueIsIcon = False
        '
        'uo_DataFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.Controls.Add(Me.grd)
        Me.Controls.Add(Me.PnlTop)
        Me.Name = "uo_DataFilter"
        Me.Size = New System.Drawing.Size(630, 526)
        Me.PnlTop.ResumeLayout(False)
        Me.PnlTop.PerformLayout()
        Me.PnlNorBtn.ResumeLayout(False)
        Me.PnlNorBtn.PerformLayout()
        Me.PnlAdvBtn.ResumeLayout(False)
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PnlTop As System.Windows.Forms.Panel
    Private WithEvents grd As ControlLibrary.MyGrid
    Private WithEvents btnAdd As MetroFramework.Controls.MetroButton
    Private WithEvents btnDel As MetroFramework.Controls.MetroButton
    Private WithEvents btnDown As MetroFramework.Controls.MetroButton
    Private WithEvents btnUp As MetroFramework.Controls.MetroButton
    Friend WithEvents ChkAdv As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents PnlAdvBtn As System.Windows.Forms.Panel
    Friend WithEvents PnlNorBtn As System.Windows.Forms.Panel
    Friend WithEvents LblLogic As MetroFramework.Controls.MetroLabel
    Private WithEvents rdoOr As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rdoAnd As MetroFramework.Controls.MetroRadioButton

End Class
End Namespace
