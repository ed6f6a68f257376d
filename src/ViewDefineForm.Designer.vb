<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ViewDefineForm
    Inherits ObtaTor.BaseDialogForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    '注释：以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtName = New MetroFramework.Controls.MetroTextBox()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdOK = New MetroFramework.Controls.MetroButton()
        Me.Stab = New System.Windows.Forms.TabControl()
        Me.P0 = New System.Windows.Forms.TabPage()
        Me.NotAddRelCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.DistinctCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.cmdSelTable = New MetroFramework.Controls.MetroButton()
        Me.cmdFilter = New MetroFramework.Controls.MetroButton()
        Me.cmdFlds = New MetroFramework.Controls.MetroButton()
        Me.txtDesc = New System.Windows.Forms.RichTextBox()
        Me.chkUseIsNull = New MetroFramework.Controls.MetroCheckBox()
        Me.UnionTab = New System.Windows.Forms.TabPage()
        Me.UnionDistinctCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.chkUseIsNull2 = New MetroFramework.Controls.MetroCheckBox()
        Me.BatchAddButton = New MetroFramework.Controls.MetroButton()
        Me.cmdAdd = New MetroFramework.Controls.MetroButton()
        Me.cmdDel = New MetroFramework.Controls.MetroButton()
        Me.cmdUp = New MetroFramework.Controls.MetroButton()
        Me.cmdDown = New MetroFramework.Controls.MetroButton()
        Me.DataSourceButton = New MetroFramework.Controls.MetroButton()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.DataSourceTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.P1 = New System.Windows.Forms.TabPage()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.txtSql = New MetroFramework.Controls.MetroTextBox()
        Me.P2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New MetroFramework.Controls.MetroLabel()
        Me.RemarkTab = New System.Windows.Forms.TabPage()
        Me.RemarkBox = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.SaveAsButton = New MetroFramework.Controls.MetroButton()
        Me.ClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.ClassTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SelectClassButton = New MetroFramework.Controls.MetroButton()
        Me.cboDirectSql = New ControlLibrary.MyNoEditCbo()
        Me.grdFields = New ControlLibrary.MyGrid()
        Me.grdFilter = New ControlLibrary.MyGrid()
        Me.grdAcl = New ControlLibrary.MyGrid()
        Me.Stab.SuspendLayout()
        Me.P0.SuspendLayout()
        Me.UnionTab.SuspendLayout()
        Me.P1.SuspendLayout()
        Me.P2.SuspendLayout()
        Me.RemarkTab.SuspendLayout()
        CType(Me.grdFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdAcl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtName
        '
        '
        '
        '
        Me.txtName.CustomButton.Image = Nothing
        Me.txtName.CustomButton.Location = New System.Drawing.Point(309, 1)
        Me.txtName.CustomButton.Name = ""
        Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtName.CustomButton.TabIndex = 1
        Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtName.CustomButton.UseSelectable = True
        Me.txtName.CustomButton.Visible = False
        Me.txtName.Lines = New String(-1) {}
        Me.txtName.Location = New System.Drawing.Point(102, 44)
        Me.txtName.MaxLength = 32767
        Me.txtName.Name = "txtName"
        Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtName.SelectedText = ""
        Me.txtName.SelectionLength = 0
        Me.txtName.SelectionStart = 0
        Me.txtName.ShortcutsEnabled = True
        Me.txtName.Size = New System.Drawing.Size(333, 25)
        Me.txtName.TabIndex = 0
        Me.txtName.UseSelectable = True
        Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtName.WordWrap = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(702, 653)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 25)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Highlight = True
        Me.cmdOK.Location = New System.Drawing.Point(607, 653)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(85, 25)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Tag = "1"
        Me.cmdOK.Text = "确定"
        Me.cmdOK.UseSelectable = True
        '
        'Stab
        '
        Me.Stab.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Stab.Controls.Add(Me.P0)
        Me.Stab.Controls.Add(Me.UnionTab)
        Me.Stab.Controls.Add(Me.P1)
        Me.Stab.Controls.Add(Me.P2)
        Me.Stab.Controls.Add(Me.RemarkTab)
        Me.Stab.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Stab.ItemSize = New System.Drawing.Size(42, 18)
        Me.Stab.Location = New System.Drawing.Point(14, 141)
        Me.Stab.Name = "Stab"
        Me.Stab.SelectedIndex = 0
        Me.Stab.Size = New System.Drawing.Size(777, 506)
        Me.Stab.TabIndex = 2
        '
        'P0
        '
        Me.P0.BackColor = System.Drawing.SystemColors.Window
        Me.P0.Controls.Add(Me.NotAddRelCheck)
        Me.P0.Controls.Add(Me.DistinctCheck)
        Me.P0.Controls.Add(Me.Label3)
        Me.P0.Controls.Add(Me.cmdSelTable)
        Me.P0.Controls.Add(Me.cmdFilter)
        Me.P0.Controls.Add(Me.cmdFlds)
        Me.P0.Controls.Add(Me.txtDesc)
        Me.P0.Controls.Add(Me.chkUseIsNull)
        Me.P0.Location = New System.Drawing.Point(4, 22)
        Me.P0.Name = "P0"
        Me.P0.Size = New System.Drawing.Size(769, 480)
        Me.P0.TabIndex = 0
        Me.P0.Tag = "R37000"
        Me.P0.Text = "视图定义"
        '
        'NotAddRelCheck
        '
        Me.NotAddRelCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NotAddRelCheck.AutoSize = True
        Me.NotAddRelCheck.Location = New System.Drawing.Point(8, 447)
        Me.NotAddRelCheck.Name = "chkNotAddRcIdRel"
        Me.NotAddRelCheck.Size = New System.Drawing.Size(204, 17)
        Me.NotAddRelCheck.TabIndex = 19
        Me.NotAddRelCheck.Tag = "R59906"
        Me.NotAddRelCheck.Text = "同模板数据表不添加默认关联条件"
        Me.NotAddRelCheck.UseSelectable = True
        '
        'DistinctCheck
        '
        Me.DistinctCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DistinctCheck.AutoSize = True
        Me.DistinctCheck.Location = New System.Drawing.Point(8, 423)
        Me.DistinctCheck.Name = "chkDistinct"
        Me.DistinctCheck.Size = New System.Drawing.Size(84, 17)
        Me.DistinctCheck.TabIndex = 18
        Me.DistinctCheck.Tag = "R53972"
        Me.DistinctCheck.Text = "过滤重复项"
        Me.DistinctCheck.UseSelectable = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(287, 20)
        Me.Label3.TabIndex = 14
        Me.Label3.Tag = "37006"
        Me.Label3.Text = "37006请依次点击右侧的按钮，输入视图定义"
        '
        'cmdSelTable
        '
        Me.cmdSelTable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSelTable.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTable.Location = New System.Drawing.Point(651, 36)
        Me.cmdSelTable.Name = "cmdSelTable"
        Me.cmdSelTable.Size = New System.Drawing.Size(105, 25)
        Me.cmdSelTable.TabIndex = 7
        Me.cmdSelTable.Tag = "37007"
        Me.cmdSelTable.Text = "370071：选择数据源"
        Me.cmdSelTable.UseSelectable = True
        '
        'cmdFilter
        '
        Me.cmdFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFilter.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFilter.Location = New System.Drawing.Point(651, 67)
        Me.cmdFilter.Name = "cmdFilter"
        Me.cmdFilter.Size = New System.Drawing.Size(105, 25)
        Me.cmdFilter.TabIndex = 8
        Me.cmdFilter.Tag = "37008"
        Me.cmdFilter.Text = "370082：筛选条件"
        Me.cmdFilter.UseSelectable = True
        '
        'cmdFlds
        '
        Me.cmdFlds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFlds.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFlds.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFlds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFlds.Location = New System.Drawing.Point(651, 98)
        Me.cmdFlds.Name = "cmdFlds"
        Me.cmdFlds.Size = New System.Drawing.Size(105, 25)
        Me.cmdFlds.TabIndex = 9
        Me.cmdFlds.Tag = "37009"
        Me.cmdFlds.Text = "370093：结果数据"
        Me.cmdFlds.UseSelectable = True
        '
        'txtDesc
        '
        Me.txtDesc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesc.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc.Location = New System.Drawing.Point(8, 36)
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.ReadOnly = True
        Me.txtDesc.Size = New System.Drawing.Size(637, 359)
        Me.txtDesc.TabIndex = 6
        Me.txtDesc.Text = ""
        '
        'chkUseIsNull
        '
        Me.chkUseIsNull.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUseIsNull.AutoSize = True
        Me.chkUseIsNull.BackColor = System.Drawing.Color.Transparent
        Me.chkUseIsNull.Checked = True
        Me.chkUseIsNull.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseIsNull.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseIsNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseIsNull.Location = New System.Drawing.Point(8, 401)
        Me.chkUseIsNull.Name = "chkUseIsNull"
        Me.chkUseIsNull.Size = New System.Drawing.Size(192, 17)
        Me.chkUseIsNull.TabIndex = 17
        Me.chkUseIsNull.Tag = "39989"
        Me.chkUseIsNull.Text = "自动用默认值替换数据中的空值"
        Me.chkUseIsNull.UseSelectable = True
        '
        'UnionTab
        '
        Me.UnionTab.Controls.Add(Me.UnionDistinctCheck)
        Me.UnionTab.Controls.Add(Me.chkUseIsNull2)
        Me.UnionTab.Controls.Add(Me.BatchAddButton)
        Me.UnionTab.Controls.Add(Me.cmdAdd)
        Me.UnionTab.Controls.Add(Me.cmdDel)
        Me.UnionTab.Controls.Add(Me.cmdUp)
        Me.UnionTab.Controls.Add(Me.cmdDown)
        Me.UnionTab.Controls.Add(Me.grdFields)
        Me.UnionTab.Controls.Add(Me.grdFilter)
        Me.UnionTab.Controls.Add(Me.DataSourceButton)
        Me.UnionTab.Controls.Add(Me.MetroLabel3)
        Me.UnionTab.Controls.Add(Me.DataSourceTextBox)
        Me.UnionTab.Controls.Add(Me.MetroLabel2)
        Me.UnionTab.Controls.Add(Me.MetroLabel1)
        Me.UnionTab.Location = New System.Drawing.Point(4, 22)
        Me.UnionTab.Name = "P00"
        Me.UnionTab.Padding = New System.Windows.Forms.Padding(3)
        Me.UnionTab.Size = New System.Drawing.Size(769, 480)
        Me.UnionTab.TabIndex = 4
        Me.UnionTab.Tag = "R37000"
        Me.UnionTab.Text = "视图定义"
        Me.UnionTab.UseVisualStyleBackColor = True
        '
        'UnionDistinctCheck
        '
        Me.UnionDistinctCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UnionDistinctCheck.AutoSize = True
        Me.UnionDistinctCheck.Location = New System.Drawing.Point(84, 452)
        Me.UnionDistinctCheck.Name = "chkDistinct2"
        Me.UnionDistinctCheck.Size = New System.Drawing.Size(84, 17)
        Me.UnionDistinctCheck.TabIndex = 26
        Me.UnionDistinctCheck.Tag = "R53972"
        Me.UnionDistinctCheck.Text = "过滤重复项"
        Me.UnionDistinctCheck.UseSelectable = True
        '
        'chkUseIsNull2
        '
        Me.chkUseIsNull2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkUseIsNull2.AutoSize = True
        Me.chkUseIsNull2.BackColor = System.Drawing.Color.Transparent
        Me.chkUseIsNull2.Checked = True
        Me.chkUseIsNull2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseIsNull2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseIsNull2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseIsNull2.Location = New System.Drawing.Point(84, 430)
        Me.chkUseIsNull2.Name = "chkUseIsNull2"
        Me.chkUseIsNull2.Size = New System.Drawing.Size(192, 17)
        Me.chkUseIsNull2.TabIndex = 25
        Me.chkUseIsNull2.Tag = "39989"
        Me.chkUseIsNull2.Text = "自动用默认值替换数据中的空值"
        Me.chkUseIsNull2.UseSelectable = True
        '
        'BatchAddButton
        '
        Me.BatchAddButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BatchAddButton.Location = New System.Drawing.Point(684, 284)
        Me.BatchAddButton.Name = "btnBatchAdd"
        Me.BatchAddButton.Size = New System.Drawing.Size(75, 25)
        Me.BatchAddButton.TabIndex = 24
        Me.BatchAddButton.Tag = "R53963"
        Me.BatchAddButton.Text = "批量添加"
        Me.BatchAddButton.UseSelectable = True
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(684, 159)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 25)
        Me.cmdAdd.TabIndex = 20
        Me.cmdAdd.Tag = "24703"
        Me.cmdAdd.Text = "增加"
        Me.cmdAdd.UseSelectable = True
        '
        'cmdDel
        '
        Me.cmdDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDel.Location = New System.Drawing.Point(684, 191)
        Me.cmdDel.Name = "cmdDel"
        Me.cmdDel.Size = New System.Drawing.Size(75, 25)
        Me.cmdDel.TabIndex = 21
        Me.cmdDel.Tag = "24704"
        Me.cmdDel.Text = "删除"
        Me.cmdDel.UseSelectable = True
        '
        'cmdUp
        '
        Me.cmdUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUp.Location = New System.Drawing.Point(684, 222)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(75, 25)
        Me.cmdUp.TabIndex = 22
        Me.cmdUp.Tag = "24705"
        Me.cmdUp.Text = "上移"
        Me.cmdUp.UseSelectable = True
        '
        'cmdDown
        '
        Me.cmdDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDown.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDown.Location = New System.Drawing.Point(684, 253)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(75, 25)
        Me.cmdDown.TabIndex = 23
        Me.cmdDown.Tag = "24706"
        Me.cmdDown.Text = "下移"
        Me.cmdDown.UseSelectable = True
        '
        'DataSourceButton
        '
        Me.DataSourceButton.Location = New System.Drawing.Point(423, 14)
        Me.DataSourceButton.Name = "btnDs"
        Me.DataSourceButton.Size = New System.Drawing.Size(33, 25)
        Me.DataSourceButton.TabIndex = 17
        Me.DataSourceButton.Text = "..."
        Me.DataSourceButton.UseSelectable = True
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel3.Location = New System.Drawing.Point(9, 156)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(79, 20)
        Me.MetroLabel3.TabIndex = 15
        Me.MetroLabel3.Tag = "37016"
        Me.MetroLabel3.Text = "结果数据："
        '
        'DataSourceTextBox
        '
        '
        '
        '
        Me.DataSourceTextBox.CustomButton.Image = Nothing
        Me.DataSourceTextBox.CustomButton.Location = New System.Drawing.Point(309, 1)
        Me.DataSourceTextBox.CustomButton.Name = ""
        Me.DataSourceTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.DataSourceTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.DataSourceTextBox.CustomButton.TabIndex = 1
        Me.DataSourceTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.DataSourceTextBox.CustomButton.UseSelectable = True
        Me.DataSourceTextBox.CustomButton.Visible = False
        Me.DataSourceTextBox.Lines = New String(-1) {}
        Me.DataSourceTextBox.Location = New System.Drawing.Point(84, 14)
        Me.DataSourceTextBox.MaxLength = 32767
        Me.DataSourceTextBox.Name = "txtDs"
        Me.DataSourceTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DataSourceTextBox.ReadOnly = True
        Me.DataSourceTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataSourceTextBox.SelectedText = ""
        Me.DataSourceTextBox.SelectionLength = 0
        Me.DataSourceTextBox.SelectionStart = 0
        Me.DataSourceTextBox.ShortcutsEnabled = True
        Me.DataSourceTextBox.Size = New System.Drawing.Size(333, 25)
        Me.DataSourceTextBox.TabIndex = 16
        Me.DataSourceTextBox.UseSelectable = True
        Me.DataSourceTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.DataSourceTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.DataSourceTextBox.WordWrap = True
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel2.Location = New System.Drawing.Point(9, 45)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(79, 20)
        Me.MetroLabel2.TabIndex = 15
        Me.MetroLabel2.Tag = "37015"
        Me.MetroLabel2.Text = "筛选条件："
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel1.Location = New System.Drawing.Point(9, 15)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(65, 20)
        Me.MetroLabel1.TabIndex = 15
        Me.MetroLabel1.Tag = "37013"
        Me.MetroLabel1.Text = "数据源："
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.SystemColors.Window
        Me.P1.Controls.Add(Me.Label4)
        Me.P1.Controls.Add(Me.txtSql)
        Me.P1.Location = New System.Drawing.Point(4, 22)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(769, 480)
        Me.P1.TabIndex = 1
        Me.P1.Tag = "R37004"
        Me.P1.Text = "SQL 语句"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(299, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Tag = "37010"
        Me.Label4.Text = "37010请在下面直接输入定义视图的SQL语句："
        '
        'txtSql
        '
        Me.txtSql.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtSql.CustomButton.Image = Nothing
        Me.txtSql.CustomButton.Location = New System.Drawing.Point(317, 2)
        Me.txtSql.CustomButton.Name = ""
        Me.txtSql.CustomButton.Size = New System.Drawing.Size(433, 433)
        Me.txtSql.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSql.CustomButton.TabIndex = 1
        Me.txtSql.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSql.CustomButton.UseSelectable = True
        Me.txtSql.CustomButton.Visible = False
        Me.txtSql.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.txtSql.Lines = New String(-1) {}
        Me.txtSql.Location = New System.Drawing.Point(8, 39)
        Me.txtSql.MaxLength = 100000
        Me.txtSql.Multiline = True
        Me.txtSql.Name = "txtSql"
        Me.txtSql.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSql.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSql.SelectedText = ""
        Me.txtSql.SelectionLength = 0
        Me.txtSql.SelectionStart = 0
        Me.txtSql.ShortcutsEnabled = True
        Me.txtSql.Size = New System.Drawing.Size(753, 438)
        Me.txtSql.TabIndex = 10
        Me.txtSql.UseSelectable = True
        Me.txtSql.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSql.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSql.WordWrap = True
        '
        'P2
        '
        Me.P2.BackColor = System.Drawing.SystemColors.Window
        Me.P2.Controls.Add(Me.Label5)
        Me.P2.Controls.Add(Me.grdAcl)
        Me.P2.Location = New System.Drawing.Point(4, 22)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(769, 480)
        Me.P2.TabIndex = 2
        Me.P2.Tag = "R37005"
        Me.P2.Text = "设计者权限"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(425, 17)
        Me.Label5.TabIndex = 16
        Me.Label5.Tag = "37011"
        Me.Label5.Text = "37011指定除本人外的其他设计者，对本视图拥有的权限："
        '
        'RemarkTab
        '
        Me.RemarkTab.Controls.Add(Me.RemarkBox)
        Me.RemarkTab.Location = New System.Drawing.Point(4, 22)
        Me.RemarkTab.Name = "P3"
        Me.RemarkTab.Size = New System.Drawing.Size(769, 480)
        Me.RemarkTab.TabIndex = 3
        Me.RemarkTab.Tag = "37041"
        Me.RemarkTab.Text = "备注"
        '
        'RemarkBox
        '
        Me.RemarkBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RemarkBox.Location = New System.Drawing.Point(0, 0)
        Me.RemarkBox.Name = "txtRemark"
        Me.RemarkBox.Size = New System.Drawing.Size(766, 477)
        Me.RemarkBox.TabIndex = 0
        Me.RemarkBox.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Tag = "37003"
        Me.Label2.Text = "定义方式：37003"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 20)
        Me.Label1.TabIndex = 12
        Me.Label1.Tag = "37002"
        Me.Label1.Text = "视图名称：37002"
        '
        'SaveAsButton
        '
        Me.SaveAsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SaveAsButton.Location = New System.Drawing.Point(14, 653)
        Me.SaveAsButton.Name = "cmdSaveAs"
        Me.SaveAsButton.Size = New System.Drawing.Size(93, 25)
        Me.SaveAsButton.TabIndex = 14
        Me.SaveAsButton.Tag = "37037"
        Me.SaveAsButton.Text = "另存为..."
        Me.SaveAsButton.UseSelectable = True
        '
        'ClassLabel
        '
        Me.ClassLabel.AutoSize = True
        Me.ClassLabel.BackColor = System.Drawing.Color.Transparent
        Me.ClassLabel.Location = New System.Drawing.Point(14, 77)
        Me.ClassLabel.Name = "lblClass"
        Me.ClassLabel.Size = New System.Drawing.Size(79, 20)
        Me.ClassLabel.TabIndex = 15
        Me.ClassLabel.Tag = "R37039"
        Me.ClassLabel.Text = "视图分类："
        '
        'ClassTextBox
        '
        '
        '
        '
        Me.ClassTextBox.CustomButton.Image = Nothing
        Me.ClassTextBox.CustomButton.Location = New System.Drawing.Point(309, 1)
        Me.ClassTextBox.CustomButton.Name = ""
        Me.ClassTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.ClassTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ClassTextBox.CustomButton.TabIndex = 1
        Me.ClassTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ClassTextBox.CustomButton.UseSelectable = True
        Me.ClassTextBox.CustomButton.Visible = False
        Me.ClassTextBox.Lines = New String(-1) {}
        Me.ClassTextBox.Location = New System.Drawing.Point(102, 75)
        Me.ClassTextBox.MaxLength = 32767
        Me.ClassTextBox.Name = "txtClass"
        Me.ClassTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ClassTextBox.ReadOnly = True
        Me.ClassTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ClassTextBox.SelectedText = ""
        Me.ClassTextBox.SelectionLength = 0
        Me.ClassTextBox.SelectionStart = 0
        Me.ClassTextBox.ShortcutsEnabled = True
        Me.ClassTextBox.Size = New System.Drawing.Size(333, 25)
        Me.ClassTextBox.TabIndex = 16
        Me.ClassTextBox.UseSelectable = True
        Me.ClassTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ClassTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ClassTextBox.WordWrap = True
        '
        'SelectClassButton
        '
        Me.SelectClassButton.Location = New System.Drawing.Point(441, 75)
        Me.SelectClassButton.Name = "btnSelectClass"
        Me.SelectClassButton.Size = New System.Drawing.Size(33, 25)
        Me.SelectClassButton.TabIndex = 17
        Me.SelectClassButton.Text = "..."
        Me.SelectClassButton.UseSelectable = True
        '
        'cboDirectSql
        '
        Me.cboDirectSql.DisplayMember = "text"
        Me.cboDirectSql.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboDirectSql.ItemData = Nothing
        Me.cboDirectSql.ItemHeight = 22
        Me.cboDirectSql.Location = New System.Drawing.Point(102, 106)
        Me.cboDirectSql.Name = "cboDirectSql"
        Me.cboDirectSql.Size = New System.Drawing.Size(333, 28)
        Me.cboDirectSql.TabIndex = 1
        Me.cboDirectSql.UseSelectable = True
        Me.cboDirectSql.ValueMember = "item"
        '
        'grdFields
        '
        Me.grdFields.AllowDrop = True
        Me.grdFields.AllowUserToAddRows = False
        Me.grdFields.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdFields.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.grdFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFields.AutoSort = False
        Me.grdFields.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdFields.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFields.CanPaste2Popup = True
        Me.grdFields.ChkMultiSelect = True
        Me.grdFields.ClickCellToChecked = False
        Me.grdFields.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFields.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdFields.ColumnHeadersHeight = 30
        Me.grdFields.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFields.DefaultCellStyle = DataGridViewCellStyle13
        Me.grdFields.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdFields.GridColor = System.Drawing.SystemColors.Control
        Me.grdFields.ImageValue = Nothing
        Me.grdFields.Location = New System.Drawing.Point(84, 159)
        Me.grdFields.MultiSelectChecked = False
        Me.grdFields.Name = "grdFields"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFields.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdFields.RowHeadersWidth = 30
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        Me.grdFields.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdFields.RowTemplate.Height = 23
        Me.grdFields.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFields.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFields.Size = New System.Drawing.Size(590, 265)
        Me.grdFields.TabIndex = 19
        Me.grdFields.Value = Nothing
        Me.grdFields.ValueIsIcon = False
        '
        'grdFilter
        '
        Me.grdFilter.AllowUserToAddRows = False
        Me.grdFilter.AllowUserToDeleteRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdFilter.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFilter.AutoSort = False
        Me.grdFilter.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdFilter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFilter.CanPaste2Popup = False
        Me.grdFilter.ChkMultiSelect = True
        Me.grdFilter.ClickCellToChecked = True
        Me.grdFilter.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFilter.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdFilter.ColumnHeadersHeight = 30
        Me.grdFilter.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle17.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFilter.DefaultCellStyle = DataGridViewCellStyle17
        Me.grdFilter.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdFilter.GridColor = System.Drawing.SystemColors.Control
        Me.grdFilter.ImageValue = Nothing
        Me.grdFilter.Location = New System.Drawing.Point(84, 45)
        Me.grdFilter.MultiSelectChecked = False
        Me.grdFilter.Name = "grdFilter"
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFilter.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.grdFilter.RowHeadersWidth = 30
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        Me.grdFilter.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.grdFilter.RowTemplate.Height = 23
        Me.grdFilter.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFilter.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFilter.Size = New System.Drawing.Size(590, 108)
        Me.grdFilter.TabIndex = 18
        Me.grdFilter.Value = Nothing
        Me.grdFilter.ValueIsIcon = False
        '
        'grdAcl
        '
        Me.grdAcl.AllowUserToAddRows = False
        Me.grdAcl.AllowUserToDeleteRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdAcl.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grdAcl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAcl.AutoSort = False
        Me.grdAcl.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdAcl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdAcl.CanPaste2Popup = False
        Me.grdAcl.ChkMultiSelect = True
        Me.grdAcl.ClickCellToChecked = True
        Me.grdAcl.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdAcl.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdAcl.ColumnHeadersHeight = 30
        Me.grdAcl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAcl.DefaultCellStyle = DataGridViewCellStyle7
        Me.grdAcl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAcl.GridColor = System.Drawing.SystemColors.Control
        Me.grdAcl.ImageValue = Nothing
        Me.grdAcl.Location = New System.Drawing.Point(8, 39)
        Me.grdAcl.MultiSelectChecked = False
        Me.grdAcl.Name = "grdAcl"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdAcl.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdAcl.RowHeadersWidth = 30
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        Me.grdAcl.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.grdAcl.RowTemplate.Height = 23
        Me.grdAcl.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAcl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAcl.Size = New System.Drawing.Size(753, 438)
        Me.grdAcl.TabIndex = 11
        Me.grdAcl.Value = Nothing
        Me.grdAcl.ValueIsIcon = False
        '
        'ViewDefineForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(803, 690)
        Me.Controls.Add(Me.SelectClassButton)
        Me.Controls.Add(Me.ClassTextBox)
        Me.Controls.Add(Me.ClassLabel)
        Me.Controls.Add(Me.SaveAsButton)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cboDirectSql)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Stab)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.MinimumSize = New System.Drawing.Size(579, 519)
        Me.Name = "frmDgn_View"
        Me.Padding = New System.Windows.Forms.Padding(80, 120, 80, 80)
        Me.Tag = "R37000"
        Me.Text = "视图定义37000"
        Me.Stab.ResumeLayout(False)
        Me.P0.ResumeLayout(False)
        Me.P0.PerformLayout()
        Me.UnionTab.ResumeLayout(False)
        Me.UnionTab.PerformLayout()
        Me.P1.ResumeLayout(False)
        Me.P1.PerformLayout()
        Me.P2.ResumeLayout(False)
        Me.RemarkTab.ResumeLayout(False)
        CType(Me.grdFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdAcl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents cboDirectSql As ControlLibrary.MyNoEditCbo
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOK As MetroFramework.Controls.MetroButton
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents cmdSelTable As MetroFramework.Controls.MetroButton
    Private WithEvents cmdFilter As MetroFramework.Controls.MetroButton
    Private WithEvents cmdFlds As MetroFramework.Controls.MetroButton
    Private WithEvents txtDesc As System.Windows.Forms.RichTextBox
    Private WithEvents chkUseIsNull As MetroFramework.Controls.MetroCheckBox
    Private WithEvents P0 As System.Windows.Forms.TabPage
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtSql As MetroFramework.Controls.MetroTextBox
    Private WithEvents P1 As System.Windows.Forms.TabPage
    Private WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Private WithEvents grdAcl As ControlLibrary.MyGrid
    Private WithEvents P2 As System.Windows.Forms.TabPage
    Private WithEvents Stab As System.Windows.Forms.TabControl
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents SaveAsButton As MetroFramework.Controls.MetroButton
    Friend WithEvents ClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents ClassTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SelectClassButton As MetroFramework.Controls.MetroButton
    Friend WithEvents RemarkTab As System.Windows.Forms.TabPage
    Friend WithEvents RemarkBox As System.Windows.Forms.RichTextBox
    Friend WithEvents DistinctCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents NotAddRelCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents UnionTab As System.Windows.Forms.TabPage
    Private WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Private WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Private WithEvents grdFields As ControlLibrary.MyGrid
    Private WithEvents grdFilter As ControlLibrary.MyGrid
    Friend WithEvents DataSourceButton As MetroFramework.Controls.MetroButton
    Friend WithEvents DataSourceTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents cmdAdd As MetroFramework.Controls.MetroButton
    Private WithEvents cmdDel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdUp As MetroFramework.Controls.MetroButton
    Private WithEvents cmdDown As MetroFramework.Controls.MetroButton
    Friend WithEvents BatchAddButton As MetroFramework.Controls.MetroButton
    Friend WithEvents UnionDistinctCheck As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkUseIsNull2 As MetroFramework.Controls.MetroCheckBox
End Class
