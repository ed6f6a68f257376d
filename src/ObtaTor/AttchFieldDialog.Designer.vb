Namespace ObtaTor
Partial Class AttchFieldDialog
    Inherits ObtaTor.BaseDialogForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AttchFieldDialog))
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.MainToolStrip = New ControlLibrary.MyToolStrip()
        Me.BackButton = New System.Windows.Forms.ToolStripButton()
        Me.BackSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FieldsButton = New System.Windows.Forms.ToolStripButton()
        Me.FieldsSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.PropButton = New System.Windows.Forms.ToolStripButton()
        Me.PropSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.LinkButton = New System.Windows.Forms.ToolStripButton()
        Me.LinkSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.UpButton = New System.Windows.Forms.ToolStripButton()
        Me.UpSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DownButton = New System.Windows.Forms.ToolStripButton()
        Me.DownSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.RefInfoButton = New System.Windows.Forms.ToolStripButton()
        Me.RefInfoSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CreateButton = New System.Windows.Forms.ToolStripButton()
        Me.UnCreateButton = New System.Windows.Forms.ToolStripButton()
        Me.CreateSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveButton = New System.Windows.Forms.ToolStripButton()
        Me.AttachSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.AttachFieldDropDown = New System.Windows.Forms.ToolStripDropDownButton()
        Me.AddComputeFieldItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddJoinFieldItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.TabPage0 = New System.Windows.Forms.TabPage()
        Me.StatisticGroup = New ControlLibrary.MyGroupBox(Me._components)
        Me.AverageCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.SumCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.StatisticBelowRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.StatisticAboveRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.RequiredGroup = New ControlLibrary.MyGroupBox(Me._components)
        Me.NotSaveEmptyValCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.RequiredCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.RequiredHintLabel = New MetroFramework.Controls.MetroLabel()
        Me.TableNameTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.CreatedCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.Frame3 = New ControlLibrary.MyGroupBox(Me._components)
        Me.SheetCombo = New ControlLibrary.MyNoEditCbo()
        Me.StyleComboBox = New ControlLibrary.MyNoEditCbo()
        Me.ExtDownCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.ExtRightCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.Frame2 = New ControlLibrary.MyGroupBox(Me._components)
        Me.LabelColorBox = New MetroFramework.Controls.MetroTextBox()
        Me.LabelColorLabel = New MetroFramework.Controls.MetroLabel()
        Me.CrossShowTypeGroup = New ControlLibrary.MyGroupBox(Me._components)
        Me.ByRowColRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.ByDataCountRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.HiddenRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.VisibleRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.AliasTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.AliasLabel = New MetroFramework.Controls.MetroLabel()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.FieldsTab = New System.Windows.Forms.TabPage()
        Me.MultiSelectCheck = New MetroFramework.Controls.MetroCheckBox()
        Me.FieldSearchBox = New ControlLibrary.SearchBoxControl()
        Me.TableNameLabel = New MetroFramework.Controls.MetroLabel()
        Me.FieldGrid = New ControlLibrary.MyGrid()
        Me.TablesTab = New System.Windows.Forms.TabPage()
        Me.TableSearchBox = New ControlLibrary.SearchBoxControl()
        Me.AllTablesLabel = New MetroFramework.Controls.MetroLabel()
        Me.TableGrid = New ControlLibrary.MyGrid()
        Me.GroupTab = New System.Windows.Forms.TabPage()
        Me.GroupPanel = New System.Windows.Forms.Panel()
        Me.MoveDownButton = New MetroFramework.Controls.MetroButton()
        Me.MoveUpButton = New MetroFramework.Controls.MetroButton()
        Me.RemoveRowButton = New MetroFramework.Controls.MetroButton()
        Me.AddRowButton = New MetroFramework.Controls.MetroButton()
        Me.GroupGrid = New ControlLibrary.MyGrid()
        Me.Divider2 = New MetroFramework.Controls.MetroLabel()
        Me.GroupIcon = New System.Windows.Forms.PictureBox()
        Me.GroupCaption = New MetroFramework.Controls.MetroLabel()
        Me.OrderTab = New System.Windows.Forms.TabPage()
        Me.OrderPanel = New System.Windows.Forms.Panel()
        Me.OrderNoCombo1 = New ControlLibrary.MyNoEditCbo()
        Me.OrderTypeCombo1 = New ControlLibrary.MyNoEditCbo()
        Me.OrderNoCombo2 = New ControlLibrary.MyNoEditCbo()
        Me.OrderTypeCombo2 = New ControlLibrary.MyNoEditCbo()
        Me.OrderNoCombo3 = New ControlLibrary.MyNoEditCbo()
        Me.OrderTypeCombo3 = New ControlLibrary.MyNoEditCbo()
        Me.Divider1 = New MetroFramework.Controls.MetroLabel()
        Me.FieldLabel0 = New MetroFramework.Controls.MetroLabel()
        Me.FieldLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.FieldLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.OrderIcon = New System.Windows.Forms.PictureBox()
        Me.OrderCaption = New MetroFramework.Controls.MetroLabel()
        Me.TableTree = New ControlLibrary.MyNewTree()
        Me.TreeMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.TreeMenuItem0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IconList = New System.Windows.Forms.ImageList(Me._components)
        Me.TreeIcons = New System.Windows.Forms.ImageList(Me._components)
        Me.LogoImage = New System.Windows.Forms.PictureBox()
        Me.HintLabel = New MetroFramework.Controls.MetroLabel()
        Me.CountLabel = New MetroFramework.Controls.MetroLabel()
        Me.GroupNoCombo = New ControlLibrary.MyNoEditCbo()
        Me.GroupOrderTypeCombo = New ControlLibrary.MyNoEditCbo()
        Me.OrderNoCombo = New ControlLibrary.MyNoEditCbo()
        Me.OrderTypeCombo = New ControlLibrary.MyNoEditCbo()
        Me.TabPanel = New System.Windows.Forms.Panel()
        Me.TreePopupMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBar = New System.Windows.Forms.MenuStrip()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeActionMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreePopupItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainSplit = New System.Windows.Forms.SplitContainer()
        Me.ColorPicker = New System.Windows.Forms.ColorDialog()
        Me.MainToolStrip.SuspendLayout()
        Me.MainTabs.SuspendLayout()
        Me.TabPage0.SuspendLayout()
        Me.StatisticGroup.SuspendLayout()
        Me.RequiredGroup.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.CrossShowTypeGroup.SuspendLayout()
        Me.FieldsTab.SuspendLayout()
        CType(Me.FieldGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TablesTab.SuspendLayout()
        CType(Me.TableGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupTab.SuspendLayout()
        Me.GroupPanel.SuspendLayout()
        CType(Me.GroupGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OrderTab.SuspendLayout()
        Me.OrderPanel.SuspendLayout()
        CType(Me.OrderIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TreeMenu.SuspendLayout()
        CType(Me.LogoImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuBar.SuspendLayout()
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplit.Panel1.SuspendLayout()
        Me.MainSplit.Panel2.SuspendLayout()
        Me.MainSplit.SuspendLayout()
        Me.SuspendLayout()
        '
        'tb
        '
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackButton, Me.BackSeparator, Me.FieldsButton, Me.FieldsSeparator, Me.PropButton, Me.PropSeparator, Me.LinkButton, Me.LinkSeparator, Me.UpButton, Me.UpSeparator, Me.DownButton, Me.DownSeparator, Me.RefInfoButton, Me.RefInfoSeparator, Me.DeleteButton, Me.DeleteSeparator, Me.CreateButton, Me.UnCreateButton, Me.CreateSeparator, Me.SaveButton, Me.AttachSeparator, Me.AttachFieldDropDown})
        Me.MainToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = "tb"
        Me.MainToolStrip.Size = New System.Drawing.Size(786, 25)
        Me.MainToolStrip.TabIndex = 7
        '
        'back
        '
        Me.BackButton.Image = CType(resources.GetObject("back.Image"), System.Drawing.Image)
        Me.BackButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.BackButton.Name = "back"
        Me.BackButton.Size = New System.Drawing.Size(52, 22)
        Me.BackButton.Tag = "35901"
        Me.BackButton.Text = "向上"
        Me.BackButton.Visible = False
        '
        '_tb_Button3
        '
        Me.BackSeparator.AutoSize = False
        Me.BackSeparator.Name = "_tb_Button3"
        Me.BackSeparator.Size = New System.Drawing.Size(10, 24)
        Me.BackSeparator.Visible = False
        '
        'flds
        '
        Me.FieldsButton.Image = CType(resources.GetObject("flds.Image"), System.Drawing.Image)
        Me.FieldsButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FieldsButton.Name = "flds"
        Me.FieldsButton.Size = New System.Drawing.Size(52, 22)
        Me.FieldsButton.Tag = "35902"
        Me.FieldsButton.Text = "字段"
        '
        '_tb_Button5
        '
        Me.FieldsSeparator.AutoSize = False
        Me.FieldsSeparator.Name = "_tb_Button5"
        Me.FieldsSeparator.Size = New System.Drawing.Size(10, 24)
        '
        'prop
        '
        Me.PropButton.Image = CType(resources.GetObject("prop.Image"), System.Drawing.Image)
        Me.PropButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PropButton.Name = "prop"
        Me.PropButton.Size = New System.Drawing.Size(52, 22)
        Me.PropButton.Tag = "35903"
        Me.PropButton.Text = "属性"
        '
        '_tb_Button7
        '
        Me.PropSeparator.AutoSize = False
        Me.PropSeparator.Name = "_tb_Button7"
        Me.PropSeparator.Size = New System.Drawing.Size(10, 24)
        '
        'link
        '
        Me.LinkButton.Image = CType(resources.GetObject("link.Image"), System.Drawing.Image)
        Me.LinkButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LinkButton.Name = "link"
        Me.LinkButton.Size = New System.Drawing.Size(52, 22)
        Me.LinkButton.Tag = "35993"
        Me.LinkButton.Text = "链接"
        '
        '_tb_Button9
        '
        Me.LinkSeparator.AutoSize = False
        Me.LinkSeparator.Name = "_tb_Button9"
        Me.LinkSeparator.Size = New System.Drawing.Size(10, 24)
        '
        'up
        '
        Me.UpButton.Image = CType(resources.GetObject("up.Image"), System.Drawing.Image)
        Me.UpButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.UpButton.Name = "up"
        Me.UpButton.Size = New System.Drawing.Size(52, 22)
        Me.UpButton.Tag = "35904"
        Me.UpButton.Text = "上移"
        '
        '_tb_Button11
        '
        Me.UpSeparator.AutoSize = False
        Me.UpSeparator.Name = "_tb_Button11"
        Me.UpSeparator.Size = New System.Drawing.Size(10, 24)
        '
        'down
        '
        Me.DownButton.Image = CType(resources.GetObject("down.Image"), System.Drawing.Image)
        Me.DownButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DownButton.Name = "down"
        Me.DownButton.Size = New System.Drawing.Size(52, 22)
        Me.DownButton.Tag = "35905"
        Me.DownButton.Text = "下移"
        '
        '_tb_Button13
        '
        Me.DownSeparator.AutoSize = False
        Me.DownSeparator.Name = "_tb_Button13"
        Me.DownSeparator.Size = New System.Drawing.Size(10, 24)
        '
        'refInfo
        '
        Me.RefInfoButton.Image = CType(resources.GetObject("refInfo.Image"), System.Drawing.Image)
        Me.RefInfoButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.RefInfoButton.Name = "refInfo"
        Me.RefInfoButton.Size = New System.Drawing.Size(52, 22)
        Me.RefInfoButton.Tag = "35992"
        Me.RefInfoButton.Text = "引用"
        '
        '_tb_Button15
        '
        Me.RefInfoSeparator.AutoSize = False
        Me.RefInfoSeparator.Name = "_tb_Button15"
        Me.RefInfoSeparator.Size = New System.Drawing.Size(10, 24)
        '
        'delete
        '
        Me.DeleteButton.Image = CType(resources.GetObject("delete.Image"), System.Drawing.Image)
        Me.DeleteButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.DeleteButton.Name = "delete"
        Me.DeleteButton.Size = New System.Drawing.Size(52, 22)
        Me.DeleteButton.Tag = "35906"
        Me.DeleteButton.Text = "删除"
        '
        '_tb_Button17
        '
        Me.DeleteSeparator.AutoSize = False
        Me.DeleteSeparator.Name = "_tb_Button17"
        Me.DeleteSeparator.Size = New System.Drawing.Size(10, 24)
        '
        'create
        '
        Me.CreateButton.Image = CType(resources.GetObject("create.Image"), System.Drawing.Image)
        Me.CreateButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.CreateButton.Name = "create"
        Me.CreateButton.Size = New System.Drawing.Size(52, 22)
        Me.CreateButton.Tag = "35907"
        Me.CreateButton.Text = "创建"
        '
        'unCreate
        '
        Me.UnCreateButton.Image = CType(resources.GetObject("unCreate.Image"), System.Drawing.Image)
        Me.UnCreateButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UnCreateButton.Name = "unCreate"
        Me.UnCreateButton.Size = New System.Drawing.Size(76, 22)
        Me.UnCreateButton.Tag = "35763"
        Me.UnCreateButton.Text = "取消创建"
        '
        '_tb_Button19
        '
        Me.CreateSeparator.AutoSize = False
        Me.CreateSeparator.Name = "_tb_Button19"
        Me.CreateSeparator.Size = New System.Drawing.Size(10, 24)
        '
        'save
        '
        Me.SaveButton.Image = CType(resources.GetObject("save.Image"), System.Drawing.Image)
        Me.SaveButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveButton.Name = "save"
        Me.SaveButton.Size = New System.Drawing.Size(52, 22)
        Me.SaveButton.Tag = "35908"
        Me.SaveButton.Text = "保存"
        '
        '_tb_Button21
        '
        Me.AttachSeparator.Name = "_tb_Button21"
        Me.AttachSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'attch
        '
        Me.AttachFieldDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddComputeFieldItem, Me.AddJoinFieldItem})
        Me.AttachFieldDropDown.Image = CType(resources.GetObject("attch.Image"), System.Drawing.Image)
        Me.AttachFieldDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AttachFieldDropDown.Name = "attch"
        Me.AttachFieldDropDown.Size = New System.Drawing.Size(85, 22)
        Me.AttachFieldDropDown.Tag = "21334"
        Me.AttachFieldDropDown.Text = "附加字段"
        '
        'btnAddComputeFld
        '
        Me.AddComputeFieldItem.Name = "btnAddComputeFld"
        Me.AddComputeFieldItem.Size = New System.Drawing.Size(124, 22)
        Me.AddComputeFieldItem.Tag = "21335"
        Me.AddComputeFieldItem.Text = "计算字段"
        '
        'btnAddJoinFld
        '
        Me.AddJoinFieldItem.Name = "btnAddJoinFld"
        Me.AddJoinFieldItem.Size = New System.Drawing.Size(124, 22)
        Me.AddJoinFieldItem.Tag = "21336"
        Me.AddJoinFieldItem.Text = "引用字段"
        '
        'tabs
        '
        Me.MainTabs.Alignment = System.Windows.Forms.TabAlignment.Right
        Me.MainTabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MainTabs.Controls.Add(Me.TabPage0)
        Me.MainTabs.Controls.Add(Me.FieldsTab)
        Me.MainTabs.Controls.Add(Me.TablesTab)
        Me.MainTabs.Controls.Add(Me.GroupTab)
        Me.MainTabs.Controls.Add(Me.OrderTab)
        Me.MainTabs.ItemSize = New System.Drawing.Size(42, 18)
        Me.MainTabs.Location = New System.Drawing.Point(-3, 26)
        Me.MainTabs.Multiline = True
        Me.MainTabs.Name = "tabs"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(811, 579)
        Me.MainTabs.TabIndex = 3
        '
        '_tabs_TabPage0
        '
        Me.TabPage0.BackColor = System.Drawing.SystemColors.Window
        Me.TabPage0.Controls.Add(Me.StatisticGroup)
        Me.TabPage0.Controls.Add(Me.RequiredGroup)
        Me.TabPage0.Controls.Add(Me.TableNameTextBox)
        Me.TabPage0.Controls.Add(Me.CreatedCheckBox)
        Me.TabPage0.Controls.Add(Me.Frame3)
        Me.TabPage0.Controls.Add(Me.Frame2)
        Me.TabPage0.Controls.Add(Me.Label1)
        Me.TabPage0.Location = New System.Drawing.Point(4, 4)
        Me.TabPage0.Name = "_tabs_TabPage0"
        Me.TabPage0.Size = New System.Drawing.Size(785, 571)
        Me.TabPage0.TabIndex = 0
        Me.TabPage0.Tag = "R35909"
        Me.TabPage0.Text = "35909"
        '
        'grp
        '
        Me.StatisticGroup.Controls.Add(Me.AverageCheck)
        Me.StatisticGroup.Controls.Add(Me.SumCheck)
        Me.StatisticGroup.Controls.Add(Me.StatisticBelowRadio)
        Me.StatisticGroup.Controls.Add(Me.StatisticAboveRadio)
        Me.StatisticGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.StatisticGroup.Location = New System.Drawing.Point(483, 82)
        Me.StatisticGroup.Name = "grp"
        Me.StatisticGroup.Size = New System.Drawing.Size(278, 148)
        Me.StatisticGroup.TabIndex = 52
        Me.StatisticGroup.TabStop = False
        Me.StatisticGroup.Tag = "21330"
        Me.StatisticGroup.Text = "统计显示位置"
        '
        'chkAverage
        '
        Me.AverageCheck.BackColor = System.Drawing.Color.Transparent
        Me.AverageCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.AverageCheck.Enabled = False
        Me.AverageCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AverageCheck.Location = New System.Drawing.Point(46, 81)
        Me.AverageCheck.Name = "chkAverage"
        Me.AverageCheck.Size = New System.Drawing.Size(185, 21)
        Me.AverageCheck.TabIndex = 60
        Me.AverageCheck.Tag = "61"
        Me.AverageCheck.Text = "求平均"
        Me.AverageCheck.UseSelectable = True
        '
        'chkSum
        '
        Me.SumCheck.BackColor = System.Drawing.Color.Transparent
        Me.SumCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.SumCheck.Enabled = False
        Me.SumCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SumCheck.Location = New System.Drawing.Point(46, 58)
        Me.SumCheck.Name = "chkSum"
        Me.SumCheck.Size = New System.Drawing.Size(185, 21)
        Me.SumCheck.TabIndex = 60
        Me.SumCheck.Tag = "60"
        Me.SumCheck.Text = "求和"
        Me.SumCheck.UseSelectable = True
        '
        'rdoStatisticBelow
        '
        Me.StatisticBelowRadio.BackColor = System.Drawing.Color.Transparent
        Me.StatisticBelowRadio.Checked = True
        Me.StatisticBelowRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatisticBelowRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatisticBelowRadio.Location = New System.Drawing.Point(24, 108)
        Me.StatisticBelowRadio.Name = "rdoStatisticBelow"
        Me.StatisticBelowRadio.Size = New System.Drawing.Size(113, 23)
        Me.StatisticBelowRadio.TabIndex = 59
        Me.StatisticBelowRadio.TabStop = True
        Me.StatisticBelowRadio.Tag = "21331"
        Me.StatisticBelowRadio.Text = "表格下方"
        Me.StatisticBelowRadio.UseSelectable = True
        '
        'rdoStatisticAbove
        '
        Me.StatisticAboveRadio.BackColor = System.Drawing.Color.Transparent
        Me.StatisticAboveRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.StatisticAboveRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatisticAboveRadio.Location = New System.Drawing.Point(24, 29)
        Me.StatisticAboveRadio.Name = "rdoStatisticAbove"
        Me.StatisticAboveRadio.Size = New System.Drawing.Size(113, 23)
        Me.StatisticAboveRadio.TabIndex = 59
        Me.StatisticAboveRadio.TabStop = True
        Me.StatisticAboveRadio.Tag = "21332"
        Me.StatisticAboveRadio.Text = "表格上方"
        Me.StatisticAboveRadio.UseSelectable = True
        '
        'frmRequired
        '
        Me.RequiredGroup.Controls.Add(Me.NotSaveEmptyValCheck)
        Me.RequiredGroup.Controls.Add(Me.RequiredCheck)
        Me.RequiredGroup.Controls.Add(Me.RequiredHintLabel)
        Me.RequiredGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RequiredGroup.Location = New System.Drawing.Point(28, 450)
        Me.RequiredGroup.Name = "frmRequired"
        Me.RequiredGroup.Size = New System.Drawing.Size(449, 106)
        Me.RequiredGroup.TabIndex = 51
        Me.RequiredGroup.TabStop = False
        Me.RequiredGroup.Tag = "21302"
        Me.RequiredGroup.Text = "填报设置"
        '
        'chkNotSaveEmptyVal
        '
        Me.NotSaveEmptyValCheck.AutoSize = True
        Me.NotSaveEmptyValCheck.Location = New System.Drawing.Point(26, 75)
        Me.NotSaveEmptyValCheck.Name = "chkNotSaveEmptyVal"
        Me.NotSaveEmptyValCheck.Size = New System.Drawing.Size(84, 17)
        Me.NotSaveEmptyValCheck.TabIndex = 1
        Me.NotSaveEmptyValCheck.Tag = "21339"
        Me.NotSaveEmptyValCheck.Text = "不保存空值"
        Me.NotSaveEmptyValCheck.UseSelectable = True
        '
        'chkRequired
        '
        Me.RequiredCheck.AutoSize = True
        Me.RequiredCheck.Location = New System.Drawing.Point(26, 31)
        Me.RequiredCheck.Name = "chkRequired"
        Me.RequiredCheck.Size = New System.Drawing.Size(48, 17)
        Me.RequiredCheck.TabIndex = 1
        Me.RequiredCheck.Tag = "35966"
        Me.RequiredCheck.Text = "必填"
        Me.RequiredCheck.UseSelectable = True
        '
        'Label5
        '
        Me.RequiredHintLabel.AutoSize = True
        Me.RequiredHintLabel.FontSize = MetroFramework.MetroLabelSize.Small
        Me.RequiredHintLabel.Location = New System.Drawing.Point(39, 51)
        Me.RequiredHintLabel.Name = "Label5"
        Me.RequiredHintLabel.Size = New System.Drawing.Size(224, 17)
        Me.RequiredHintLabel.TabIndex = 0
        Me.RequiredHintLabel.Tag = "21303"
        Me.RequiredHintLabel.Text = "要求填报时至少输入一行，否则不能保存"
        '
        'txtTableName
        '
        '
        '
        '
        Me.TableNameTextBox.CustomButton.Image = Nothing
        Me.TableNameTextBox.CustomButton.Location = New System.Drawing.Point(247, 1)
        Me.TableNameTextBox.CustomButton.Name = ""
        Me.TableNameTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.TableNameTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.TableNameTextBox.CustomButton.TabIndex = 1
        Me.TableNameTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.TableNameTextBox.CustomButton.UseSelectable = True
        Me.TableNameTextBox.CustomButton.Visible = False
        Me.TableNameTextBox.Lines = New String(-1) {}
        Me.TableNameTextBox.Location = New System.Drawing.Point(145, 44)
        Me.TableNameTextBox.MaxLength = 32767
        Me.TableNameTextBox.Name = "txtTableName"
        Me.TableNameTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TableNameTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.TableNameTextBox.SelectedText = ""
        Me.TableNameTextBox.SelectionLength = 0
        Me.TableNameTextBox.SelectionStart = 0
        Me.TableNameTextBox.ShortcutsEnabled = True
        Me.TableNameTextBox.Size = New System.Drawing.Size(271, 25)
        Me.TableNameTextBox.TabIndex = 50
        Me.TableNameTextBox.UseSelectable = True
        Me.TableNameTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.TableNameTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.TableNameTextBox.WordWrap = True
        '
        'chkCreated
        '
        Me.CreatedCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.CreatedCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.CreatedCheckBox.Enabled = False
        Me.CreatedCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CreatedCheckBox.Location = New System.Drawing.Point(422, 47)
        Me.CreatedCheckBox.Name = "chkCreated"
        Me.CreatedCheckBox.Size = New System.Drawing.Size(112, 21)
        Me.CreatedCheckBox.TabIndex = 44
        Me.CreatedCheckBox.Tag = "35915"
        Me.CreatedCheckBox.Text = "已创建 35915"
        Me.CreatedCheckBox.UseSelectable = True
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.SheetCombo)
        Me.Frame3.Controls.Add(Me.StyleComboBox)
        Me.Frame3.Controls.Add(Me.ExtDownCheckBox)
        Me.Frame3.Controls.Add(Me.ExtRightCheckBox)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(28, 82)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(449, 148)
        Me.Frame3.TabIndex = 38
        Me.Frame3.TabStop = False
        Me.Frame3.Tag = "35916"
        Me.Frame3.Text = "布局 35916"
        '
        'cboSheetName
        '
        Me.SheetCombo.BackColor = System.Drawing.SystemColors.Control
        Me.SheetCombo.DisplayMember = "text"
        Me.SheetCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SheetCombo.ItemData = Nothing
        Me.SheetCombo.ItemHeight = 22
        Me.SheetCombo.Location = New System.Drawing.Point(117, 24)
        Me.SheetCombo.Name = "cboSheetName"
        Me.SheetCombo.Size = New System.Drawing.Size(271, 28)
        Me.SheetCombo.TabIndex = 52
        Me.SheetCombo.UseSelectable = True
        Me.SheetCombo.ValueMember = "item"
        '
        'cboStyle
        '
        Me.StyleComboBox.BackColor = System.Drawing.SystemColors.Control
        Me.StyleComboBox.DisplayMember = "text"
        Me.StyleComboBox.Enabled = False
        Me.StyleComboBox.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.StyleComboBox.ItemData = Nothing
        Me.StyleComboBox.ItemHeight = 22
        Me.StyleComboBox.Location = New System.Drawing.Point(117, 58)
        Me.StyleComboBox.Name = "cboStyle"
        Me.StyleComboBox.Size = New System.Drawing.Size(271, 28)
        Me.StyleComboBox.TabIndex = 41
        Me.StyleComboBox.UseSelectable = True
        Me.StyleComboBox.ValueMember = "item"
        '
        'chkExtDown
        '
        Me.ExtDownCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.ExtDownCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExtDownCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtDownCheckBox.Location = New System.Drawing.Point(117, 92)
        Me.ExtDownCheckBox.Name = "chkExtDown"
        Me.ExtDownCheckBox.Size = New System.Drawing.Size(185, 21)
        Me.ExtDownCheckBox.TabIndex = 40
        Me.ExtDownCheckBox.Tag = "35919"
        Me.ExtDownCheckBox.Text = "可向下扩展 35919"
        Me.ExtDownCheckBox.UseSelectable = True
        '
        'chkExtRight
        '
        Me.ExtRightCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.ExtRightCheckBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExtRightCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtRightCheckBox.Location = New System.Drawing.Point(117, 119)
        Me.ExtRightCheckBox.Name = "chkExtRight"
        Me.ExtRightCheckBox.Size = New System.Drawing.Size(193, 21)
        Me.ExtRightCheckBox.TabIndex = 39
        Me.ExtRightCheckBox.Tag = "35920"
        Me.ExtRightCheckBox.Text = "可向右扩展 35920"
        Me.ExtRightCheckBox.UseSelectable = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 20)
        Me.Label2.TabIndex = 43
        Me.Label2.Tag = "35917"
        Me.Label2.Text = "所在工作表： 35917"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 20)
        Me.Label3.TabIndex = 42
        Me.Label3.Tag = "35918"
        Me.Label3.Text = "样式： 35918"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.LabelColorBox)
        Me.Frame2.Controls.Add(Me.LabelColorLabel)
        Me.Frame2.Controls.Add(Me.CrossShowTypeGroup)
        Me.Frame2.Controls.Add(Me.HiddenRadio)
        Me.Frame2.Controls.Add(Me.VisibleRadio)
        Me.Frame2.Controls.Add(Me.AliasTextBox)
        Me.Frame2.Controls.Add(Me.AliasLabel)
        Me.Frame2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(28, 236)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(449, 208)
        Me.Frame2.TabIndex = 37
        Me.Frame2.TabStop = False
        Me.Frame2.Tag = "35921"
        Me.Frame2.Text = "我的工作台显示 35921"
        '
        'txtLabelColor
        '
        Me.LabelColorBox.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.LabelColorBox.CustomButton.Image = Nothing
        Me.LabelColorBox.CustomButton.Location = New System.Drawing.Point(247, 1)
        Me.LabelColorBox.CustomButton.Name = ""
        Me.LabelColorBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.LabelColorBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.LabelColorBox.CustomButton.TabIndex = 1
        Me.LabelColorBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.LabelColorBox.CustomButton.UseSelectable = True
        Me.LabelColorBox.CustomButton.Visible = False
        Me.LabelColorBox.Lines = New String(-1) {}
        Me.LabelColorBox.Location = New System.Drawing.Point(117, 111)
        Me.LabelColorBox.MaxLength = 32767
        Me.LabelColorBox.Name = "txtLabelColor"
        Me.LabelColorBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelColorBox.ReadOnly = True
        Me.LabelColorBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.LabelColorBox.SelectedText = ""
        Me.LabelColorBox.SelectionLength = 0
        Me.LabelColorBox.SelectionStart = 0
        Me.LabelColorBox.ShortcutsEnabled = True
        Me.LabelColorBox.Size = New System.Drawing.Size(271, 25)
        Me.LabelColorBox.TabIndex = 63
        Me.LabelColorBox.UseCustomBackColor = True
        Me.LabelColorBox.UseSelectable = True
        Me.LabelColorBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.LabelColorBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.LabelColorBox.WordWrap = True
        '
        'MetroLabel1
        '
        Me.LabelColorLabel.AutoSize = True
        Me.LabelColorLabel.BackColor = System.Drawing.Color.Transparent
        Me.LabelColorLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelColorLabel.Location = New System.Drawing.Point(39, 113)
        Me.LabelColorLabel.Name = "MetroLabel1"
        Me.LabelColorLabel.Size = New System.Drawing.Size(79, 20)
        Me.LabelColorLabel.TabIndex = 62
        Me.LabelColorLabel.Tag = "21333"
        Me.LabelColorLabel.Text = "标签颜色："
        '
        'grpShowType
        '
        Me.CrossShowTypeGroup.Controls.Add(Me.ByRowColRadio)
        Me.CrossShowTypeGroup.Controls.Add(Me.ByDataCountRadio)
        Me.CrossShowTypeGroup.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CrossShowTypeGroup.Location = New System.Drawing.Point(34, 145)
        Me.CrossShowTypeGroup.Name = "grpShowType"
        Me.CrossShowTypeGroup.Size = New System.Drawing.Size(354, 47)
        Me.CrossShowTypeGroup.TabIndex = 52
        Me.CrossShowTypeGroup.TabStop = False
        Me.CrossShowTypeGroup.Tag = "21327"
        Me.CrossShowTypeGroup.Text = "交叉表显示方式"
        '
        'rdoByRowCol
        '
        Me.ByRowColRadio.BackColor = System.Drawing.Color.Transparent
        Me.ByRowColRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.ByRowColRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ByRowColRadio.Location = New System.Drawing.Point(211, 18)
        Me.ByRowColRadio.Name = "rdoByRowCol"
        Me.ByRowColRadio.Size = New System.Drawing.Size(113, 23)
        Me.ByRowColRadio.TabIndex = 59
        Me.ByRowColRadio.TabStop = True
        Me.ByRowColRadio.Tag = "21329"
        Me.ByRowColRadio.Text = "按行列"
        Me.ByRowColRadio.UseSelectable = True
        '
        'rdoByDataCount
        '
        Me.ByDataCountRadio.BackColor = System.Drawing.Color.Transparent
        Me.ByDataCountRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.ByDataCountRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ByDataCountRadio.Location = New System.Drawing.Point(83, 18)
        Me.ByDataCountRadio.Name = "rdoByDataCount"
        Me.ByDataCountRadio.Size = New System.Drawing.Size(113, 23)
        Me.ByDataCountRadio.TabIndex = 59
        Me.ByDataCountRadio.TabStop = True
        Me.ByDataCountRadio.Tag = "21328"
        Me.ByDataCountRadio.Text = "按数据条数"
        Me.ByDataCountRadio.UseSelectable = True
        '
        'optHidden
        '
        Me.HiddenRadio.BackColor = System.Drawing.Color.Transparent
        Me.HiddenRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.HiddenRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HiddenRadio.Location = New System.Drawing.Point(24, 28)
        Me.HiddenRadio.Name = "optHidden"
        Me.HiddenRadio.Size = New System.Drawing.Size(113, 23)
        Me.HiddenRadio.TabIndex = 59
        Me.HiddenRadio.TabStop = True
        Me.HiddenRadio.Tag = "35922"
        Me.HiddenRadio.Text = "隐藏 35922"
        Me.HiddenRadio.UseSelectable = True
        '
        'optVisible
        '
        Me.VisibleRadio.BackColor = System.Drawing.Color.Transparent
        Me.VisibleRadio.Cursor = System.Windows.Forms.Cursors.Default
        Me.VisibleRadio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VisibleRadio.Location = New System.Drawing.Point(24, 49)
        Me.VisibleRadio.Name = "optVisible"
        Me.VisibleRadio.Size = New System.Drawing.Size(121, 24)
        Me.VisibleRadio.TabIndex = 58
        Me.VisibleRadio.TabStop = True
        Me.VisibleRadio.Tag = "35923"
        Me.VisibleRadio.Text = "显示 35923"
        Me.VisibleRadio.UseSelectable = True
        '
        'txtAlias
        '
        '
        '
        '
        Me.AliasTextBox.CustomButton.Image = Nothing
        Me.AliasTextBox.CustomButton.Location = New System.Drawing.Point(247, 1)
        Me.AliasTextBox.CustomButton.Name = ""
        Me.AliasTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.AliasTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.AliasTextBox.CustomButton.TabIndex = 1
        Me.AliasTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.AliasTextBox.CustomButton.UseSelectable = True
        Me.AliasTextBox.CustomButton.Visible = False
        Me.AliasTextBox.Lines = New String(-1) {}
        Me.AliasTextBox.Location = New System.Drawing.Point(117, 78)
        Me.AliasTextBox.MaxLength = 32767
        Me.AliasTextBox.Name = "txtAlias"
        Me.AliasTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AliasTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.AliasTextBox.SelectedText = ""
        Me.AliasTextBox.SelectionLength = 0
        Me.AliasTextBox.SelectionStart = 0
        Me.AliasTextBox.ShortcutsEnabled = True
        Me.AliasTextBox.Size = New System.Drawing.Size(271, 25)
        Me.AliasTextBox.TabIndex = 60
        Me.AliasTextBox.UseSelectable = True
        Me.AliasTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.AliasTextBox.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.AliasTextBox.WordWrap = True
        '
        'Label4
        '
        Me.AliasLabel.AutoSize = True
        Me.AliasLabel.BackColor = System.Drawing.Color.Transparent
        Me.AliasLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AliasLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AliasLabel.Location = New System.Drawing.Point(39, 80)
        Me.AliasLabel.Name = "Label4"
        Me.AliasLabel.Size = New System.Drawing.Size(123, 20)
        Me.AliasLabel.TabIndex = 61
        Me.AliasLabel.Tag = "35924"
        Me.AliasLabel.Text = "显示别名： 35924"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(26, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 20)
        Me.Label1.TabIndex = 45
        Me.Label1.Tag = "35914"
        Me.Label1.Text = "数据表名称： 35914"
        '
        '_tabs_TabPage1
        '
        Me.FieldsTab.BackColor = System.Drawing.SystemColors.Window
        Me.FieldsTab.Controls.Add(Me.MultiSelectCheck)
        Me.FieldsTab.Controls.Add(Me.FieldSearchBox)
        Me.FieldsTab.Controls.Add(Me.TableNameLabel)
        Me.FieldsTab.Controls.Add(Me.FieldGrid)
        Me.FieldsTab.Location = New System.Drawing.Point(4, 4)
        Me.FieldsTab.Name = "_tabs_TabPage1"
        Me.FieldsTab.Size = New System.Drawing.Size(785, 571)
        Me.FieldsTab.TabIndex = 1
        Me.FieldsTab.Tag = "R35910"
        Me.FieldsTab.Text = "35910"
        '
        'chkMultiSelect
        '
        Me.MultiSelectCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MultiSelectCheck.AutoSize = True
        Me.MultiSelectCheck.Location = New System.Drawing.Point(315, 13)
        Me.MultiSelectCheck.Name = "chkMultiSelect"
        Me.MultiSelectCheck.Size = New System.Drawing.Size(99, 17)
        Me.MultiSelectCheck.TabIndex = 54
        Me.MultiSelectCheck.Tag = "21319"
        Me.MultiSelectCheck.Text = "可多选 21319"
        Me.MultiSelectCheck.UseSelectable = True
        '
        'SearchBoxFlds
        '
        Me.FieldSearchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FieldSearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.FieldSearchBox.BackColor = System.Drawing.SystemColors.Control
        Me.FieldSearchBox.CanCollopse = False
        Me.FieldSearchBox.CanUpDownWhenNoResult = False
        Me.FieldSearchBox.CircularSearch = True
        Me.FieldSearchBox.Collopsed = False
        Me.FieldSearchBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.FieldSearchBox.Grid = Nothing
        Me.FieldSearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FieldSearchBox.Location = New System.Drawing.Point(456, 11)
        Me.FieldSearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.FieldSearchBox.Name = "SearchBoxFlds"
        Me.FieldSearchBox.SearchTxtContent = ""
        Me.FieldSearchBox.SelectedIndex = 1
        Me.FieldSearchBox.Size = New System.Drawing.Size(326, 21)
        Me.FieldSearchBox.TabIndex = 53
        '
        'lblTabName
        '
        Me.TableNameLabel.AutoSize = True
        Me.TableNameLabel.BackColor = System.Drawing.Color.Transparent
        Me.TableNameLabel.Location = New System.Drawing.Point(10, 12)
        Me.TableNameLabel.Name = "lblTabName"
        Me.TableNameLabel.Size = New System.Drawing.Size(45, 20)
        Me.TableNameLabel.TabIndex = 52
        Me.TableNameLabel.Text = "Label"
        '
        'grdFld
        '
        Me.FieldGrid.AllowDrop = True
        Me.FieldGrid.AllowUserToAddRows = False
        Me.FieldGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.FieldGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.FieldGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FieldGrid.AutoSort = True
        Me.FieldGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.FieldGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FieldGrid.CanPaste2Popup = False
        Me.FieldGrid.ChkMultiSelect = False
        Me.FieldGrid.ClickCellToChecked = True
        Me.FieldGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.FieldGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.FieldGrid.ColumnHeadersHeight = 30
        Me.FieldGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FieldGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.FieldGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.FieldGrid.GridColor = System.Drawing.SystemColors.Control
        Me.FieldGrid.ImageValue = Nothing
        Me.FieldGrid.Location = New System.Drawing.Point(0, 35)
        Me.FieldGrid.MultiSelectChecked = False
        Me.FieldGrid.Name = "grdFld"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.FieldGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.FieldGrid.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.FieldGrid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.FieldGrid.RowTemplate.Height = 23
        Me.FieldGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FieldGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FieldGrid.Size = New System.Drawing.Size(782, 533)
        Me.FieldGrid.TabIndex = 47
        Me.FieldGrid.Value = Nothing
        Me.FieldGrid.ValueIsIcon = False
        '
        '_tabs_TabPage2
        '
        Me.TablesTab.BackColor = System.Drawing.SystemColors.Window
        Me.TablesTab.Controls.Add(Me.TableSearchBox)
        Me.TablesTab.Controls.Add(Me.AllTablesLabel)
        Me.TablesTab.Controls.Add(Me.TableGrid)
        Me.TablesTab.Location = New System.Drawing.Point(4, 4)
        Me.TablesTab.Name = "_tabs_TabPage2"
        Me.TablesTab.Size = New System.Drawing.Size(785, 571)
        Me.TablesTab.TabIndex = 2
        Me.TablesTab.Tag = "R35911"
        Me.TablesTab.Text = "35911"
        '
        'SearchBoxTables
        '
        Me.TableSearchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableSearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.TableSearchBox.BackColor = System.Drawing.SystemColors.Control
        Me.TableSearchBox.CanCollopse = False
        Me.TableSearchBox.CanUpDownWhenNoResult = False
        Me.TableSearchBox.CircularSearch = True
        Me.TableSearchBox.Collopsed = False
        Me.TableSearchBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.TableSearchBox.Grid = Nothing
        Me.TableSearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TableSearchBox.Location = New System.Drawing.Point(477, 14)
        Me.TableSearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.TableSearchBox.Name = "SearchBoxTables"
        Me.TableSearchBox.SearchTxtContent = ""
        Me.TableSearchBox.SelectedIndex = 1
        Me.TableSearchBox.Size = New System.Drawing.Size(305, 21)
        Me.TableSearchBox.TabIndex = 6
        '
        'Label21
        '
        Me.AllTablesLabel.AutoSize = True
        Me.AllTablesLabel.BackColor = System.Drawing.Color.Transparent
        Me.AllTablesLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.AllTablesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AllTablesLabel.Location = New System.Drawing.Point(10, 13)
        Me.AllTablesLabel.Name = "Label21"
        Me.AllTablesLabel.Size = New System.Drawing.Size(133, 20)
        Me.AllTablesLabel.TabIndex = 5
        Me.AllTablesLabel.Tag = "35928"
        Me.AllTablesLabel.Text = "全部数据表：35928"
        '
        'grdTable
        '
        Me.TableGrid.AllowUserToAddRows = False
        Me.TableGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.TableGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.TableGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableGrid.AutoSort = True
        Me.TableGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.TableGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TableGrid.CanPaste2Popup = False
        Me.TableGrid.ChkMultiSelect = False
        Me.TableGrid.ClickCellToChecked = True
        Me.TableGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.TableGrid.ColumnHeadersHeight = 30
        Me.TableGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TableGrid.DefaultCellStyle = DataGridViewCellStyle8
        Me.TableGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.TableGrid.GridColor = System.Drawing.SystemColors.Control
        Me.TableGrid.ImageValue = Nothing
        Me.TableGrid.Location = New System.Drawing.Point(0, 38)
        Me.TableGrid.MultiSelectChecked = False
        Me.TableGrid.Name = "grdTable"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.TableGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.TableGrid.RowHeadersWidth = 30
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        Me.TableGrid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.TableGrid.RowTemplate.Height = 23
        Me.TableGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TableGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TableGrid.Size = New System.Drawing.Size(782, 530)
        Me.TableGrid.TabIndex = 4
        Me.TableGrid.Value = Nothing
        Me.TableGrid.ValueIsIcon = False
        '
        '_tabs_TabPage3
        '
        Me.GroupTab.BackColor = System.Drawing.SystemColors.Window
        Me.GroupTab.Controls.Add(Me.GroupPanel)
        Me.GroupTab.Location = New System.Drawing.Point(4, 4)
        Me.GroupTab.Name = "_tabs_TabPage3"
        Me.GroupTab.Size = New System.Drawing.Size(785, 571)
        Me.GroupTab.TabIndex = 3
        Me.GroupTab.Tag = "R35912"
        Me.GroupTab.Text = "35912"
        '
        '_fraTab_3
        '
        Me.GroupPanel.BackColor = System.Drawing.Color.Transparent
        Me.GroupPanel.Controls.Add(Me.MoveDownButton)
        Me.GroupPanel.Controls.Add(Me.MoveUpButton)
        Me.GroupPanel.Controls.Add(Me.RemoveRowButton)
        Me.GroupPanel.Controls.Add(Me.AddRowButton)
        Me.GroupPanel.Controls.Add(Me.GroupGrid)
        Me.GroupPanel.Controls.Add(Me.Divider2)
        Me.GroupPanel.Controls.Add(Me.GroupIcon)
        Me.GroupPanel.Controls.Add(Me.GroupCaption)
        Me.GroupPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.GroupPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupPanel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupPanel.Location = New System.Drawing.Point(0, 0)
        Me.GroupPanel.Name = "_fraTab_3"
        Me.GroupPanel.Size = New System.Drawing.Size(785, 571)
        Me.GroupPanel.TabIndex = 8
        '
        'btnDown
        '
        Me.MoveDownButton.Location = New System.Drawing.Point(491, 163)
        Me.MoveDownButton.Name = "btnDown"
        Me.MoveDownButton.Size = New System.Drawing.Size(75, 25)
        Me.MoveDownButton.TabIndex = 40
        Me.MoveDownButton.Tag = "24706"
        Me.MoveDownButton.Text = "下移"
        Me.MoveDownButton.UseSelectable = True
        '
        'btnUp
        '
        Me.MoveUpButton.Location = New System.Drawing.Point(491, 132)
        Me.MoveUpButton.Name = "btnUp"
        Me.MoveUpButton.Size = New System.Drawing.Size(75, 25)
        Me.MoveUpButton.TabIndex = 40
        Me.MoveUpButton.Tag = "24705"
        Me.MoveUpButton.Text = "上移"
        Me.MoveUpButton.UseSelectable = True
        '
        'btnRemove
        '
        Me.RemoveRowButton.Location = New System.Drawing.Point(491, 101)
        Me.RemoveRowButton.Name = "btnRemove"
        Me.RemoveRowButton.Size = New System.Drawing.Size(75, 25)
        Me.RemoveRowButton.TabIndex = 40
        Me.RemoveRowButton.Tag = "24704"
        Me.RemoveRowButton.Text = "删除"
        Me.RemoveRowButton.UseSelectable = True
        '
        'btnAdd
        '
        Me.AddRowButton.Location = New System.Drawing.Point(491, 70)
        Me.AddRowButton.Name = "btnAdd"
        Me.AddRowButton.Size = New System.Drawing.Size(75, 25)
        Me.AddRowButton.TabIndex = 39
        Me.AddRowButton.Tag = "24703"
        Me.AddRowButton.Text = "增加"
        Me.AddRowButton.UseSelectable = True
        '
        'grdGrp
        '
        Me.GroupGrid.AllowUserToAddRows = False
        Me.GroupGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.GroupGrid.AutoSort = True
        Me.GroupGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.GroupGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GroupGrid.CanPaste2Popup = False
        Me.GroupGrid.ChkMultiSelect = False
        Me.GroupGrid.ClickCellToChecked = True
        Me.GroupGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.GroupGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.GroupGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GroupGrid.DefaultCellStyle = DataGridViewCellStyle13
        Me.GroupGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GroupGrid.GridColor = System.Drawing.SystemColors.Control
        Me.GroupGrid.ImageValue = Nothing
        Me.GroupGrid.Location = New System.Drawing.Point(18, 70)
        Me.GroupGrid.MultiSelect = False
        Me.GroupGrid.MultiSelectChecked = False
        Me.GroupGrid.Name = "grdGrp"
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.GroupGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.GroupGrid.RowHeadersWidth = 30
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        Me.GroupGrid.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.GroupGrid.RowTemplate.Height = 23
        Me.GroupGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GroupGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GroupGrid.Size = New System.Drawing.Size(467, 485)
        Me.GroupGrid.TabIndex = 38
        Me.GroupGrid.Value = Nothing
        Me.GroupGrid.ValueIsIcon = False
        '
        'Line2
        '
        Me.Divider2.BackColor = System.Drawing.SystemColors.WindowText
        Me.Divider2.Location = New System.Drawing.Point(16, 52)
        Me.Divider2.Name = "Line2"
        Me.Divider2.Size = New System.Drawing.Size(468, 1)
        Me.Divider2.TabIndex = 36
        '
        '_Image1_1
        '
        Me.GroupIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.GroupIcon.Image = CType(resources.GetObject("_Image1_1.Image"), System.Drawing.Image)
        Me.GroupIcon.Location = New System.Drawing.Point(20, 20)
        Me.GroupIcon.Name = "_Image1_1"
        Me.GroupIcon.Size = New System.Drawing.Size(16, 16)
        Me.GroupIcon.TabIndex = 37
        Me.GroupIcon.TabStop = False
        '
        '_Label8_1
        '
        Me.GroupCaption.BackColor = System.Drawing.Color.Transparent
        Me.GroupCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.GroupCaption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupCaption.Location = New System.Drawing.Point(56, 20)
        Me.GroupCaption.Name = "_Label8_1"
        Me.GroupCaption.Size = New System.Drawing.Size(429, 21)
        Me.GroupCaption.TabIndex = 33
        Me.GroupCaption.Tag = "35929"
        Me.GroupCaption.Text = "我的工作台中数据，将按以下字段分组：35929"
        '
        '_tabs_TabPage4
        '
        Me.OrderTab.BackColor = System.Drawing.SystemColors.Window
        Me.OrderTab.Controls.Add(Me.OrderPanel)
        Me.OrderTab.Location = New System.Drawing.Point(4, 4)
        Me.OrderTab.Name = "_tabs_TabPage4"
        Me.OrderTab.Size = New System.Drawing.Size(785, 571)
        Me.OrderTab.TabIndex = 4
        Me.OrderTab.Tag = "R35913"
        Me.OrderTab.Text = "35913"
        '
        '_fraTab_4
        '
        Me.OrderPanel.BackColor = System.Drawing.Color.Transparent
        Me.OrderPanel.Controls.Add(Me.OrderNoCombo1)
        Me.OrderPanel.Controls.Add(Me.OrderTypeCombo1)
        Me.OrderPanel.Controls.Add(Me.OrderNoCombo2)
        Me.OrderPanel.Controls.Add(Me.OrderTypeCombo2)
        Me.OrderPanel.Controls.Add(Me.OrderNoCombo3)
        Me.OrderPanel.Controls.Add(Me.OrderTypeCombo3)
        Me.OrderPanel.Controls.Add(Me.Divider1)
        Me.OrderPanel.Controls.Add(Me.FieldLabel0)
        Me.OrderPanel.Controls.Add(Me.FieldLabel1)
        Me.OrderPanel.Controls.Add(Me.FieldLabel2)
        Me.OrderPanel.Controls.Add(Me.OrderIcon)
        Me.OrderPanel.Controls.Add(Me.OrderCaption)
        Me.OrderPanel.Cursor = System.Windows.Forms.Cursors.Default
        Me.OrderPanel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OrderPanel.Location = New System.Drawing.Point(0, 0)
        Me.OrderPanel.Name = "_fraTab_4"
        Me.OrderPanel.Size = New System.Drawing.Size(785, 571)
        Me.OrderPanel.TabIndex = 9
        '
        '_cboOrdNo_1
        '
        Me.OrderNoCombo1.DisplayMember = "text"
        Me.OrderNoCombo1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OrderNoCombo1.ItemData = Nothing
        Me.OrderNoCombo1.ItemHeight = 22
        Me.OrderNoCombo1.Location = New System.Drawing.Point(130, 68)
        Me.OrderNoCombo1.Name = "_cboOrdNo_1"
        Me.OrderNoCombo1.Size = New System.Drawing.Size(230, 28)
        Me.OrderNoCombo1.TabIndex = 15
        Me.OrderNoCombo1.UseSelectable = True
        Me.OrderNoCombo1.ValueMember = "item"
        '
        '_cboOrdType_1
        '
        Me.OrderTypeCombo1.DisplayMember = "text"
        Me.OrderTypeCombo1.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OrderTypeCombo1.ItemData = Nothing
        Me.OrderTypeCombo1.ItemHeight = 22
        Me.OrderTypeCombo1.Location = New System.Drawing.Point(366, 68)
        Me.OrderTypeCombo1.Name = "_cboOrdType_1"
        Me.OrderTypeCombo1.Size = New System.Drawing.Size(93, 28)
        Me.OrderTypeCombo1.TabIndex = 14
        Me.OrderTypeCombo1.UseSelectable = True
        Me.OrderTypeCombo1.ValueMember = "item"
        '
        '_cboOrdNo_2
        '
        Me.OrderNoCombo2.DisplayMember = "text"
        Me.OrderNoCombo2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OrderNoCombo2.ItemData = Nothing
        Me.OrderNoCombo2.ItemHeight = 22
        Me.OrderNoCombo2.Location = New System.Drawing.Point(130, 102)
        Me.OrderNoCombo2.Name = "_cboOrdNo_2"
        Me.OrderNoCombo2.Size = New System.Drawing.Size(230, 28)
        Me.OrderNoCombo2.TabIndex = 13
        Me.OrderNoCombo2.UseSelectable = True
        Me.OrderNoCombo2.ValueMember = "item"
        '
        '_cboOrdType_2
        '
        Me.OrderTypeCombo2.DisplayMember = "text"
        Me.OrderTypeCombo2.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OrderTypeCombo2.ItemData = Nothing
        Me.OrderTypeCombo2.ItemHeight = 22
        Me.OrderTypeCombo2.Location = New System.Drawing.Point(366, 102)
        Me.OrderTypeCombo2.Name = "_cboOrdType_2"
        Me.OrderTypeCombo2.Size = New System.Drawing.Size(93, 28)
        Me.OrderTypeCombo2.TabIndex = 12
        Me.OrderTypeCombo2.UseSelectable = True
        Me.OrderTypeCombo2.ValueMember = "item"
        '
        '_cboOrdNo_3
        '
        Me.OrderNoCombo3.DisplayMember = "text"
        Me.OrderNoCombo3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OrderNoCombo3.ItemData = Nothing
        Me.OrderNoCombo3.ItemHeight = 22
        Me.OrderNoCombo3.Location = New System.Drawing.Point(130, 136)
        Me.OrderNoCombo3.Name = "_cboOrdNo_3"
        Me.OrderNoCombo3.Size = New System.Drawing.Size(230, 28)
        Me.OrderNoCombo3.TabIndex = 11
        Me.OrderNoCombo3.UseSelectable = True
        Me.OrderNoCombo3.ValueMember = "item"
        '
        '_cboOrdType_3
        '
        Me.OrderTypeCombo3.DisplayMember = "text"
        Me.OrderTypeCombo3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OrderTypeCombo3.ItemData = Nothing
        Me.OrderTypeCombo3.ItemHeight = 22
        Me.OrderTypeCombo3.Location = New System.Drawing.Point(366, 136)
        Me.OrderTypeCombo3.Name = "_cboOrdType_3"
        Me.OrderTypeCombo3.Size = New System.Drawing.Size(93, 28)
        Me.OrderTypeCombo3.TabIndex = 10
        Me.OrderTypeCombo3.UseSelectable = True
        Me.OrderTypeCombo3.ValueMember = "item"
        '
        'Line1
        '
        Me.Divider1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Divider1.Location = New System.Drawing.Point(18, 52)
        Me.Divider1.Name = "Line1"
        Me.Divider1.Size = New System.Drawing.Size(468, 1)
        Me.Divider1.TabIndex = 16
        '
        '_Label7_0
        '
        Me.FieldLabel0.AutoSize = True
        Me.FieldLabel0.BackColor = System.Drawing.Color.Transparent
        Me.FieldLabel0.Cursor = System.Windows.Forms.Cursors.Default
        Me.FieldLabel0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FieldLabel0.Location = New System.Drawing.Point(22, 72)
        Me.FieldLabel0.Name = "_Label7_0"
        Me.FieldLabel0.Size = New System.Drawing.Size(147, 20)
        Me.FieldLabel0.TabIndex = 19
        Me.FieldLabel0.Tag = "35936"
        Me.FieldLabel0.Text = "第一排序字段：35936"
        '
        '_Label7_1
        '
        Me.FieldLabel1.AutoSize = True
        Me.FieldLabel1.BackColor = System.Drawing.Color.Transparent
        Me.FieldLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FieldLabel1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FieldLabel1.Location = New System.Drawing.Point(22, 106)
        Me.FieldLabel1.Name = "_Label7_1"
        Me.FieldLabel1.Size = New System.Drawing.Size(147, 20)
        Me.FieldLabel1.TabIndex = 18
        Me.FieldLabel1.Tag = "35937"
        Me.FieldLabel1.Text = "第二排序字段：35937"
        '
        '_Label7_2
        '
        Me.FieldLabel2.AutoSize = True
        Me.FieldLabel2.BackColor = System.Drawing.Color.Transparent
        Me.FieldLabel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FieldLabel2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FieldLabel2.Location = New System.Drawing.Point(22, 140)
        Me.FieldLabel2.Name = "_Label7_2"
        Me.FieldLabel2.Size = New System.Drawing.Size(147, 20)
        Me.FieldLabel2.TabIndex = 17
        Me.FieldLabel2.Tag = "35938"
        Me.FieldLabel2.Text = "第三排序字段：35938"
        '
        '_Image1_0
        '
        Me.OrderIcon.Cursor = System.Windows.Forms.Cursors.Default
        Me.OrderIcon.Image = CType(resources.GetObject("_Image1_0.Image"), System.Drawing.Image)
        Me.OrderIcon.Location = New System.Drawing.Point(22, 20)
        Me.OrderIcon.Name = "_Image1_0"
        Me.OrderIcon.Size = New System.Drawing.Size(16, 16)
        Me.OrderIcon.TabIndex = 20
        Me.OrderIcon.TabStop = False
        '
        '_Label8_0
        '
        Me.OrderCaption.BackColor = System.Drawing.Color.Transparent
        Me.OrderCaption.Cursor = System.Windows.Forms.Cursors.Default
        Me.OrderCaption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OrderCaption.Location = New System.Drawing.Point(58, 20)
        Me.OrderCaption.Name = "_Label8_0"
        Me.OrderCaption.Size = New System.Drawing.Size(429, 21)
        Me.OrderCaption.TabIndex = 16
        Me.OrderCaption.Tag = "35935"
        Me.OrderCaption.Text = "我的工作台中的数据，将按以下字段排序：35935"
        '
        'tv
        '
        Me.TableTree.ContextMenuStrip = Me.TreeMenu
        Me.TableTree.CreateNewTree = False
        Me.TableTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableTree.ImgTreeList = Me.IconList
        Me.TableTree.Location = New System.Drawing.Point(0, 0)
        Me.TableTree.Name = "tv"
        Me.TableTree.Scrollable = True
        Me.TableTree.SelectedNode = Nothing
        Me.TableTree.Size = New System.Drawing.Size(200, 602)
        Me.TableTree.TabIndex = 0
        '
        'treeMenu
        '
        Me.TreeMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TreeMenuItem0, Me.TreeMenuItem1, Me.TreeMenuItem2, Me.TreeMenuItem3, Me.TreeMenuItem4, Me.TreeMenuItem5, Me.TreeMenuItem6, Me.TreeMenuItem7, Me.TreeMenuItem8, Me.TreeMenuItem9})
        Me.TreeMenu.Name = "treeMenu"
        Me.TreeMenu.Size = New System.Drawing.Size(115, 224)
        '
        'mnuTreePop0
        '
        Me.TreeMenuItem0.Name = "mnuTreePop0"
        Me.TreeMenuItem0.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem0.Text = "pop01"
        '
        'mnuTreePop1
        '
        Me.TreeMenuItem1.Name = "mnuTreePop1"
        Me.TreeMenuItem1.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem1.Text = "pop02"
        '
        'mnuTreePop2
        '
        Me.TreeMenuItem2.Name = "mnuTreePop2"
        Me.TreeMenuItem2.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem2.Text = "pop03"
        '
        'mnuTreePop3
        '
        Me.TreeMenuItem3.Name = "mnuTreePop3"
        Me.TreeMenuItem3.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem3.Text = "pop04"
        '
        'mnuTreePop4
        '
        Me.TreeMenuItem4.Name = "mnuTreePop4"
        Me.TreeMenuItem4.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem4.Text = "pop05"
        '
        'mnuTreePop5
        '
        Me.TreeMenuItem5.Name = "mnuTreePop5"
        Me.TreeMenuItem5.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem5.Text = "pop06"
        '
        'mnuTreePop6
        '
        Me.TreeMenuItem6.Name = "mnuTreePop6"
        Me.TreeMenuItem6.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem6.Text = "pop07"
        '
        'mnuTreePop7
        '
        Me.TreeMenuItem7.Name = "mnuTreePop7"
        Me.TreeMenuItem7.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem7.Text = "pop08"
        '
        'mnuTreePop8
        '
        Me.TreeMenuItem8.Name = "mnuTreePop8"
        Me.TreeMenuItem8.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem8.Text = "pop09"
        '
        'mnuTreePop9
        '
        Me.TreeMenuItem9.Name = "mnuTreePop9"
        Me.TreeMenuItem9.Size = New System.Drawing.Size(114, 22)
        Me.TreeMenuItem9.Text = "pop10"
        '
        'imgTv
        '
        Me.IconList.ImageStream = CType(resources.GetObject("imgTv.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "folder")
        Me.IconList.Images.SetKeyName(1, "table")
        Me.IconList.Images.SetKeyName(2, "field")
        '
        'imlTreeIcons
        '
        Me.TreeIcons.ImageStream = CType(resources.GetObject("imlTreeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeIcons.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeIcons.Images.SetKeyName(0, "folder")
        Me.TreeIcons.Images.SetKeyName(1, "table")
        '
        'Image1
        '
        Me.LogoImage.Location = New System.Drawing.Point(0, 0)
        Me.LogoImage.Name = "Image1"
        Me.LogoImage.Size = New System.Drawing.Size(100, 50)
        Me.LogoImage.TabIndex = 0
        Me.LogoImage.TabStop = False
        '
        'Label7
        '
        Me.HintLabel.Location = New System.Drawing.Point(0, 0)
        Me.HintLabel.Name = "Label7"
        Me.HintLabel.Size = New System.Drawing.Size(100, 23)
        Me.HintLabel.TabIndex = 0
        '
        'Label8
        '
        Me.CountLabel.Location = New System.Drawing.Point(0, 0)
        Me.CountLabel.Name = "Label8"
        Me.CountLabel.Size = New System.Drawing.Size(100, 23)
        Me.CountLabel.TabIndex = 0
        '
        'cboGrpNo
        '
        Me.GroupNoCombo.DisplayMember = "text"
        Me.GroupNoCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupNoCombo.ItemData = Nothing
        Me.GroupNoCombo.Location = New System.Drawing.Point(0, 0)
        Me.GroupNoCombo.Name = "cboGrpNo"
        Me.GroupNoCombo.Size = New System.Drawing.Size(121, 28)
        Me.GroupNoCombo.TabIndex = 0
        Me.GroupNoCombo.UseSelectable = True
        Me.GroupNoCombo.ValueMember = "item"
        '
        'cboGrpOrdType
        '
        Me.GroupOrderTypeCombo.DisplayMember = "text"
        Me.GroupOrderTypeCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.GroupOrderTypeCombo.ItemData = Nothing
        Me.GroupOrderTypeCombo.Location = New System.Drawing.Point(0, 0)
        Me.GroupOrderTypeCombo.Name = "cboGrpOrdType"
        Me.GroupOrderTypeCombo.Size = New System.Drawing.Size(121, 28)
        Me.GroupOrderTypeCombo.TabIndex = 0
        Me.GroupOrderTypeCombo.UseSelectable = True
        Me.GroupOrderTypeCombo.ValueMember = "item"
        '
        'cboOrdNo
        '
        Me.OrderNoCombo.DisplayMember = "text"
        Me.OrderNoCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OrderNoCombo.ItemData = Nothing
        Me.OrderNoCombo.Location = New System.Drawing.Point(0, 0)
        Me.OrderNoCombo.Name = "cboOrdNo"
        Me.OrderNoCombo.Size = New System.Drawing.Size(121, 28)
        Me.OrderNoCombo.TabIndex = 0
        Me.OrderNoCombo.UseSelectable = True
        Me.OrderNoCombo.ValueMember = "item"
        '
        'cboOrdType
        '
        Me.OrderTypeCombo.DisplayMember = "text"
        Me.OrderTypeCombo.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.OrderTypeCombo.ItemData = Nothing
        Me.OrderTypeCombo.Location = New System.Drawing.Point(0, 0)
        Me.OrderTypeCombo.Name = "cboOrdType"
        Me.OrderTypeCombo.Size = New System.Drawing.Size(121, 28)
        Me.OrderTypeCombo.TabIndex = 0
        Me.OrderTypeCombo.UseSelectable = True
        Me.OrderTypeCombo.ValueMember = "item"
        '
        'fraTab
        '
        Me.TabPanel.Location = New System.Drawing.Point(0, 0)
        Me.TabPanel.Name = "fraTab"
        Me.TabPanel.Size = New System.Drawing.Size(200, 100)
        Me.TabPanel.TabIndex = 0
        '
        'mnuTreePop
        '
        Me.TreePopupMenu.Name = "mnuTreePop"
        Me.TreePopupMenu.Size = New System.Drawing.Size(32, 19)
        '
        'MainMenu1
        '
        Me.MenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpMenu, Me.TreeActionMenu})
        Me.MenuBar.Location = New System.Drawing.Point(0, 0)
        Me.MenuBar.Name = "MainMenu1"
        Me.MenuBar.Size = New System.Drawing.Size(161, 25)
        Me.MenuBar.TabIndex = 7
        Me.MenuBar.Visible = False
        '
        'mnuHelp
        '
        Me.HelpMenu.Name = "mnuHelp"
        Me.HelpMenu.Size = New System.Drawing.Size(55, 21)
        Me.HelpMenu.Tag = "R35976"
        Me.HelpMenu.Text = "35976"
        Me.HelpMenu.Visible = False
        '
        'mnuTreeAction
        '
        Me.TreeActionMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TreePopupItem0, Me.TreePopupItem1, Me.TreePopupItem2, Me.TreePopupItem3, Me.TreePopupItem4, Me.TreePopupItem5, Me.TreePopupItem6, Me.TreePopupItem7, Me.TreePopupItem8, Me.TreePopupItem9})
        Me.TreeActionMenu.Name = "mnuTreeAction"
        Me.TreeActionMenu.Size = New System.Drawing.Size(55, 21)
        Me.TreeActionMenu.Tag = "R35985"
        Me.TreeActionMenu.Text = "35985"
        '
        '_mnuTreePop_0
        '
        Me.TreePopupItem0.Name = "_mnuTreePop_0"
        Me.TreePopupItem0.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem0.Text = "pop01"
        '
        '_mnuTreePop_1
        '
        Me.TreePopupItem1.Name = "_mnuTreePop_1"
        Me.TreePopupItem1.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem1.Text = "pop02"
        '
        '_mnuTreePop_2
        '
        Me.TreePopupItem2.Name = "_mnuTreePop_2"
        Me.TreePopupItem2.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem2.Text = "pop03"
        '
        '_mnuTreePop_3
        '
        Me.TreePopupItem3.Name = "_mnuTreePop_3"
        Me.TreePopupItem3.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem3.Text = "pop04"
        '
        '_mnuTreePop_4
        '
        Me.TreePopupItem4.Name = "_mnuTreePop_4"
        Me.TreePopupItem4.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem4.Text = "pop05"
        '
        '_mnuTreePop_5
        '
        Me.TreePopupItem5.Name = "_mnuTreePop_5"
        Me.TreePopupItem5.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem5.Text = "pop06"
        '
        '_mnuTreePop_6
        '
        Me.TreePopupItem6.Name = "_mnuTreePop_6"
        Me.TreePopupItem6.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem6.Text = "pop07"
        '
        '_mnuTreePop_7
        '
        Me.TreePopupItem7.Name = "_mnuTreePop_7"
        Me.TreePopupItem7.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem7.Text = "pop08"
        '
        '_mnuTreePop_8
        '
        Me.TreePopupItem8.Name = "_mnuTreePop_8"
        Me.TreePopupItem8.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem8.Text = "pop09"
        '
        '_mnuTreePop_9
        '
        Me.TreePopupItem9.Name = "_mnuTreePop_9"
        Me.TreePopupItem9.Size = New System.Drawing.Size(114, 22)
        Me.TreePopupItem9.Text = "pop10"
        '
        'SplitContainer1
        '
        Me.MainSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplit.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplit.Location = New System.Drawing.Point(2, 30)
        Me.MainSplit.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.MainSplit.Panel1.Controls.Add(Me.TableTree)
        Me.MainSplit.Panel1.Controls.Add(Me.MenuBar)
        '
        'SplitContainer1.Panel2
        '
        Me.MainSplit.Panel2.Controls.Add(Me.MainTabs)
        Me.MainSplit.Panel2.Controls.Add(Me.MainToolStrip)
        Me.MainSplit.Size = New System.Drawing.Size(990, 602)
        Me.MainSplit.SplitterDistance = 200
        Me.MainSplit.TabIndex = 8
        '
        'frmDgn_Tables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 633)
        Me.Controls.Add(Me.MainSplit)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(11, 22)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmDgn_Tables"
        Me.Padding = New System.Windows.Forms.Padding(2, 30, 1, 1)
        Me.Tag = "35900"
        Me.Text = "管理数据表 35900"
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        Me.MainTabs.ResumeLayout(False)
        Me.TabPage0.ResumeLayout(False)
        Me.TabPage0.PerformLayout()
        Me.StatisticGroup.ResumeLayout(False)
        Me.RequiredGroup.ResumeLayout(False)
        Me.RequiredGroup.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.CrossShowTypeGroup.ResumeLayout(False)
        Me.FieldsTab.ResumeLayout(False)
        Me.FieldsTab.PerformLayout()
        CType(Me.FieldGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TablesTab.ResumeLayout(False)
        Me.TablesTab.PerformLayout()
        CType(Me.TableGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupTab.ResumeLayout(False)
        Me.GroupPanel.ResumeLayout(False)
        CType(Me.GroupGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OrderTab.ResumeLayout(False)
        Me.OrderPanel.ResumeLayout(False)
        Me.OrderPanel.PerformLayout()
        CType(Me.OrderIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TreeMenu.ResumeLayout(False)
        CType(Me.LogoImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuBar.ResumeLayout(False)
        Me.MenuBar.PerformLayout()
        Me.MainSplit.Panel1.ResumeLayout(False)
        Me.MainSplit.Panel1.PerformLayout()
        Me.MainSplit.Panel2.ResumeLayout(False)
        Me.MainSplit.Panel2.PerformLayout()
        CType(Me.MainSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
