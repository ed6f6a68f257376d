Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAdm_StdTree
    Inherits BaseDialogForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private WithEvents TabPage0 As System.Windows.Forms.TabPage
    Private WithEvents chkLeafOnly As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TabPage1 As System.Windows.Forms.TabPage
    Private WithEvents STab As System.Windows.Forms.TabControl
    Private WithEvents cmdSelect As MetroFramework.Controls.MetroButton
    Private WithEvents chkUseIsNull As MetroFramework.Controls.MetroCheckBox
    Private WithEvents txtFilter As MetroFramework.Controls.MetroTextBox
    Private WithEvents cmdExpression As MetroFramework.Controls.MetroButton
    Private WithEvents Frame1 As ControlLibrary.MyGroupBox
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents optDs1 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents optDs0 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents chkOtherCanUpd As MetroFramework.Controls.MetroCheckBox
    Private WithEvents btnOK As MetroFramework.Controls.MetroButton
    Private WithEvents txtStdName As MetroFramework.Controls.MetroTextBox
    Private WithEvents cboDatatables As ControlLibrary.MyNoEditCbo
    Private WithEvents PicTree0 As System.Windows.Forms.Panel
    Private WithEvents tvValues As ControlLibrary.MyTree
    Private WithEvents cmdDelNode As MetroFramework.Controls.MetroButton
    Private WithEvents cmdUpdNode As MetroFramework.Controls.MetroButton
    Private WithEvents cmdAddSon As MetroFramework.Controls.MetroButton
    Private WithEvents cmdAddNode As MetroFramework.Controls.MetroButton
    Private WithEvents cmdMoveUp As MetroFramework.Controls.MetroButton
    Private WithEvents cmdMoveDown As MetroFramework.Controls.MetroButton
    Friend WithEvents StdClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents StdClassTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SelectClassButton As MetroFramework.Controls.MetroButton
    Friend WithEvents SplitCharTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SplitCharLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents chkDistinct As MetroFramework.Controls.MetroCheckBox
    Private WithEvents PicTree1 As System.Windows.Forms.Panel
    Private WithEvents cboType As ControlLibrary.MyNoEditCbo
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents fr1 As ControlLibrary.MyGroupBox
    Private WithEvents txtSortDesc1 As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Private WithEvents cmdSort1 As MetroFramework.Controls.MetroButton
    Private WithEvents cboOrdType1 As ControlLibrary.MyNoEditCbo
    Private WithEvents cboOrdBy1 As ControlLibrary.MyNoEditCbo
    Private WithEvents cboRtnFld1 As ControlLibrary.MyNoEditCbo
    Private WithEvents cboDispFld1 As ControlLibrary.MyNoEditCbo
    Private WithEvents txtCodeLen As MetroFramework.Controls.MetroTextBox
    Private WithEvents cboCodeFld As ControlLibrary.MyNoEditCbo
    Private WithEvents Label21 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label20 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label19 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label18 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label12 As MetroFramework.Controls.MetroLabel
    Private WithEvents fr2 As ControlLibrary.MyGroupBox
    Private WithEvents cboFKeyFld As ControlLibrary.MyNoEditCbo
    Private WithEvents cboKeyFld As ControlLibrary.MyNoEditCbo
    Private WithEvents cboDispFld2 As ControlLibrary.MyNoEditCbo
    Private WithEvents cboRtnFld2 As ControlLibrary.MyNoEditCbo
    Private WithEvents cboOrdBy2 As ControlLibrary.MyNoEditCbo
    Private WithEvents cboOrdType2 As ControlLibrary.MyNoEditCbo
    Private WithEvents Label26 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label25 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label24 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label23 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label22 As MetroFramework.Controls.MetroLabel
    Private WithEvents fr0 As ControlLibrary.MyGroupBox
    Private WithEvents cmdDown As MetroFramework.Controls.MetroButton
    Private WithEvents cmdUp As MetroFramework.Controls.MetroButton
    Private WithEvents cmdDelRow As MetroFramework.Controls.MetroButton
    Private WithEvents cmdAddRow As MetroFramework.Controls.MetroButton
    Private WithEvents grd As ControlLibrary.MyGrid
    Private WithEvents txtSortDesc2 As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents cmdSort2 As MetroFramework.Controls.MetroButton
    Private WithEvents txtSortDesc As MetroFramework.Controls.MetroTextBox
    Private WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Private WithEvents cmdSort As MetroFramework.Controls.MetroButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtStdName = New MetroFramework.Controls.MetroTextBox()
        Me.STab = New System.Windows.Forms.TabControl()
        Me.TabPage0 = New System.Windows.Forms.TabPage()
        Me.PicTree1 = New System.Windows.Forms.Panel()
        Me.cboType = New ControlLibrary.MyNoEditCbo()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.fr0 = New ControlLibrary.MyGroupBox(Me.components)
        Me.txtSortDesc = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.cmdSort = New MetroFramework.Controls.MetroButton()
        Me.cmdDown = New MetroFramework.Controls.MetroButton()
        Me.cmdUp = New MetroFramework.Controls.MetroButton()
        Me.cmdDelRow = New MetroFramework.Controls.MetroButton()
        Me.cmdAddRow = New MetroFramework.Controls.MetroButton()
        Me.grd = New ControlLibrary.MyGrid()
        Me.fr1 = New ControlLibrary.MyGroupBox(Me.components)
        Me.txtSortDesc1 = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.cmdSort1 = New MetroFramework.Controls.MetroButton()
        Me.cboOrdType1 = New ControlLibrary.MyNoEditCbo()
        Me.cboOrdBy1 = New ControlLibrary.MyNoEditCbo()
        Me.cboRtnFld1 = New ControlLibrary.MyNoEditCbo()
        Me.cboDispFld1 = New ControlLibrary.MyNoEditCbo()
        Me.txtCodeLen = New MetroFramework.Controls.MetroTextBox()
        Me.cboCodeFld = New ControlLibrary.MyNoEditCbo()
        Me.Label21 = New MetroFramework.Controls.MetroLabel()
        Me.Label20 = New MetroFramework.Controls.MetroLabel()
        Me.Label19 = New MetroFramework.Controls.MetroLabel()
        Me.Label18 = New MetroFramework.Controls.MetroLabel()
        Me.Label12 = New MetroFramework.Controls.MetroLabel()
        Me.fr2 = New ControlLibrary.MyGroupBox(Me.components)
        Me.txtSortDesc2 = New MetroFramework.Controls.MetroTextBox()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.cmdSort2 = New MetroFramework.Controls.MetroButton()
        Me.cboFKeyFld = New ControlLibrary.MyNoEditCbo()
        Me.cboKeyFld = New ControlLibrary.MyNoEditCbo()
        Me.cboDispFld2 = New ControlLibrary.MyNoEditCbo()
        Me.cboRtnFld2 = New ControlLibrary.MyNoEditCbo()
        Me.cboOrdBy2 = New ControlLibrary.MyNoEditCbo()
        Me.cboOrdType2 = New ControlLibrary.MyNoEditCbo()
        Me.Label26 = New MetroFramework.Controls.MetroLabel()
        Me.Label25 = New MetroFramework.Controls.MetroLabel()
        Me.Label24 = New MetroFramework.Controls.MetroLabel()
        Me.Label23 = New MetroFramework.Controls.MetroLabel()
        Me.Label22 = New MetroFramework.Controls.MetroLabel()
        Me.PicTree0 = New System.Windows.Forms.Panel()
        Me.cmdDelNode = New MetroFramework.Controls.MetroButton()
        Me.cmdUpdNode = New MetroFramework.Controls.MetroButton()
        Me.cmdAddSon = New MetroFramework.Controls.MetroButton()
        Me.cmdAddNode = New MetroFramework.Controls.MetroButton()
        Me.cmdMoveUp = New MetroFramework.Controls.MetroButton()
        Me.cmdMoveDown = New MetroFramework.Controls.MetroButton()
        Me.tvValues = New ControlLibrary.MyTree()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitCharTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SplitCharLabel = New MetroFramework.Controls.MetroLabel()
        Me.chkDistinct = New MetroFramework.Controls.MetroCheckBox()
        Me.chkLeafOnly = New MetroFramework.Controls.MetroCheckBox()
        Me.Frame1 = New ControlLibrary.MyGroupBox(Me.components)
        Me.optDs1 = New MetroFramework.Controls.MetroRadioButton()
        Me.optDs0 = New MetroFramework.Controls.MetroRadioButton()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.cmdSelect = New MetroFramework.Controls.MetroButton()
        Me.cboDatatables = New ControlLibrary.MyNoEditCbo()
        Me.chkUseIsNull = New MetroFramework.Controls.MetroCheckBox()
        Me.txtFilter = New MetroFramework.Controls.MetroTextBox()
        Me.cmdExpression = New MetroFramework.Controls.MetroButton()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.chkOtherCanUpd = New MetroFramework.Controls.MetroCheckBox()
        Me.btnOK = New MetroFramework.Controls.MetroButton()
        Me.StdClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.StdClassTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SelectClassButton = New MetroFramework.Controls.MetroButton()
        Me.STab.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.PicTree1.SuspendLayout()
        Me.fr0.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fr1.SuspendLayout()
        Me.fr2.SuspendLayout()
        Me.PicTree0.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtStdName
        '
        Me.txtStdName.CustomButton.Image = Nothing
        Me.txtStdName.CustomButton.Location = New System.Drawing.Point(341, 1)
        Me.txtStdName.CustomButton.Name = ""
        Me.txtStdName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtStdName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtStdName.CustomButton.TabIndex = 1
        Me.txtStdName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtStdName.CustomButton.UseSelectable = True
        Me.txtStdName.CustomButton.Visible = False
        Me.txtStdName.Lines = New String(-1) {}
        Me.txtStdName.Location = New System.Drawing.Point(120, 39)
        Me.txtStdName.MaxLength = 100
        Me.txtStdName.Name = "txtStdName"
        Me.txtStdName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtStdName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtStdName.SelectedText = ""
        Me.txtStdName.SelectionLength = 0
        Me.txtStdName.SelectionStart = 0
        Me.txtStdName.ShortcutsEnabled = True
        Me.txtStdName.Size = New System.Drawing.Size(365, 25)
        Me.txtStdName.TabIndex = 0
        Me.txtStdName.UseSelectable = True
        Me.txtStdName.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.txtStdName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtStdName.WordWrap = True
        '
        'STab
        '
        Me.STab.Controls.Add(Me.TabPage0)
        Me.STab.Controls.Add(Me.TabPage1)
        Me.STab.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.STab.ItemSize = New System.Drawing.Size(42, 18)
        Me.STab.Location = New System.Drawing.Point(15, 271)
        Me.STab.Name = "STab"
        Me.STab.SelectedIndex = 0
        Me.STab.Size = New System.Drawing.Size(534, 400)
        Me.STab.TabIndex = 4
        '
        'TabPage0
        '
        Me.TabPage0.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage0.Controls.Add(Me.PicTree1)
        Me.TabPage0.Controls.Add(Me.PicTree0)
        Me.TabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TabPage0.Name = "TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(526, 374)
        Me.TabPage0.TabIndex = 0
        Me.TabPage0.Tag = "54308"
        Me.TabPage0.Text = "54308"
        '
        'PicTree1
        '
        Me.PicTree1.BackColor = System.Drawing.Color.Transparent
        Me.PicTree1.Controls.Add(Me.cboType)
        Me.PicTree1.Controls.Add(Me.Label3)
        Me.PicTree1.Controls.Add(Me.fr0)
        Me.PicTree1.Controls.Add(Me.fr1)
        Me.PicTree1.Controls.Add(Me.fr2)
        Me.PicTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicTree1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicTree1.Location = New System.Drawing.Point(4, 5)
        Me.PicTree1.Name = "PicTree1"
        Me.PicTree1.Size = New System.Drawing.Size(513, 363)
        Me.PicTree1.TabIndex = 16
        Me.PicTree1.TabStop = True
        '
        'cboType
        '
        Me.cboType.DisplayMember = "text"
        Me.cboType.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboType.ItemData = Nothing
        Me.cboType.ItemHeight = 22
        Me.cboType.Location = New System.Drawing.Point(124, 16)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(302, 28)
        Me.cboType.TabIndex = 20
        Me.cboType.UseSelectable = True
        Me.cboType.ValueMember = "item"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 20)
        Me.Label3.TabIndex = 21
        Me.Label3.Tag = "54314"
        Me.Label3.Text = "选择构造方式："
        '
        'fr0
        '
        Me.fr0.BackColor = System.Drawing.Color.Transparent
        Me.fr0.Controls.Add(Me.txtSortDesc)
        Me.fr0.Controls.Add(Me.MetroLabel3)
        Me.fr0.Controls.Add(Me.cmdSort)
        Me.fr0.Controls.Add(Me.cmdDown)
        Me.fr0.Controls.Add(Me.cmdUp)
        Me.fr0.Controls.Add(Me.cmdDelRow)
        Me.fr0.Controls.Add(Me.cmdAddRow)
        Me.fr0.Controls.Add(Me.grd)
        Me.fr0.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.fr0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fr0.Location = New System.Drawing.Point(8, 45)
        Me.fr0.Name = "fr0"
        Me.fr0.Size = New System.Drawing.Size(494, 315)
        Me.fr0.TabIndex = 22
        Me.fr0.TabStop = False
        Me.fr0.Tag = "54315"
        Me.fr0.Text = "各级字段"
        '
        'txtSortDesc
        '
        Me.txtSortDesc.BackColor = System.Drawing.SystemColors.Control
        Me.txtSortDesc.CustomButton.Image = Nothing
        Me.txtSortDesc.CustomButton.Location = New System.Drawing.Point(342, 2)
        Me.txtSortDesc.CustomButton.Name = ""
        Me.txtSortDesc.CustomButton.Size = New System.Drawing.Size(65, 65)
        Me.txtSortDesc.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSortDesc.CustomButton.TabIndex = 1
        Me.txtSortDesc.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSortDesc.CustomButton.UseSelectable = True
        Me.txtSortDesc.CustomButton.Visible = False
        Me.txtSortDesc.Lines = New String(-1) {}
        Me.txtSortDesc.Location = New System.Drawing.Point(8, 214)
        Me.txtSortDesc.MaxLength = 32767
        Me.txtSortDesc.Multiline = True
        Me.txtSortDesc.Name = "txtSortDesc"
        Me.txtSortDesc.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSortDesc.ReadOnly = True
        Me.txtSortDesc.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSortDesc.SelectedText = ""
        Me.txtSortDesc.SelectionLength = 0
        Me.txtSortDesc.SelectionStart = 0
        Me.txtSortDesc.ShortcutsEnabled = True
        Me.txtSortDesc.Size = New System.Drawing.Size(410, 70)
        Me.txtSortDesc.TabIndex = 58
        Me.txtSortDesc.UseSelectable = True
        Me.txtSortDesc.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.txtSortDesc.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSortDesc.WordWrap = True
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel3.Location = New System.Drawing.Point(6, 191)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(79, 20)
        Me.MetroLabel3.TabIndex = 57
        Me.MetroLabel3.Tag = "39897"
        Me.MetroLabel3.Text = "排序字段："
        '
        'cmdSort
        '
        Me.cmdSort.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSort.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSort.Location = New System.Drawing.Point(424, 259)
        Me.cmdSort.Name = "cmdSort"
        Me.cmdSort.Size = New System.Drawing.Size(39, 25)
        Me.cmdSort.TabIndex = 56
        Me.cmdSort.Tag = ""
        Me.cmdSort.Text = "..."
        Me.cmdSort.UseSelectable = True
        '
        'cmdDown
        '
        Me.cmdDown.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDown.Location = New System.Drawing.Point(424, 105)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(65, 25)
        Me.cmdDown.TabIndex = 27
        Me.cmdDown.Tag = "54319"
        Me.cmdDown.Text = "Down"
        Me.cmdDown.UseSelectable = True
        '
        'cmdUp
        '
        Me.cmdUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUp.Location = New System.Drawing.Point(424, 77)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(65, 25)
        Me.cmdUp.TabIndex = 26
        Me.cmdUp.Tag = "54318"
        Me.cmdUp.Text = "Up"
        Me.cmdUp.UseSelectable = True
        '
        'cmdDelRow
        '
        Me.cmdDelRow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelRow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelRow.Location = New System.Drawing.Point(424, 49)
        Me.cmdDelRow.Name = "cmdDelRow"
        Me.cmdDelRow.Size = New System.Drawing.Size(65, 25)
        Me.cmdDelRow.TabIndex = 25
        Me.cmdDelRow.Tag = "54317"
        Me.cmdDelRow.Text = "Remove"
        Me.cmdDelRow.UseSelectable = True
        '
        'cmdAddRow
        '
        Me.cmdAddRow.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddRow.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddRow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddRow.Location = New System.Drawing.Point(424, 21)
        Me.cmdAddRow.Name = "cmdAddRow"
        Me.cmdAddRow.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddRow.TabIndex = 24
        Me.cmdAddRow.Tag = "54316"
        Me.cmdAddRow.Text = "Add"
        Me.cmdAddRow.UseSelectable = True
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd.AutoSort = False
        Me.grd.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.CanPaste2Popup = False
        Me.grd.ChkMultiSelect = False
        Me.grd.ClickCellToChecked = True
        Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(204, 232, 255)
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grd.ColumnHeadersHeight = 30
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(204, 232, 255)
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.DefaultCellStyle = DataGridViewCellStyle3
        Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grd.GridColor = System.Drawing.SystemColors.Control
        Me.grd.ImageValue = Nothing
        Me.grd.Location = New System.Drawing.Point(8, 20)
        Me.grd.MultiSelectChecked = False
        Me.grd.Name = "grd"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(204, 232, 255)
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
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
        Me.grd.Size = New System.Drawing.Size(410, 161)
        Me.grd.TabIndex = 23
        Me.grd.Value = Nothing
        Me.grd.ValueIsIcon = False
        '
        'fr1
        '
        Me.fr1.BackColor = System.Drawing.Color.Transparent
        Me.fr1.Controls.Add(Me.txtSortDesc1)
        Me.fr1.Controls.Add(Me.MetroLabel1)
        Me.fr1.Controls.Add(Me.cmdSort1)
        Me.fr1.Controls.Add(Me.cboOrdType1)
        Me.fr1.Controls.Add(Me.cboOrdBy1)
        Me.fr1.Controls.Add(Me.cboRtnFld1)
        Me.fr1.Controls.Add(Me.cboDispFld1)
        Me.fr1.Controls.Add(Me.txtCodeLen)
        Me.fr1.Controls.Add(Me.cboCodeFld)
        Me.fr1.Controls.Add(Me.Label21)
        Me.fr1.Controls.Add(Me.Label20)
        Me.fr1.Controls.Add(Me.Label19)
        Me.fr1.Controls.Add(Me.Label18)
        Me.fr1.Controls.Add(Me.Label12)
        Me.fr1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.fr1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fr1.Location = New System.Drawing.Point(8, 45)
        Me.fr1.Name = "fr1"
        Me.fr1.Size = New System.Drawing.Size(492, 315)
        Me.fr1.TabIndex = 28
        Me.fr1.TabStop = False
        Me.fr1.Tag = "54320"
        Me.fr1.Text = "树形构造"
        '
        'txtSortDesc1
        '
        Me.txtSortDesc1.BackColor = System.Drawing.SystemColors.Control
        Me.txtSortDesc1.CustomButton.Image = Nothing
        Me.txtSortDesc1.CustomButton.Location = New System.Drawing.Point(235, 2)
        Me.txtSortDesc1.CustomButton.Name = ""
        Me.txtSortDesc1.CustomButton.Size = New System.Drawing.Size(65, 65)
        Me.txtSortDesc1.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSortDesc1.CustomButton.TabIndex = 1
        Me.txtSortDesc1.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSortDesc1.CustomButton.UseSelectable = True
        Me.txtSortDesc1.CustomButton.Visible = False
        Me.txtSortDesc1.Lines = New String(-1) {}
        Me.txtSortDesc1.Location = New System.Drawing.Point(116, 191)
        Me.txtSortDesc1.MaxLength = 32767
        Me.txtSortDesc1.Multiline = True
        Me.txtSortDesc1.Name = "txtSortDesc1"
        Me.txtSortDesc1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSortDesc1.ReadOnly = True
        Me.txtSortDesc1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSortDesc1.SelectedText = ""
        Me.txtSortDesc1.SelectionLength = 0
        Me.txtSortDesc1.SelectionStart = 0
        Me.txtSortDesc1.ShortcutsEnabled = True
        Me.txtSortDesc1.Size = New System.Drawing.Size(303, 70)
        Me.txtSortDesc1.TabIndex = 42
        Me.txtSortDesc1.UseSelectable = True
        Me.txtSortDesc1.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.txtSortDesc1.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSortDesc1.WordWrap = True
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel1.Location = New System.Drawing.Point(16, 191)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(79, 20)
        Me.MetroLabel1.TabIndex = 41
        Me.MetroLabel1.Tag = "35632"
        Me.MetroLabel1.Text = "排序字段："
        '
        'cmdSort1
        '
        Me.cmdSort1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSort1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSort1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSort1.Location = New System.Drawing.Point(422, 236)
        Me.cmdSort1.Name = "cmdSort1"
        Me.cmdSort1.Size = New System.Drawing.Size(39, 25)
        Me.cmdSort1.TabIndex = 40
        Me.cmdSort1.Tag = ""
        Me.cmdSort1.Text = "..."
        Me.cmdSort1.UseSelectable = True
        '
        'cboOrdType1
        '
        Me.cboOrdType1.DisplayMember = "text"
        Me.cboOrdType1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboOrdType1.ItemData = Nothing
        Me.cboOrdType1.ItemHeight = 22
        Me.cboOrdType1.Location = New System.Drawing.Point(322, 157)
        Me.cboOrdType1.Name = "cboOrdType1"
        Me.cboOrdType1.Size = New System.Drawing.Size(96, 28)
        Me.cboOrdType1.TabIndex = 39
        Me.cboOrdType1.UseSelectable = True
        Me.cboOrdType1.ValueMember = "item"
        '
        'cboOrdBy1
        '
        Me.cboOrdBy1.DisplayMember = "text"
        Me.cboOrdBy1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboOrdBy1.ItemData = Nothing
        Me.cboOrdBy1.ItemHeight = 22
        Me.cboOrdBy1.Location = New System.Drawing.Point(116, 157)
        Me.cboOrdBy1.Name = "cboOrdBy1"
        Me.cboOrdBy1.Size = New System.Drawing.Size(200, 28)
        Me.cboOrdBy1.TabIndex = 38
        Me.cboOrdBy1.UseSelectable = True
        Me.cboOrdBy1.ValueMember = "item"
        '
        'cboRtnFld1
        '
        Me.cboRtnFld1.DisplayMember = "text"
        Me.cboRtnFld1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboRtnFld1.ItemData = Nothing
        Me.cboRtnFld1.ItemHeight = 22
        Me.cboRtnFld1.Location = New System.Drawing.Point(116, 123)
        Me.cboRtnFld1.Name = "cboRtnFld1"
        Me.cboRtnFld1.Size = New System.Drawing.Size(302, 28)
        Me.cboRtnFld1.TabIndex = 36
        Me.cboRtnFld1.UseSelectable = True
        Me.cboRtnFld1.ValueMember = "item"
        Me.cboRtnFld1.Visible = False
        '
        'cboDispFld1
        '
        Me.cboDispFld1.DisplayMember = "text"
        Me.cboDispFld1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboDispFld1.ItemData = Nothing
        Me.cboDispFld1.ItemHeight = 22
        Me.cboDispFld1.Location = New System.Drawing.Point(116, 89)
        Me.cboDispFld1.Name = "cboDispFld1"
        Me.cboDispFld1.Size = New System.Drawing.Size(302, 28)
        Me.cboDispFld1.TabIndex = 34
        Me.cboDispFld1.UseSelectable = True
        Me.cboDispFld1.ValueMember = "item"
        '
        'txtCodeLen
        '
        Me.txtCodeLen.CustomButton.Image = Nothing
        Me.txtCodeLen.CustomButton.Location = New System.Drawing.Point(279, 1)
        Me.txtCodeLen.CustomButton.Name = ""
        Me.txtCodeLen.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtCodeLen.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtCodeLen.CustomButton.TabIndex = 1
        Me.txtCodeLen.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtCodeLen.CustomButton.UseSelectable = True
        Me.txtCodeLen.CustomButton.Visible = False
        Me.txtCodeLen.Lines = New String(-1) {}
        Me.txtCodeLen.Location = New System.Drawing.Point(116, 58)
        Me.txtCodeLen.MaxLength = 100
        Me.txtCodeLen.Name = "txtCodeLen"
        Me.txtCodeLen.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtCodeLen.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtCodeLen.SelectedText = ""
        Me.txtCodeLen.SelectionLength = 0
        Me.txtCodeLen.SelectionStart = 0
        Me.txtCodeLen.ShortcutsEnabled = True
        Me.txtCodeLen.Size = New System.Drawing.Size(303, 25)
        Me.txtCodeLen.TabIndex = 32
        Me.txtCodeLen.UseSelectable = True
        Me.txtCodeLen.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.txtCodeLen.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtCodeLen.WordWrap = True
        '
        'cboCodeFld
        '
        Me.cboCodeFld.DisplayMember = "text"
        Me.cboCodeFld.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboCodeFld.ItemData = Nothing
        Me.cboCodeFld.ItemHeight = 22
        Me.cboCodeFld.Location = New System.Drawing.Point(116, 24)
        Me.cboCodeFld.Name = "cboCodeFld"
        Me.cboCodeFld.Size = New System.Drawing.Size(302, 28)
        Me.cboCodeFld.TabIndex = 30
        Me.cboCodeFld.UseSelectable = True
        Me.cboCodeFld.ValueMember = "item"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(16, 161)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(79, 20)
        Me.Label21.TabIndex = 37
        Me.Label21.Tag = "54325"
        Me.Label21.Text = "排序方式："
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(16, 127)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 20)
        Me.Label20.TabIndex = 35
        Me.Label20.Tag = "54324"
        Me.Label20.Text = "返回值字段："
        Me.Label20.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(16, 93)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 20)
        Me.Label19.TabIndex = 33
        Me.Label19.Tag = "54323"
        Me.Label19.Text = "显示字段："
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(16, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(79, 20)
        Me.Label18.TabIndex = 31
        Me.Label18.Tag = "54327"
        Me.Label18.Text = "各级位数："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 20)
        Me.Label12.TabIndex = 29
        Me.Label12.Tag = "54326"
        Me.Label12.Text = "编码字段："
        '
        'fr2
        '
        Me.fr2.BackColor = System.Drawing.Color.Transparent
        Me.fr2.Controls.Add(Me.txtSortDesc2)
        Me.fr2.Controls.Add(Me.MetroLabel2)
        Me.fr2.Controls.Add(Me.cmdSort2)
        Me.fr2.Controls.Add(Me.cboFKeyFld)
        Me.fr2.Controls.Add(Me.cboKeyFld)
        Me.fr2.Controls.Add(Me.cboDispFld2)
        Me.fr2.Controls.Add(Me.cboRtnFld2)
        Me.fr2.Controls.Add(Me.cboOrdBy2)
        Me.fr2.Controls.Add(Me.cboOrdType2)
        Me.fr2.Controls.Add(Me.Label26)
        Me.fr2.Controls.Add(Me.Label25)
        Me.fr2.Controls.Add(Me.Label24)
        Me.fr2.Controls.Add(Me.Label23)
        Me.fr2.Controls.Add(Me.Label22)
        Me.fr2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.fr2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fr2.Location = New System.Drawing.Point(8, 45)
        Me.fr2.Name = "fr2"
        Me.fr2.Size = New System.Drawing.Size(492, 315)
        Me.fr2.TabIndex = 40
        Me.fr2.TabStop = False
        Me.fr2.Tag = "54320"
        Me.fr2.Text = "树形构造"
        '
        'txtSortDesc2
        '
        Me.txtSortDesc2.BackColor = System.Drawing.SystemColors.Control
        Me.txtSortDesc2.CustomButton.Image = Nothing
        Me.txtSortDesc2.CustomButton.Location = New System.Drawing.Point(235, 2)
        Me.txtSortDesc2.CustomButton.Name = ""
        Me.txtSortDesc2.CustomButton.Size = New System.Drawing.Size(65, 65)
        Me.txtSortDesc2.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSortDesc2.CustomButton.TabIndex = 1
        Me.txtSortDesc2.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSortDesc2.CustomButton.UseSelectable = True
        Me.txtSortDesc2.CustomButton.Visible = False
        Me.txtSortDesc2.Lines = New String(-1) {}
        Me.txtSortDesc2.Location = New System.Drawing.Point(116, 191)
        Me.txtSortDesc2.MaxLength = 32767
        Me.txtSortDesc2.Multiline = True
        Me.txtSortDesc2.Name = "txtSortDesc2"
        Me.txtSortDesc2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSortDesc2.ReadOnly = True
        Me.txtSortDesc2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtSortDesc2.SelectedText = ""
        Me.txtSortDesc2.SelectionLength = 0
        Me.txtSortDesc2.SelectionStart = 0
        Me.txtSortDesc2.ShortcutsEnabled = True
        Me.txtSortDesc2.Size = New System.Drawing.Size(303, 70)
        Me.txtSortDesc2.TabIndex = 55
        Me.txtSortDesc2.UseSelectable = True
        Me.txtSortDesc2.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.txtSortDesc2.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSortDesc2.WordWrap = True
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.BackColor = System.Drawing.Color.Transparent
        Me.MetroLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetroLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetroLabel2.Location = New System.Drawing.Point(16, 191)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(79, 20)
        Me.MetroLabel2.TabIndex = 54
        Me.MetroLabel2.Tag = "35632"
        Me.MetroLabel2.Text = "排序字段："
        '
        'cmdSort2
        '
        Me.cmdSort2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSort2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSort2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSort2.Location = New System.Drawing.Point(422, 236)
        Me.cmdSort2.Name = "cmdSort2"
        Me.cmdSort2.Size = New System.Drawing.Size(39, 25)
        Me.cmdSort2.TabIndex = 53
        Me.cmdSort2.Tag = ""
        Me.cmdSort2.Text = "..."
        Me.cmdSort2.UseSelectable = True
        '
        'cboFKeyFld
        '
        Me.cboFKeyFld.DisplayMember = "text"
        Me.cboFKeyFld.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboFKeyFld.ItemData = Nothing
        Me.cboFKeyFld.ItemHeight = 22
        Me.cboFKeyFld.Location = New System.Drawing.Point(116, 58)
        Me.cboFKeyFld.Name = "cboFKeyFld"
        Me.cboFKeyFld.Size = New System.Drawing.Size(302, 28)
        Me.cboFKeyFld.TabIndex = 51
        Me.cboFKeyFld.UseSelectable = True
        Me.cboFKeyFld.ValueMember = "item"
        '
        'cboKeyFld
        '
        Me.cboKeyFld.DisplayMember = "text"
        Me.cboKeyFld.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboKeyFld.ItemData = Nothing
        Me.cboKeyFld.ItemHeight = 22
        Me.cboKeyFld.Location = New System.Drawing.Point(116, 24)
        Me.cboKeyFld.Name = "cboKeyFld"
        Me.cboKeyFld.Size = New System.Drawing.Size(302, 28)
        Me.cboKeyFld.TabIndex = 45
        Me.cboKeyFld.UseSelectable = True
        Me.cboKeyFld.ValueMember = "item"
        '
        'cboDispFld2
        '
        Me.cboDispFld2.DisplayMember = "text"
        Me.cboDispFld2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboDispFld2.ItemData = Nothing
        Me.cboDispFld2.ItemHeight = 22
        Me.cboDispFld2.Location = New System.Drawing.Point(116, 89)
        Me.cboDispFld2.Name = "cboDispFld2"
        Me.cboDispFld2.Size = New System.Drawing.Size(302, 28)
        Me.cboDispFld2.TabIndex = 44
        Me.cboDispFld2.UseSelectable = True
        Me.cboDispFld2.ValueMember = "item"
        '
        'cboRtnFld2
        '
        Me.cboRtnFld2.DisplayMember = "text"
        Me.cboRtnFld2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboRtnFld2.ItemData = Nothing
        Me.cboRtnFld2.ItemHeight = 22
        Me.cboRtnFld2.Location = New System.Drawing.Point(116, 123)
        Me.cboRtnFld2.Name = "cboRtnFld2"
        Me.cboRtnFld2.Size = New System.Drawing.Size(302, 28)
        Me.cboRtnFld2.TabIndex = 43
        Me.cboRtnFld2.UseSelectable = True
        Me.cboRtnFld2.ValueMember = "item"
        Me.cboRtnFld2.Visible = False
        '
        'cboOrdBy2
        '
        Me.cboOrdBy2.DisplayMember = "text"
        Me.cboOrdBy2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboOrdBy2.ItemData = Nothing
        Me.cboOrdBy2.ItemHeight = 22
        Me.cboOrdBy2.Location = New System.Drawing.Point(116, 157)
        Me.cboOrdBy2.Name = "cboOrdBy2"
        Me.cboOrdBy2.Size = New System.Drawing.Size(185, 28)
        Me.cboOrdBy2.TabIndex = 42
        Me.cboOrdBy2.UseSelectable = True
        Me.cboOrdBy2.ValueMember = "item"
        '
        'cboOrdType2
        '
        Me.cboOrdType2.DisplayMember = "text"
        Me.cboOrdType2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboOrdType2.ItemData = Nothing
        Me.cboOrdType2.ItemHeight = 22
        Me.cboOrdType2.Location = New System.Drawing.Point(308, 157)
        Me.cboOrdType2.Name = "cboOrdType2"
        Me.cboOrdType2.Size = New System.Drawing.Size(110, 28)
        Me.cboOrdType2.TabIndex = 41
        Me.cboOrdType2.UseSelectable = True
        Me.cboOrdType2.ValueMember = "item"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(16, 28)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 20)
        Me.Label26.TabIndex = 50
        Me.Label26.Tag = "54321"
        Me.Label26.Text = "关键字段："
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(16, 60)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(93, 20)
        Me.Label25.TabIndex = 49
        Me.Label25.Tag = "54322"
        Me.Label25.Text = "父关键字段："
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(16, 93)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(79, 20)
        Me.Label24.TabIndex = 48
        Me.Label24.Tag = "54323"
        Me.Label24.Text = "显示字段："
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(16, 127)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(93, 20)
        Me.Label23.TabIndex = 47
        Me.Label23.Tag = "54324"
        Me.Label23.Text = "返回值字段："
        Me.Label23.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(16, 161)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 20)
        Me.Label22.TabIndex = 46
        Me.Label22.Tag = "54325"
        Me.Label22.Text = "排序方式："
        '
        'PicTree0
        '
        Me.PicTree0.BackColor = System.Drawing.Color.Transparent
        Me.PicTree0.Controls.Add(Me.cmdDelNode)
        Me.PicTree0.Controls.Add(Me.cmdUpdNode)
        Me.PicTree0.Controls.Add(Me.cmdAddSon)
        Me.PicTree0.Controls.Add(Me.cmdAddNode)
        Me.PicTree0.Controls.Add(Me.cmdMoveUp)
        Me.PicTree0.Controls.Add(Me.cmdMoveDown)
        Me.PicTree0.Controls.Add(Me.tvValues)
        Me.PicTree0.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicTree0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicTree0.Location = New System.Drawing.Point(4, 3)
        Me.PicTree0.Name = "PicTree0"
        Me.PicTree0.Size = New System.Drawing.Size(522, 368)
        Me.PicTree0.TabIndex = 10
        Me.PicTree0.TabStop = True
        '
        'cmdDelNode
        '
        Me.cmdDelNode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelNode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelNode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelNode.Location = New System.Drawing.Point(432, 104)
        Me.cmdDelNode.Name = "cmdDelNode"
        Me.cmdDelNode.Size = New System.Drawing.Size(75, 25)
        Me.cmdDelNode.TabIndex = 15
        Me.cmdDelNode.Tag = "R54313"
        Me.cmdDelNode.Text = "删除"
        Me.cmdDelNode.UseSelectable = True
        '
        'cmdUpdNode
        '
        Me.cmdUpdNode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUpdNode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdNode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdNode.Location = New System.Drawing.Point(432, 72)
        Me.cmdUpdNode.Name = "cmdUpdNode"
        Me.cmdUpdNode.Size = New System.Drawing.Size(75, 25)
        Me.cmdUpdNode.TabIndex = 14
        Me.cmdUpdNode.Tag = "R54312"
        Me.cmdUpdNode.Text = "修改"
        Me.cmdUpdNode.UseSelectable = True
        '
        'cmdAddSon
        '
        Me.cmdAddSon.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddSon.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddSon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddSon.Location = New System.Drawing.Point(432, 39)
        Me.cmdAddSon.Name = "cmdAddSon"
        Me.cmdAddSon.Size = New System.Drawing.Size(75, 25)
        Me.cmdAddSon.TabIndex = 13
        Me.cmdAddSon.Tag = "R54311"
        Me.cmdAddSon.Text = "细分"
        Me.cmdAddSon.UseSelectable = True
        '
        'cmdAddNode
        '
        Me.cmdAddNode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddNode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddNode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddNode.Location = New System.Drawing.Point(432, 8)
        Me.cmdAddNode.Name = "cmdAddNode"
        Me.cmdAddNode.Size = New System.Drawing.Size(75, 25)
        Me.cmdAddNode.TabIndex = 12
        Me.cmdAddNode.Tag = "R54310"
        Me.cmdAddNode.Text = "增加节点"
        Me.cmdAddNode.UseSelectable = True
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMoveUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMoveUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMoveUp.Location = New System.Drawing.Point(433, 308)
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.Size = New System.Drawing.Size(75, 25)
        Me.cmdMoveUp.TabIndex = 60
        Me.cmdMoveUp.Tag = "R54318"
        Me.cmdMoveUp.Text = "上移"
        Me.cmdMoveUp.UseSelectable = True
        '
        'cmdMoveDown
        '
        Me.cmdMoveDown.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMoveDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMoveDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMoveDown.Location = New System.Drawing.Point(433, 340)
        Me.cmdMoveDown.Name = "cmdMoveDown"
        Me.cmdMoveDown.Size = New System.Drawing.Size(75, 25)
        Me.cmdMoveDown.TabIndex = 60
        Me.cmdMoveDown.Tag = "R54319"
        Me.cmdMoveDown.Text = "下移"
        Me.cmdMoveDown.UseSelectable = True
        '
        'tvValues
        '
        Me.tvValues.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvValues.FullRowSelect = True
        Me.tvValues.HideSelection = False
        Me.tvValues.HotTracking = True
        Me.tvValues.ItemHeight = 23
        Me.tvValues.LeafOnly = False
        Me.tvValues.Location = New System.Drawing.Point(3, 4)
        Me.tvValues.MultiSelect = False
        Me.tvValues.Name = "tvValues"
        Me.tvValues.NeedDrawNodeCustom = False
        Me.tvValues.ShowLines = False
        Me.tvValues.Size = New System.Drawing.Size(423, 361)
        Me.tvValues.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage1.Controls.Add(Me.SplitCharTextBox)
        Me.TabPage1.Controls.Add(Me.SplitCharLabel)
        Me.TabPage1.Controls.Add(Me.chkDistinct)
        Me.TabPage1.Controls.Add(Me.chkLeafOnly)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(526, 374)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Tag = "54309"
        Me.TabPage1.Text = "54309"
        '
        'SplitCharTextBox
        '
        Me.SplitCharTextBox.CustomButton.Image = Nothing
        Me.SplitCharTextBox.CustomButton.Location = New System.Drawing.Point(100, 1)
        Me.SplitCharTextBox.CustomButton.Name = ""
        Me.SplitCharTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.SplitCharTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.SplitCharTextBox.CustomButton.TabIndex = 1
        Me.SplitCharTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.SplitCharTextBox.CustomButton.UseSelectable = True
        Me.SplitCharTextBox.CustomButton.Visible = False
        Me.SplitCharTextBox.Lines = New String(-1) {}
        Me.SplitCharTextBox.Location = New System.Drawing.Point(229, 76)
        Me.SplitCharTextBox.MaxLength = 20
        Me.SplitCharTextBox.Name = "txtSplitChar"
        Me.SplitCharTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SplitCharTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SplitCharTextBox.SelectedText = ""
        Me.SplitCharTextBox.SelectionLength = 0
        Me.SplitCharTextBox.SelectionStart = 0
        Me.SplitCharTextBox.ShortcutsEnabled = True
        Me.SplitCharTextBox.Size = New System.Drawing.Size(124, 25)
        Me.SplitCharTextBox.TabIndex = 21
        Me.SplitCharTextBox.UseSelectable = True
        Me.SplitCharTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.SplitCharTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.SplitCharTextBox.WordWrap = True
        '
        'SplitCharLabel
        '
        Me.SplitCharLabel.AutoSize = True
        Me.SplitCharLabel.Location = New System.Drawing.Point(18, 78)
        Me.SplitCharLabel.Name = "lblSplitChar"
        Me.SplitCharLabel.Size = New System.Drawing.Size(205, 20)
        Me.SplitCharLabel.TabIndex = 20
        Me.SplitCharLabel.Tag = "54369"
        Me.SplitCharLabel.Text = "多选内容拼接时使用此分隔符："
        '
        'chkDistinct
        '
        Me.chkDistinct.BackColor = System.Drawing.Color.Transparent
        Me.chkDistinct.Checked = True
        Me.chkDistinct.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDistinct.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDistinct.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDistinct.Location = New System.Drawing.Point(18, 43)
        Me.chkDistinct.Name = "chkDistinct"
        Me.chkDistinct.Size = New System.Drawing.Size(177, 21)
        Me.chkDistinct.TabIndex = 18
        Me.chkDistinct.Tag = "54371"
        Me.chkDistinct.Text = "多选时过滤重复项"
        Me.chkDistinct.UseSelectable = True
        '
        'chkLeafOnly
        '
        Me.chkLeafOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkLeafOnly.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLeafOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLeafOnly.Location = New System.Drawing.Point(18, 16)
        Me.chkLeafOnly.Name = "chkLeafOnly"
        Me.chkLeafOnly.Size = New System.Drawing.Size(177, 21)
        Me.chkLeafOnly.TabIndex = 18
        Me.chkLeafOnly.Tag = "R54355"
        Me.chkLeafOnly.Text = "只能选择最底层节点 54355"
        Me.chkLeafOnly.UseSelectable = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.optDs1)
        Me.Frame1.Controls.Add(Me.optDs0)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.cmdSelect)
        Me.Frame1.Controls.Add(Me.cboDatatables)
        Me.Frame1.Controls.Add(Me.chkUseIsNull)
        Me.Frame1.Controls.Add(Me.txtFilter)
        Me.Frame1.Controls.Add(Me.cmdExpression)
        Me.Frame1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(15, 106)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(534, 159)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Tag = "R54302"
        Me.Frame1.Text = "数据来源"
        '
        'optDs1
        '
        Me.optDs1.BackColor = System.Drawing.Color.Transparent
        Me.optDs1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDs1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDs1.Location = New System.Drawing.Point(12, 44)
        Me.optDs1.Name = "optDs1"
        Me.optDs1.Size = New System.Drawing.Size(101, 21)
        Me.optDs1.TabIndex = 60
        Me.optDs1.TabStop = True
        Me.optDs1.Tag = "R54304"
        Me.optDs1.Text = "来自数据表"
        Me.optDs1.UseSelectable = True
        '
        'optDs0
        '
        Me.optDs0.BackColor = System.Drawing.Color.Transparent
        Me.optDs0.Checked = True
        Me.optDs0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDs0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDs0.Location = New System.Drawing.Point(12, 20)
        Me.optDs0.Name = "optDs0"
        Me.optDs0.Size = New System.Drawing.Size(101, 21)
        Me.optDs0.TabIndex = 59
        Me.optDs0.TabStop = True
        Me.optDs0.Tag = "R54303"
        Me.optDs0.Text = "固定取值"
        Me.optDs0.UseSelectable = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 25)
        Me.Label2.TabIndex = 61
        Me.Label2.Tag = "R54305"
        Me.Label2.Text = "筛选条件: "
        '
        'cmdSelect
        '
        Me.cmdSelect.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelect.Location = New System.Drawing.Point(441, 44)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(75, 25)
        Me.cmdSelect.TabIndex = 58
        Me.cmdSelect.Tag = "R54360"
        Me.cmdSelect.Text = "选择...54360"
        Me.cmdSelect.UseSelectable = True
        '
        'cboDatatables
        '
        Me.cboDatatables.DisplayMember = "text"
        Me.cboDatatables.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboDatatables.ItemData = Nothing
        Me.cboDatatables.ItemHeight = 22
        Me.cboDatatables.Location = New System.Drawing.Point(124, 44)
        Me.cboDatatables.Name = "cboDatatables"
        Me.cboDatatables.Size = New System.Drawing.Size(311, 28)
        Me.cboDatatables.TabIndex = 1
        Me.cboDatatables.UseSelectable = True
        Me.cboDatatables.ValueMember = "item"
        '
        'chkUseIsNull
        '
        Me.chkUseIsNull.BackColor = System.Drawing.Color.Transparent
        Me.chkUseIsNull.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseIsNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseIsNull.Location = New System.Drawing.Point(124, 133)
        Me.chkUseIsNull.Name = "chkUseIsNull"
        Me.chkUseIsNull.Size = New System.Drawing.Size(301, 21)
        Me.chkUseIsNull.TabIndex = 57
        Me.chkUseIsNull.Tag = "R36149"
        Me.chkUseIsNull.Text = "自动用默认值替换数据中的空值"
        Me.chkUseIsNull.UseSelectable = True
        '
        'txtFilter
        '
        Me.txtFilter.BackColor = System.Drawing.SystemColors.Control
        Me.txtFilter.CustomButton.Image = Nothing
        Me.txtFilter.CustomButton.Location = New System.Drawing.Point(263, 1)
        Me.txtFilter.CustomButton.Name = ""
        Me.txtFilter.CustomButton.Size = New System.Drawing.Size(47, 47)
        Me.txtFilter.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFilter.CustomButton.TabIndex = 1
        Me.txtFilter.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFilter.CustomButton.UseSelectable = True
        Me.txtFilter.CustomButton.Visible = False
        Me.txtFilter.Lines = New String(-1) {}
        Me.txtFilter.Location = New System.Drawing.Point(124, 78)
        Me.txtFilter.MaxLength = 32767
        Me.txtFilter.Multiline = True
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFilter.ReadOnly = True
        Me.txtFilter.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtFilter.SelectedText = ""
        Me.txtFilter.SelectionLength = 0
        Me.txtFilter.SelectionStart = 0
        Me.txtFilter.ShortcutsEnabled = True
        Me.txtFilter.Size = New System.Drawing.Size(311, 49)
        Me.txtFilter.TabIndex = 2
        Me.txtFilter.UseSelectable = True
        Me.txtFilter.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.txtFilter.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFilter.WordWrap = True
        '
        'cmdExpression
        '
        Me.cmdExpression.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExpression.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExpression.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExpression.Location = New System.Drawing.Point(441, 102)
        Me.cmdExpression.Name = "cmdExpression"
        Me.cmdExpression.Size = New System.Drawing.Size(75, 25)
        Me.cmdExpression.TabIndex = 3
        Me.cmdExpression.Tag = "R54307"
        Me.cmdExpression.Text = "Expression.."
        Me.cmdExpression.UseSelectable = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(23, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Tag = "R54301"
        Me.Label1.Text = "树型名称："
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Location = New System.Drawing.Point(474, 677)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 57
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
        Me.chkOtherCanUpd.Location = New System.Drawing.Point(15, 679)
        Me.chkOtherCanUpd.Name = "chkOtherCanUpd"
        Me.chkOtherCanUpd.Size = New System.Drawing.Size(205, 20)
        Me.chkOtherCanUpd.TabIndex = 58
        Me.chkOtherCanUpd.Tag = "24012"
        Me.chkOtherCanUpd.Text = "允许其它设计者修改 24012"
        Me.chkOtherCanUpd.UseSelectable = True
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Highlight = True
        Me.btnOK.Location = New System.Drawing.Point(393, 677)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.TabIndex = 56
        Me.btnOK.Tag = "R1"
        Me.btnOK.Text = "OK 1"
        Me.btnOK.UseSelectable = True
        '
        'StdClassLabel
        '
        Me.StdClassLabel.AutoSize = True
        Me.StdClassLabel.BackColor = System.Drawing.Color.Transparent
        Me.StdClassLabel.Location = New System.Drawing.Point(23, 72)
        Me.StdClassLabel.Name = "lblStdClass"
        Me.StdClassLabel.Size = New System.Drawing.Size(96, 20)
        Me.StdClassLabel.TabIndex = 59
        Me.StdClassLabel.Tag = "R54366"
        Me.StdClassLabel.Text = "树形选择分类:"
        '
        'StdClassTextBox
        '
        Me.StdClassTextBox.CustomButton.Image = Nothing
        Me.StdClassTextBox.CustomButton.Location = New System.Drawing.Point(341, 1)
        Me.StdClassTextBox.CustomButton.Name = ""
        Me.StdClassTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.StdClassTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.StdClassTextBox.CustomButton.TabIndex = 1
        Me.StdClassTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.StdClassTextBox.CustomButton.UseSelectable = True
        Me.StdClassTextBox.CustomButton.Visible = False
        Me.StdClassTextBox.Lines = New String(-1) {}
        Me.StdClassTextBox.Location = New System.Drawing.Point(120, 70)
        Me.StdClassTextBox.MaxLength = 32767
        Me.StdClassTextBox.Name = "txtStdClass"
        Me.StdClassTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.StdClassTextBox.ReadOnly = True
        Me.StdClassTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.StdClassTextBox.SelectedText = ""
        Me.StdClassTextBox.SelectionLength = 0
        Me.StdClassTextBox.SelectionStart = 0
        Me.StdClassTextBox.ShortcutsEnabled = True
        Me.StdClassTextBox.Size = New System.Drawing.Size(365, 25)
        Me.StdClassTextBox.TabIndex = 60
        Me.StdClassTextBox.UseSelectable = True
        Me.StdClassTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.StdClassTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.StdClassTextBox.WordWrap = True
        '
        'SelectClassButton
        '
        Me.SelectClassButton.Location = New System.Drawing.Point(491, 70)
        Me.SelectClassButton.Name = "btnSelectClass"
        Me.SelectClassButton.Size = New System.Drawing.Size(39, 25)
        Me.SelectClassButton.TabIndex = 61
        Me.SelectClassButton.Text = "..."
        Me.SelectClassButton.UseSelectable = True
        '
        'frmAdm_StdTree
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(565, 722)
        Me.Controls.Add(Me.SelectClassButton)
        Me.Controls.Add(Me.StdClassTextBox)
        Me.Controls.Add(Me.StdClassLabel)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkOtherCanUpd)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtStdName)
        Me.Controls.Add(Me.STab)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(184, 250)
        Me.Name = "frmAdm_StdTree"
        Me.Resizable = False
        Me.ShowInTaskbar = False
        Me.Tag = "R54300"
        Me.Text = "定义树型数据规范 54300"
        Me.STab.ResumeLayout(False)
        Me.TabPage0.ResumeLayout(False)
        Me.PicTree1.ResumeLayout(False)
        Me.PicTree1.PerformLayout()
        Me.fr0.ResumeLayout(False)
        Me.fr0.PerformLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fr1.ResumeLayout(False)
        Me.fr1.PerformLayout()
        Me.fr2.ResumeLayout(False)
        Me.fr2.PerformLayout()
        Me.PicTree0.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
