Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDgn_OpGrp
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grd = New ControlLibrary.MyGrid()
        Me.btnAdd = New MetroFramework.Controls.MetroButton()
        Me.btnEdit = New MetroFramework.Controls.MetroButton()
        Me.btnDel = New MetroFramework.Controls.MetroButton()
        Me.btnSave = New MetroFramework.Controls.MetroButton()
        Me.MainSplit = New System.Windows.Forms.SplitContainer()
        Me.NameGroup = New System.Windows.Forms.GroupBox()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.RuleBox = New System.Windows.Forms.GroupBox()
        Me.grdRule = New ControlLibrary.MyGrid()
        Me.OperationBox = New System.Windows.Forms.GroupBox()
        Me.chkSave = New MetroFramework.Controls.MetroCheckBox()
        Me.chkUnlock = New MetroFramework.Controls.MetroCheckBox()
        Me.chkTmpSave = New MetroFramework.Controls.MetroCheckBox()
        Me.chkLock = New MetroFramework.Controls.MetroCheckBox()
        Me.chkPrint = New MetroFramework.Controls.MetroCheckBox()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.btnDown = New MetroFramework.Controls.MetroButton()
        Me.btnUp = New MetroFramework.Controls.MetroButton()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplit.Panel1.SuspendLayout()
        Me.MainSplit.Panel2.SuspendLayout()
        Me.MainSplit.SuspendLayout()
        Me.NameGroup.SuspendLayout()
        Me.RuleBox.SuspendLayout()
        CType(Me.grdRule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OperationBox.SuspendLayout()
        Me.SuspendLayout()
        'grd
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd.AutoSort = False
        Me.grd.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ChkMultiSelect = False
        Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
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
        Me.grd.Location = New System.Drawing.Point(0, 0)
        Me.grd.MultiSelect = False
        Me.grd.MultiSelectChecked = False
        Me.grd.Name = "grd"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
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
        Me.grd.Size = New System.Drawing.Size(717, 227)
        Me.grd.TabIndex = 1
        Me.grd.Value = Nothing
        Me.grd.ValueIsIcon = False
        'btnAdd
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Location = New System.Drawing.Point(741, 42)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(80, 25)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Tag = "86301"
        Me.btnAdd.Text = "新增"
        Me.btnAdd.UseSelectable = True
        'btnEdit
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEdit.Enabled = False
        Me.btnEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEdit.Location = New System.Drawing.Point(741, 73)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(80, 25)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Tag = "86302"
        Me.btnEdit.Text = "修改"
        Me.btnEdit.UseSelectable = True
        'btnDel
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.BackColor = System.Drawing.SystemColors.Control
        Me.btnDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDel.Enabled = False
        Me.btnDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDel.Location = New System.Drawing.Point(741, 104)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(80, 25)
        Me.btnDel.TabIndex = 4
        Me.btnDel.Tag = "86303"
        Me.btnDel.Text = "删除"
        Me.btnDel.UseSelectable = True
        'btnSave
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSave.Location = New System.Drawing.Point(741, 519)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(80, 25)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Tag = "86308" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnSave.Text = "保存"
        Me.btnSave.UseSelectable = True
        Me.btnSave.Visible = False
        'MainSplit
        Me.MainSplit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainSplit.Location = New System.Drawing.Point(11, 42)
        Me.MainSplit.Name = "spc"
        Me.MainSplit.Orientation = System.Windows.Forms.Orientation.Horizontal
        'MainSplit.Panel1
        Me.MainSplit.Panel1.Controls.Add(Me.grd)
        'MainSplit.Panel2
        Me.MainSplit.Panel2.Controls.Add(Me.NameGroup)
        Me.MainSplit.Panel2.Controls.Add(Me.RuleBox)
        Me.MainSplit.Panel2.Controls.Add(Me.OperationBox)
        Me.MainSplit.Size = New System.Drawing.Size(717, 533)
        Me.MainSplit.SplitterDistance = 227
        Me.MainSplit.TabIndex = 18
        'NameGroup
        Me.NameGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameGroup.Controls.Add(Me.txtName)
        Me.NameGroup.Location = New System.Drawing.Point(3, 3)
        Me.NameGroup.Name = "grpName"
        Me.NameGroup.Size = New System.Drawing.Size(708, 45)
        Me.NameGroup.TabIndex = 31
        Me.NameGroup.TabStop = False
        Me.NameGroup.Tag = "86304"
        Me.NameGroup.Text = "操作组名称"
        'txtName
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(672, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(6, 14)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(696, 25)
        Me.txtName.TabIndex = 5
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtName.WordWrap = True
        'RuleBox
        Me.RuleBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RuleBox.Controls.Add(Me.grdRule)
        Me.RuleBox.Location = New System.Drawing.Point(3, 54)
        Me.RuleBox.Name = "grpRule"
        Me.RuleBox.Size = New System.Drawing.Size(708, 185)
        Me.RuleBox.TabIndex = 30
        Me.RuleBox.TabStop = False
        Me.RuleBox.Tag = "61103"
        Me.RuleBox.Text = "表间公式"
        'grdRule
        Me.grdRule.AllowUserToAddRows = False
        Me.grdRule.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdRule.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdRule.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRule.AutoSort = False
        Me.grdRule.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdRule.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRule.ChkMultiSelect = False
        Me.grdRule.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRule.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdRule.ColumnHeadersHeight = 30
        Me.grdRule.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRule.DefaultCellStyle = DataGridViewCellStyle8
        Me.grdRule.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRule.GridColor = System.Drawing.SystemColors.Control
        Me.grdRule.ImageValue = Nothing
        Me.grdRule.Location = New System.Drawing.Point(6, 20)
        Me.grdRule.MultiSelect = False
        Me.grdRule.MultiSelectChecked = False
        Me.grdRule.Name = "grdRule"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRule.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdRule.RowHeadersWidth = 30
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        Me.grdRule.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdRule.RowTemplate.Height = 23
        Me.grdRule.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRule.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRule.Size = New System.Drawing.Size(696, 159)
        Me.grdRule.TabIndex = 21
        Me.grdRule.Value = Nothing
        Me.grdRule.ValueIsIcon = False
        'OperationBox
        Me.OperationBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OperationBox.Controls.Add(Me.chkSave)
        Me.OperationBox.Controls.Add(Me.chkUnlock)
        Me.OperationBox.Controls.Add(Me.chkTmpSave)
        Me.OperationBox.Controls.Add(Me.chkLock)
        Me.OperationBox.Controls.Add(Me.chkPrint)
        Me.OperationBox.Location = New System.Drawing.Point(3, 245)
        Me.OperationBox.Name = "grpOp"
        Me.OperationBox.Size = New System.Drawing.Size(708, 54)
        Me.OperationBox.TabIndex = 29
        Me.OperationBox.TabStop = False
        Me.OperationBox.Tag = "86307"
        Me.OperationBox.Text = "表单操作"
        'chkSave
        Me.chkSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSave.BackColor = System.Drawing.Color.Transparent
        Me.chkSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSave.Location = New System.Drawing.Point(9, 20)
        Me.chkSave.Name = "chkSave"
        Me.chkSave.Size = New System.Drawing.Size(82, 19)
        Me.chkSave.TabIndex = 24
        Me.chkSave.Tag = "86308"
        Me.chkSave.Text = "保存"
        Me.chkSave.UseSelectable = True
        'chkUnlock
        Me.chkUnlock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUnlock.BackColor = System.Drawing.Color.Transparent
        Me.chkUnlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUnlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUnlock.Location = New System.Drawing.Point(361, 19)
        Me.chkUnlock.Name = "chkUnlock"
        Me.chkUnlock.Size = New System.Drawing.Size(82, 19)
        Me.chkUnlock.TabIndex = 28
        Me.chkUnlock.Tag = "86315"
        Me.chkUnlock.Text = "解锁"
        Me.chkUnlock.UseSelectable = True
        'chkTmpSave
        Me.chkTmpSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkTmpSave.BackColor = System.Drawing.Color.Transparent
        Me.chkTmpSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTmpSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTmpSave.Location = New System.Drawing.Point(97, 19)
        Me.chkTmpSave.Name = "chkTmpSave"
        Me.chkTmpSave.Size = New System.Drawing.Size(82, 19)
        Me.chkTmpSave.TabIndex = 25
        Me.chkTmpSave.Tag = "86311"
        Me.chkTmpSave.Text = "暂存"
        Me.chkTmpSave.UseSelectable = True
        'chkLock
        Me.chkLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkLock.BackColor = System.Drawing.Color.Transparent
        Me.chkLock.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLock.Location = New System.Drawing.Point(273, 19)
        Me.chkLock.Name = "chkLock"
        Me.chkLock.Size = New System.Drawing.Size(82, 19)
        Me.chkLock.TabIndex = 27
        Me.chkLock.Tag = "86314"
        Me.chkLock.Text = "加锁"
        Me.chkLock.UseSelectable = True
        'chkPrint
        Me.chkPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkPrint.BackColor = System.Drawing.Color.Transparent
        Me.chkPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrint.Location = New System.Drawing.Point(185, 19)
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.Size = New System.Drawing.Size(82, 19)
        Me.chkPrint.TabIndex = 26
        Me.chkPrint.Tag = "86312"
        Me.chkPrint.Text = "打印"
        Me.chkPrint.UseSelectable = True
        'btnCancel
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(741, 550)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Tag = "86309" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseSelectable = True
        Me.btnCancel.Visible = False
        'btnDown
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.BackColor = System.Drawing.SystemColors.Control
        Me.btnDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnDown.Enabled = False
        Me.btnDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDown.Location = New System.Drawing.Point(741, 151)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(80, 25)
        Me.btnDown.TabIndex = 20
        Me.btnDown.Tag = "54319"
        Me.btnDown.Text = "下移"
        Me.btnDown.UseSelectable = True
        'btnUp
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.BackColor = System.Drawing.SystemColors.Control
        Me.btnUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnUp.Enabled = False
        Me.btnUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUp.Location = New System.Drawing.Point(741, 120)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(80, 25)
        Me.btnUp.TabIndex = 19
        Me.btnUp.Tag = "54318"
        Me.btnUp.Text = "上移"
        Me.btnUp.UseSelectable = True
        'frmDgn_OpGrp
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(833, 587)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.MainSplit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDel)
        Me.MaximizeBox = True
        Me.MinimumSize = New System.Drawing.Size(580, 450)
        Me.Name = "frmDgn_OpGrp"
        Me.Tag = "86300"
        Me.Text = "自定义操作组"
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplit.Panel1.ResumeLayout(False)
        Me.MainSplit.Panel2.ResumeLayout(False)
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplit.ResumeLayout(False)
        Me.NameGroup.ResumeLayout(False)
        Me.RuleBox.ResumeLayout(False)
        CType(Me.grdRule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OperationBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents grd As ControlLibrary.MyGrid
    Private WithEvents btnAdd As MetroFramework.Controls.MetroButton
    Private WithEvents btnEdit As MetroFramework.Controls.MetroButton
    Private WithEvents btnDel As MetroFramework.Controls.MetroButton
    Private WithEvents btnSave As MetroFramework.Controls.MetroButton
    Friend WithEvents MainSplit As System.Windows.Forms.SplitContainer
    Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents grdRule As ControlLibrary.MyGrid
    Private WithEvents chkTmpSave As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkSave As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents OperationBox As System.Windows.Forms.GroupBox
    Private WithEvents chkUnlock As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkLock As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkPrint As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents RuleBox As System.Windows.Forms.GroupBox
    Friend WithEvents NameGroup As System.Windows.Forms.GroupBox
    Private WithEvents btnDown As MetroFramework.Controls.MetroButton
    Private WithEvents btnUp As MetroFramework.Controls.MetroButton
End Class
End Namespace
