Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdm_StdList
    Inherits BaseDialogForm

    'Form 覆盖 Dispose 以清理组件列表。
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
Me.components = New System.ComponentModel.Container()
Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Me.txtName = New MetroFramework.Controls.MetroTextBox()
Me.btnOK = New MetroFramework.Controls.MetroButton()
Me.btnCancel = New MetroFramework.Controls.MetroButton()
Me.chkOtherCanUpd = New MetroFramework.Controls.MetroCheckBox()
Me.Stab = New System.Windows.Forms.TabControl()
Me.StabTabPage0 = New System.Windows.Forms.TabPage()
Me.BatchAddButton = New MetroFramework.Controls.MetroButton()
Me.grd = New ControlLibrary.MyGrid()
Me.cmdUp = New MetroFramework.Controls.MetroButton()
Me.cmdDown = New MetroFramework.Controls.MetroButton()
Me.cmdDel = New MetroFramework.Controls.MetroButton()
Me.cmdAdd = New MetroFramework.Controls.MetroButton()
Me.optShowClass0 = New MetroFramework.Controls.MetroRadioButton()
Me.optShowClass1 = New MetroFramework.Controls.MetroRadioButton()
Me.optShowClass2 = New MetroFramework.Controls.MetroRadioButton()
Me.StabTabPage1 = New System.Windows.Forms.TabPage()
Me.HoverShowPicCheck = New MetroFramework.Controls.MetroCheckBox()
Me.ThumbInGridCheck = New MetroFramework.Controls.MetroCheckBox()
Me.QueryModeGroup = New System.Windows.Forms.GroupBox()
Me.rdoEqual = New MetroFramework.Controls.MetroRadioButton()
Me.rdoLike = New MetroFramework.Controls.MetroRadioButton()
Me.txtPageSize = New MetroFramework.Controls.MetroTextBox()
Me.Label12 = New MetroFramework.Controls.MetroLabel()
Me.chkRepeatSel = New MetroFramework.Controls.MetroCheckBox()
Me.chkByPage = New MetroFramework.Controls.MetroCheckBox()
Me.chkByFilter = New MetroFramework.Controls.MetroCheckBox()
Me.chkDistinct = New MetroFramework.Controls.MetroCheckBox()
Me.Frame1 = New ControlLibrary.MyGroupBox(Me.components)
Me.txtcondition = New MetroFramework.Controls.MetroTextBox()
Me.cboDatatables = New ControlLibrary.MyNoEditCbo()
Me.optDs0 = New MetroFramework.Controls.MetroRadioButton()
Me.optDs1 = New MetroFramework.Controls.MetroRadioButton()
Me.Label2 = New MetroFramework.Controls.MetroLabel()
Me.cmdSelect = New MetroFramework.Controls.MetroButton()
Me.chkUseIsNull = New MetroFramework.Controls.MetroCheckBox()
Me.cmdexpression = New MetroFramework.Controls.MetroButton()
Me.Label1 = New MetroFramework.Controls.MetroLabel()
Me.StdClassLabel = New MetroFramework.Controls.MetroLabel()
Me.StdClassTextBox = New MetroFramework.Controls.MetroTextBox()
Me.SelectClassButton = New MetroFramework.Controls.MetroButton()
Me.Stab.SuspendLayout()
Me.StabTabPage0.SuspendLayout()
CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
Me.StabTabPage1.SuspendLayout()
Me.QueryModeGroup.SuspendLayout()
Me.Frame1.SuspendLayout()
Me.SuspendLayout()
'
'txtName
'
'
'
'
Me.txtName.CustomButton.Image = Nothing
Me.txtName.CustomButton.Location = New System.Drawing.Point(378, 1)
Me.txtName.CustomButton.Name = ""
Me.txtName.CustomButton.Size = New System.Drawing.Size(23, 23)
Me.txtName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
Me.txtName.CustomButton.TabIndex = 1
Me.txtName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
Me.txtName.CustomButton.UseSelectable = True
Me.txtName.CustomButton.Visible = False
Me.txtName.Lines = New String(-1) {}
Me.txtName.Location = New System.Drawing.Point(136, 39)
Me.txtName.MaxLength = 32767
Me.txtName.Name = "txtName"
Me.txtName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
Me.txtName.ScrollBars = System.Windows.Forms.ScrollBars.None
Me.txtName.SelectedText = ""
Me.txtName.SelectionLength = 0
Me.txtName.SelectionStart = 0
Me.txtName.ShortcutsEnabled = True
Me.txtName.Size = New System.Drawing.Size(402, 25)
Me.txtName.TabIndex = 1
Me.txtName.UseSelectable = True
Me.txtName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
Me.txtName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
Me.txtName.WordWrap = True
'
'btnOK
'
Me.btnOK.BackColor = System.Drawing.Color.Transparent
Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
Me.btnOK.Highlight = True
Me.btnOK.Location = New System.Drawing.Point(471, 573)
Me.btnOK.Name = "btnOK"
Me.btnOK.Size = New System.Drawing.Size(75, 25)
Me.btnOK.TabIndex = 5
Me.btnOK.Tag = "R1"
Me.btnOK.Text = "OK 1"
Me.btnOK.UseSelectable = True
'
'btnCancel
'
Me.btnCancel.BackColor = System.Drawing.Color.Transparent
Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
Me.btnCancel.Location = New System.Drawing.Point(552, 573)
Me.btnCancel.Name = "btnCancel"
Me.btnCancel.Size = New System.Drawing.Size(75, 25)
Me.btnCancel.TabIndex = 6
Me.btnCancel.Tag = "R2"
Me.btnCancel.Text = "Cancel 2"
Me.btnCancel.UseSelectable = True
'
'chkOtherCanUpd
'
Me.chkOtherCanUpd.BackColor = System.Drawing.Color.Transparent
Me.chkOtherCanUpd.Checked = True
Me.chkOtherCanUpd.CheckState = System.Windows.Forms.CheckState.Checked
Me.chkOtherCanUpd.Cursor = System.Windows.Forms.Cursors.Default
Me.chkOtherCanUpd.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkOtherCanUpd.Location = New System.Drawing.Point(12, 574)
Me.chkOtherCanUpd.Name = "chkOtherCanUpd"
Me.chkOtherCanUpd.Size = New System.Drawing.Size(181, 22)
Me.chkOtherCanUpd.TabIndex = 4
Me.chkOtherCanUpd.Tag = "R36131"
Me.chkOtherCanUpd.Text = "允许其它设计者修改 36131"
Me.chkOtherCanUpd.UseSelectable = True
'
'Stab
'
Me.Stab.Controls.Add(Me.StabTabPage0)
Me.Stab.Controls.Add(Me.StabTabPage1)
Me.Stab.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
Me.Stab.ItemSize = New System.Drawing.Size(42, 18)
Me.Stab.Location = New System.Drawing.Point(12, 268)
Me.Stab.Name = "Stab"
Me.Stab.SelectedIndex = 0
Me.Stab.Size = New System.Drawing.Size(619, 299)
Me.Stab.TabIndex = 3
'
'StabTabPage0
'
Me.StabTabPage0.BackColor = System.Drawing.SystemColors.Window
Me.StabTabPage0.Controls.Add(Me.BatchAddButton)
Me.StabTabPage0.Controls.Add(Me.grd)
Me.StabTabPage0.Controls.Add(Me.cmdUp)
Me.StabTabPage0.Controls.Add(Me.cmdDown)
Me.StabTabPage0.Controls.Add(Me.cmdDel)
Me.StabTabPage0.Controls.Add(Me.cmdAdd)
Me.StabTabPage0.Controls.Add(Me.optShowClass0)
Me.StabTabPage0.Controls.Add(Me.optShowClass1)
Me.StabTabPage0.Controls.Add(Me.optShowClass2)
Me.StabTabPage0.Location = New System.Drawing.Point(4, 22)
Me.StabTabPage0.Name = "StabTabPage0"
Me.StabTabPage0.Size = New System.Drawing.Size(611, 273)
Me.StabTabPage0.TabIndex = 0
Me.StabTabPage0.Tag = "36103"
Me.StabTabPage0.Text = "36103"
'
'BatchAddButton
'
Me.BatchAddButton.Location = New System.Drawing.Point(528, 106)
Me.BatchAddButton.Name = "btnBatchAdd"
Me.BatchAddButton.Size = New System.Drawing.Size(75, 25)
Me.BatchAddButton.TabIndex = 19
Me.BatchAddButton.Tag = "R53963"
Me.BatchAddButton.Text = "批量添加"
Me.BatchAddButton.UseSelectable = True
'
'grd
'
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
DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
Me.grd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
Me.grd.DefaultCellStyle = DataGridViewCellStyle3
Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
Me.grd.GridColor = System.Drawing.SystemColors.Control
Me.grd.ImageValue = Nothing
Me.grd.Location = New System.Drawing.Point(11, 44)
Me.grd.MultiSelect = False
Me.grd.MultiSelectChecked = False
Me.grd.Name = "grd"
DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
Me.grd.RowHeadersVisible = False
Me.grd.RowHeadersWidth = 30
DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
Me.grd.RowsDefaultCellStyle = DataGridViewCellStyle5
Me.grd.RowTemplate.Height = 23
Me.grd.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.grd.Size = New System.Drawing.Size(506, 218)
Me.grd.TabIndex = 18
Me.grd.Value = Nothing
Me.grd.ValueIsIcon = False
'
'cmdUp
'
Me.cmdUp.BackColor = System.Drawing.Color.Transparent
Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdUp.Location = New System.Drawing.Point(528, 206)
Me.cmdUp.Name = "cmdUp"
Me.cmdUp.Size = New System.Drawing.Size(75, 25)
Me.cmdUp.TabIndex = 13
Me.cmdUp.Tag = "R36129"
Me.cmdUp.Text = "Up"
Me.cmdUp.UseSelectable = True
'
'cmdDown
'
Me.cmdDown.BackColor = System.Drawing.Color.Transparent
Me.cmdDown.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdDown.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdDown.Location = New System.Drawing.Point(528, 237)
Me.cmdDown.Name = "cmdDown"
Me.cmdDown.Size = New System.Drawing.Size(75, 25)
Me.cmdDown.TabIndex = 14
Me.cmdDown.Tag = "R36130"
Me.cmdDown.Text = "Down"
Me.cmdDown.UseSelectable = True
'
'cmdDel
'
Me.cmdDel.BackColor = System.Drawing.Color.Transparent
Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdDel.Location = New System.Drawing.Point(528, 75)
Me.cmdDel.Name = "cmdDel"
Me.cmdDel.Size = New System.Drawing.Size(75, 25)
Me.cmdDel.TabIndex = 12
Me.cmdDel.Tag = "R36128"
Me.cmdDel.Text = "Remove"
Me.cmdDel.UseSelectable = True
'
'cmdAdd
'
Me.cmdAdd.BackColor = System.Drawing.Color.Transparent
Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdAdd.Location = New System.Drawing.Point(528, 44)
Me.cmdAdd.Name = "cmdAdd"
Me.cmdAdd.Size = New System.Drawing.Size(75, 25)
Me.cmdAdd.TabIndex = 11
Me.cmdAdd.Tag = "R36127"
Me.cmdAdd.Text = "Add"
Me.cmdAdd.UseSelectable = True
'
'optShowClass0
'
Me.optShowClass0.BackColor = System.Drawing.Color.Transparent
Me.optShowClass0.Checked = True
Me.optShowClass0.Cursor = System.Windows.Forms.Cursors.Default
Me.optShowClass0.ForeColor = System.Drawing.SystemColors.ControlText
Me.optShowClass0.Location = New System.Drawing.Point(172, 18)
Me.optShowClass0.Name = "optShowClass0"
Me.optShowClass0.Size = New System.Drawing.Size(107, 19)
Me.optShowClass0.TabIndex = 15
Me.optShowClass0.TabStop = True
Me.optShowClass0.Tag = "R36134"
Me.optShowClass0.Text = "无分类"
Me.optShowClass0.UseSelectable = True
'
'optShowClass1
'
Me.optShowClass1.BackColor = System.Drawing.Color.Transparent
Me.optShowClass1.Cursor = System.Windows.Forms.Cursors.Default
Me.optShowClass1.ForeColor = System.Drawing.SystemColors.ControlText
Me.optShowClass1.Location = New System.Drawing.Point(11, 18)
Me.optShowClass1.Name = "optShowClass1"
Me.optShowClass1.Size = New System.Drawing.Size(143, 18)
Me.optShowClass1.TabIndex = 16
Me.optShowClass1.TabStop = True
Me.optShowClass1.Tag = "R36133"
Me.optShowClass1.Text = "自身分类"
Me.optShowClass1.UseSelectable = True
'
'optShowClass2
'
Me.optShowClass2.BackColor = System.Drawing.Color.Transparent
Me.optShowClass2.Cursor = System.Windows.Forms.Cursors.Default
Me.optShowClass2.ForeColor = System.Drawing.SystemColors.ControlText
Me.optShowClass2.Location = New System.Drawing.Point(363, 19)
Me.optShowClass2.Name = "optShowClass2"
Me.optShowClass2.Size = New System.Drawing.Size(136, 18)
Me.optShowClass2.TabIndex = 17
Me.optShowClass2.TabStop = True
Me.optShowClass2.Tag = "R36135"
Me.optShowClass2.Text = "关联分类"
Me.optShowClass2.UseSelectable = True
'
'StabTabPage1
'
Me.StabTabPage1.BackColor = System.Drawing.SystemColors.Window
Me.StabTabPage1.Controls.Add(Me.HoverShowPicCheck)
Me.StabTabPage1.Controls.Add(Me.ThumbInGridCheck)
Me.StabTabPage1.Controls.Add(Me.QueryModeGroup)
Me.StabTabPage1.Controls.Add(Me.txtPageSize)
Me.StabTabPage1.Controls.Add(Me.Label12)
Me.StabTabPage1.Controls.Add(Me.chkRepeatSel)
Me.StabTabPage1.Controls.Add(Me.chkByPage)
Me.StabTabPage1.Controls.Add(Me.chkByFilter)
Me.StabTabPage1.Controls.Add(Me.chkDistinct)
Me.StabTabPage1.Location = New System.Drawing.Point(4, 22)
Me.StabTabPage1.Name = "StabTabPage1"
Me.StabTabPage1.Size = New System.Drawing.Size(611, 273)
Me.StabTabPage1.TabIndex = 1
Me.StabTabPage1.Tag = "36119"
Me.StabTabPage1.Text = "36119"
'
'HoverShowPicCheck
'
Me.HoverShowPicCheck.AutoSize = True
Me.HoverShowPicCheck.Enabled = False
Me.HoverShowPicCheck.Location = New System.Drawing.Point(33, 169)
Me.HoverShowPicCheck.Name = "chkMouseEnterShowPic"
Me.HoverShowPicCheck.Size = New System.Drawing.Size(156, 17)
Me.HoverShowPicCheck.TabIndex = 36
Me.HoverShowPicCheck.Tag = "59120"
Me.HoverShowPicCheck.Text = "鼠标滑进单元格显示原图"
Me.HoverShowPicCheck.UseSelectable = True
'
'ThumbInGridCheck
'
Me.ThumbInGridCheck.AutoSize = True
Me.ThumbInGridCheck.Location = New System.Drawing.Point(11, 146)
Me.ThumbInGridCheck.Name = "chkThumbShowInGrid"
Me.ThumbInGridCheck.Size = New System.Drawing.Size(156, 17)
Me.ThumbInGridCheck.TabIndex = 35
Me.ThumbInGridCheck.Tag = "59119"
Me.ThumbInGridCheck.Text = "缩略图显示到我的工作台"
Me.ThumbInGridCheck.UseSelectable = True
'
'QueryModeGroup
'
Me.QueryModeGroup.Controls.Add(Me.rdoEqual)
Me.QueryModeGroup.Controls.Add(Me.rdoLike)
Me.QueryModeGroup.Location = New System.Drawing.Point(11, 192)
Me.QueryModeGroup.Name = "GroupBox1"
Me.QueryModeGroup.Size = New System.Drawing.Size(236, 56)
Me.QueryModeGroup.TabIndex = 34
Me.QueryModeGroup.TabStop = False
Me.QueryModeGroup.Tag = "38327"
Me.QueryModeGroup.Text = "默认查询方式"
'
'rdoEqual
'
Me.rdoEqual.AutoSize = True
Me.rdoEqual.BackColor = System.Drawing.Color.Transparent
Me.rdoEqual.Cursor = System.Windows.Forms.Cursors.Default
Me.rdoEqual.ForeColor = System.Drawing.SystemColors.ControlText
Me.rdoEqual.Location = New System.Drawing.Point(141, 22)
Me.rdoEqual.Name = "rdoEqual"
Me.rdoEqual.Size = New System.Drawing.Size(72, 17)
Me.rdoEqual.TabIndex = 29
Me.rdoEqual.TabStop = True
Me.rdoEqual.Tag = "38325"
Me.rdoEqual.Text = "精确匹配"
Me.rdoEqual.UseSelectable = True
'
'rdoLike
'
Me.rdoLike.AutoSize = True
Me.rdoLike.BackColor = System.Drawing.Color.Transparent
Me.rdoLike.Checked = True
Me.rdoLike.Cursor = System.Windows.Forms.Cursors.Default
Me.rdoLike.ForeColor = System.Drawing.SystemColors.ControlText
Me.rdoLike.Location = New System.Drawing.Point(23, 23)
Me.rdoLike.Name = "rdoLike"
Me.rdoLike.Size = New System.Drawing.Size(72, 17)
Me.rdoLike.TabIndex = 28
Me.rdoLike.TabStop = True
Me.rdoLike.Tag = "38319"
Me.rdoLike.Text = "模糊查询"
Me.rdoLike.UseSelectable = True
'
'txtPageSize
'
'
'
'
Me.txtPageSize.CustomButton.Image = Nothing
Me.txtPageSize.CustomButton.Location = New System.Drawing.Point(71, 1)
Me.txtPageSize.CustomButton.Name = ""
Me.txtPageSize.CustomButton.Size = New System.Drawing.Size(23, 23)
Me.txtPageSize.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
Me.txtPageSize.CustomButton.TabIndex = 1
Me.txtPageSize.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
Me.txtPageSize.CustomButton.UseSelectable = True
Me.txtPageSize.CustomButton.Visible = False
Me.txtPageSize.FontSize = MetroFramework.MetroTextBoxSize.Small
Me.txtPageSize.Lines = New String() {"50"}
Me.txtPageSize.Location = New System.Drawing.Point(152, 88)
Me.txtPageSize.MaxLength = 4
Me.txtPageSize.Name = "txtPageSize"
Me.txtPageSize.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
Me.txtPageSize.ScrollBars = System.Windows.Forms.ScrollBars.None
Me.txtPageSize.SelectedText = ""
Me.txtPageSize.SelectionLength = 0
Me.txtPageSize.SelectionStart = 0
Me.txtPageSize.ShortcutsEnabled = True
Me.txtPageSize.Size = New System.Drawing.Size(95, 25)
Me.txtPageSize.TabIndex = 30
Me.txtPageSize.Text = "50"
Me.txtPageSize.UseSelectable = True
Me.txtPageSize.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
Me.txtPageSize.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
Me.txtPageSize.WordWrap = True
'
'Label12
'
Me.Label12.AutoSize = True
Me.Label12.FontSize = MetroFramework.MetroLabelSize.Small
Me.Label12.Location = New System.Drawing.Point(50, 91)
Me.Label12.Name = "Label12"
Me.Label12.Size = New System.Drawing.Size(68, 17)
Me.Label12.TabIndex = 29
Me.Label12.Tag = "R36159"
Me.Label12.Text = "每页行数："
'
'chkRepeatSel
'
Me.chkRepeatSel.BackColor = System.Drawing.Color.Transparent
Me.chkRepeatSel.Cursor = System.Windows.Forms.Cursors.Default
Me.chkRepeatSel.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkRepeatSel.Location = New System.Drawing.Point(11, 119)
Me.chkRepeatSel.Name = "chkRepeatSel"
Me.chkRepeatSel.Size = New System.Drawing.Size(153, 21)
Me.chkRepeatSel.TabIndex = 28
Me.chkRepeatSel.Tag = "R36157"
Me.chkRepeatSel.Text = "允许重复选择"
Me.chkRepeatSel.UseSelectable = True
'
'chkByPage
'
Me.chkByPage.BackColor = System.Drawing.Color.Transparent
Me.chkByPage.Checked = True
Me.chkByPage.CheckState = System.Windows.Forms.CheckState.Checked
Me.chkByPage.Cursor = System.Windows.Forms.Cursors.Default
Me.chkByPage.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkByPage.Location = New System.Drawing.Point(11, 67)
Me.chkByPage.Name = "chkByPage"
Me.chkByPage.Size = New System.Drawing.Size(153, 21)
Me.chkByPage.TabIndex = 28
Me.chkByPage.Tag = "R36158"
Me.chkByPage.Text = "数据分页"
Me.chkByPage.UseSelectable = True
'
'chkByFilter
'
Me.chkByFilter.BackColor = System.Drawing.Color.Transparent
Me.chkByFilter.Cursor = System.Windows.Forms.Cursors.Default
Me.chkByFilter.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkByFilter.Location = New System.Drawing.Point(11, 43)
Me.chkByFilter.Name = "chkByFilter"
Me.chkByFilter.Size = New System.Drawing.Size(305, 20)
Me.chkByFilter.TabIndex = 20
Me.chkByFilter.Tag = "R36146"
Me.chkByFilter.Text = "必须按条件查询"
Me.chkByFilter.UseSelectable = True
'
'chkDistinct
'
Me.chkDistinct.BackColor = System.Drawing.Color.Transparent
Me.chkDistinct.Cursor = System.Windows.Forms.Cursors.Default
Me.chkDistinct.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkDistinct.Location = New System.Drawing.Point(11, 19)
Me.chkDistinct.Name = "chkDistinct"
Me.chkDistinct.Size = New System.Drawing.Size(305, 20)
Me.chkDistinct.TabIndex = 18
Me.chkDistinct.Tag = "R36104"
Me.chkDistinct.Text = "重复数据只显示一次 36104"
Me.chkDistinct.UseSelectable = True
'
'Frame1
'
Me.Frame1.BackColor = System.Drawing.Color.Transparent
Me.Frame1.Controls.Add(Me.txtcondition)
Me.Frame1.Controls.Add(Me.cboDatatables)
Me.Frame1.Controls.Add(Me.optDs0)
Me.Frame1.Controls.Add(Me.optDs1)
Me.Frame1.Controls.Add(Me.Label2)
Me.Frame1.Controls.Add(Me.cmdSelect)
Me.Frame1.Controls.Add(Me.chkUseIsNull)
Me.Frame1.Controls.Add(Me.cmdexpression)
Me.Frame1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame1.Location = New System.Drawing.Point(12, 102)
Me.Frame1.Name = "Frame1"
Me.Frame1.Size = New System.Drawing.Size(619, 160)
Me.Frame1.TabIndex = 0
Me.Frame1.TabStop = False
Me.Frame1.Tag = "R36121"
Me.Frame1.Text = "数据来源 36121"
'
'txtcondition
'
'
'
'
Me.txtcondition.CustomButton.Image = Nothing
Me.txtcondition.CustomButton.Location = New System.Drawing.Point(356, 1)
Me.txtcondition.CustomButton.Name = ""
Me.txtcondition.CustomButton.Size = New System.Drawing.Size(45, 45)
Me.txtcondition.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
Me.txtcondition.CustomButton.TabIndex = 1
Me.txtcondition.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
Me.txtcondition.CustomButton.UseSelectable = True
Me.txtcondition.CustomButton.Visible = False
Me.txtcondition.Lines = New String(-1) {}
Me.txtcondition.Location = New System.Drawing.Point(124, 78)
Me.txtcondition.MaxLength = 32767
Me.txtcondition.Multiline = True
Me.txtcondition.Name = "txtcondition"
Me.txtcondition.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
Me.txtcondition.ReadOnly = True
Me.txtcondition.ScrollBars = System.Windows.Forms.ScrollBars.Both
Me.txtcondition.SelectedText = ""
Me.txtcondition.SelectionLength = 0
Me.txtcondition.SelectionStart = 0
Me.txtcondition.ShortcutsEnabled = True
Me.txtcondition.Size = New System.Drawing.Size(402, 47)
Me.txtcondition.TabIndex = 2
Me.txtcondition.UseSelectable = True
Me.txtcondition.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
Me.txtcondition.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
Me.txtcondition.WordWrap = True
'
'cboDatatables
'
Me.cboDatatables.DisplayMember = "text"
Me.cboDatatables.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
Me.cboDatatables.ItemData = Nothing
Me.cboDatatables.ItemHeight = 22
Me.cboDatatables.Location = New System.Drawing.Point(124, 44)
Me.cboDatatables.Name = "cboDatatables"
Me.cboDatatables.Size = New System.Drawing.Size(402, 28)
Me.cboDatatables.TabIndex = 27
Me.cboDatatables.UseSelectable = True
Me.cboDatatables.ValueMember = "item"
'
'optDs0
'
Me.optDs0.AutoSize = True
Me.optDs0.BackColor = System.Drawing.Color.Transparent
Me.optDs0.Cursor = System.Windows.Forms.Cursors.Default
Me.optDs0.Enabled = False
Me.optDs0.ForeColor = System.Drawing.SystemColors.ControlText
Me.optDs0.Location = New System.Drawing.Point(15, 23)
Me.optDs0.Name = "optDs0"
Me.optDs0.Size = New System.Drawing.Size(111, 17)
Me.optDs0.TabIndex = 29
Me.optDs0.TabStop = True
Me.optDs0.Tag = "R54303"
Me.optDs0.Text = "固定取值 54303"
Me.optDs0.UseSelectable = True
'
'optDs1
'
Me.optDs1.AutoSize = True
Me.optDs1.BackColor = System.Drawing.Color.Transparent
Me.optDs1.Checked = True
Me.optDs1.Cursor = System.Windows.Forms.Cursors.Default
Me.optDs1.ForeColor = System.Drawing.SystemColors.ControlText
Me.optDs1.Location = New System.Drawing.Point(15, 50)
Me.optDs1.Name = "optDs1"
Me.optDs1.Size = New System.Drawing.Size(123, 17)
Me.optDs1.TabIndex = 28
Me.optDs1.TabStop = True
Me.optDs1.Tag = "R36123"
Me.optDs1.Text = "来自数据表 36123"
Me.optDs1.UseSelectable = True
'
'Label2
'
Me.Label2.AutoSize = True
Me.Label2.BackColor = System.Drawing.Color.Transparent
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.FontSize = MetroFramework.MetroLabelSize.Small
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(35, 78)
Me.Label2.Name = "Label2"
Me.Label2.Size = New System.Drawing.Size(98, 17)
Me.Label2.TabIndex = 30
Me.Label2.Tag = "R36124"
Me.Label2.Text = "筛选条件: 36124"
'
'cmdSelect
'
Me.cmdSelect.BackColor = System.Drawing.Color.Transparent
Me.cmdSelect.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSelect.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSelect.Location = New System.Drawing.Point(532, 44)
Me.cmdSelect.Name = "cmdSelect"
Me.cmdSelect.Size = New System.Drawing.Size(75, 25)
Me.cmdSelect.TabIndex = 26
Me.cmdSelect.Tag = "R36150"
Me.cmdSelect.Text = "选择...36150"
Me.cmdSelect.UseSelectable = True
'
'chkUseIsNull
'
Me.chkUseIsNull.BackColor = System.Drawing.Color.Transparent
Me.chkUseIsNull.Cursor = System.Windows.Forms.Cursors.Default
Me.chkUseIsNull.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkUseIsNull.Location = New System.Drawing.Point(124, 125)
Me.chkUseIsNull.Name = "chkUseIsNull"
Me.chkUseIsNull.Size = New System.Drawing.Size(301, 24)
Me.chkUseIsNull.TabIndex = 25
Me.chkUseIsNull.Tag = "R36149"
Me.chkUseIsNull.Text = "自动用默认值替换数据中的空值"
Me.chkUseIsNull.UseSelectable = True
'
'cmdexpression
'
Me.cmdexpression.BackColor = System.Drawing.Color.Transparent
Me.cmdexpression.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdexpression.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdexpression.Location = New System.Drawing.Point(532, 78)
Me.cmdexpression.Name = "cmdexpression"
Me.cmdexpression.Size = New System.Drawing.Size(75, 25)
Me.cmdexpression.TabIndex = 7
Me.cmdexpression.Tag = "R36126"
Me.cmdexpression.Text = "Expression.."
Me.cmdexpression.UseSelectable = True
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(12, 41)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(108, 20)
Me.Label1.TabIndex = 8
Me.Label1.Tag = "R36102"
Me.Label1.Text = "列表名称:36102"
'
'StdClassLabel
'
Me.StdClassLabel.AutoSize = True
Me.StdClassLabel.BackColor = System.Drawing.Color.Transparent
Me.StdClassLabel.Location = New System.Drawing.Point(12, 72)
Me.StdClassLabel.Name = "lblStdClass"
Me.StdClassLabel.Size = New System.Drawing.Size(96, 20)
Me.StdClassLabel.TabIndex = 9
Me.StdClassLabel.Tag = "R36155"
Me.StdClassLabel.Text = "列表规范分类:"
'
'StdClassTextBox
'
'
'
'
Me.StdClassTextBox.CustomButton.Image = Nothing
Me.StdClassTextBox.CustomButton.Location = New System.Drawing.Point(378, 1)
Me.StdClassTextBox.CustomButton.Name = ""
Me.StdClassTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
Me.StdClassTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
Me.StdClassTextBox.CustomButton.TabIndex = 1
Me.StdClassTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
Me.StdClassTextBox.CustomButton.UseSelectable = True
Me.StdClassTextBox.CustomButton.Visible = False
Me.StdClassTextBox.Lines = New String(-1) {}
Me.StdClassTextBox.Location = New System.Drawing.Point(136, 70)
Me.StdClassTextBox.MaxLength = 32767
Me.StdClassTextBox.Name = "txtStdClass"
Me.StdClassTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
Me.StdClassTextBox.ReadOnly = True
Me.StdClassTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
Me.StdClassTextBox.SelectedText = ""
Me.StdClassTextBox.SelectionLength = 0
Me.StdClassTextBox.SelectionStart = 0
Me.StdClassTextBox.ShortcutsEnabled = True
Me.StdClassTextBox.Size = New System.Drawing.Size(402, 25)
Me.StdClassTextBox.TabIndex = 10
Me.StdClassTextBox.UseSelectable = True
Me.StdClassTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
Me.StdClassTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
Me.StdClassTextBox.WordWrap = True
'
'SelectClassButton
'
Me.SelectClassButton.Location = New System.Drawing.Point(544, 70)
Me.SelectClassButton.Name = "btnSelectClass"
Me.SelectClassButton.Size = New System.Drawing.Size(37, 25)
Me.SelectClassButton.TabIndex = 11
Me.SelectClassButton.Text = "..."
Me.SelectClassButton.UseSelectable = True
'
'frmAdm_StdList
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(643, 619)
Me.Controls.Add(Me.SelectClassButton)
Me.Controls.Add(Me.StdClassTextBox)
Me.Controls.Add(Me.StdClassLabel)
Me.Controls.Add(Me.txtName)
Me.Controls.Add(Me.btnOK)
Me.Controls.Add(Me.btnCancel)
Me.Controls.Add(Me.chkOtherCanUpd)
Me.Controls.Add(Me.Stab)
Me.Controls.Add(Me.Frame1)
Me.Controls.Add(Me.Label1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Location = New System.Drawing.Point(3, 29)
Me.Name = "frmAdm_StdList"
Me.Resizable = False
Me.ShowInTaskbar = False
Me.Tag = "R36100"
Me.Text = "定义列表数据规范 36100"
Me.Stab.ResumeLayout(False)
Me.StabTabPage0.ResumeLayout(False)
CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
Me.StabTabPage1.ResumeLayout(False)
Me.StabTabPage1.PerformLayout()
Me.QueryModeGroup.ResumeLayout(False)
Me.QueryModeGroup.PerformLayout()
Me.Frame1.ResumeLayout(False)
Me.Frame1.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
    Private WithEvents optDs0 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents optDs1 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents grd As ControlLibrary.MyGrid
    Private WithEvents txtName As MetroFramework.Controls.MetroTextBox
    Private WithEvents btnOK As MetroFramework.Controls.MetroButton
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents chkOtherCanUpd As MetroFramework.Controls.MetroCheckBox
    Private WithEvents cmdUp As MetroFramework.Controls.MetroButton
    Private WithEvents cmdDown As MetroFramework.Controls.MetroButton
    Private WithEvents cmdDel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdAdd As MetroFramework.Controls.MetroButton
    Private WithEvents optShowClass0 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents optShowClass1 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents optShowClass2 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents StabTabPage0 As System.Windows.Forms.TabPage
    Private WithEvents chkByPage As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkByFilter As MetroFramework.Controls.MetroCheckBox
    Private WithEvents chkDistinct As MetroFramework.Controls.MetroCheckBox
    Private WithEvents StabTabPage1 As System.Windows.Forms.TabPage
    Private WithEvents Stab As System.Windows.Forms.TabControl
    Private WithEvents cmdSelect As MetroFramework.Controls.MetroButton
    Private WithEvents chkUseIsNull As MetroFramework.Controls.MetroCheckBox
    Private WithEvents txtcondition As MetroFramework.Controls.MetroTextBox
    Private WithEvents cmdexpression As MetroFramework.Controls.MetroButton
    Private WithEvents cboDatatables As ControlLibrary.MyNoEditCbo
    Private WithEvents Frame1 As ControlLibrary.MyGroupBox
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents StdClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents StdClassTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SelectClassButton As MetroFramework.Controls.MetroButton
    Friend WithEvents BatchAddButton As MetroFramework.Controls.MetroButton
    Private WithEvents chkRepeatSel As MetroFramework.Controls.MetroCheckBox
    Private WithEvents txtPageSize As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label12 As MetroFramework.Controls.MetroLabel
    Friend WithEvents QueryModeGroup As System.Windows.Forms.GroupBox
    Private WithEvents rdoEqual As MetroFramework.Controls.MetroRadioButton
    Private WithEvents rdoLike As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents HoverShowPicCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents ThumbInGridCheck As MetroFramework.Controls.MetroCheckBox
End Class
End Namespace
