Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TreePickerDialog
    Inherits ObtaTor.BaseDialogForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TreePickerDialog))
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.txtSelName = New MetroFramework.Controls.MetroTextBox()
        Me.cmdClear = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.Toolbar = New ControlLibrary.MyToolStrip()
        Me.FindButton = New System.Windows.Forms.ToolStripButton()
        Me.LastButton = New System.Windows.Forms.ToolStripButton()
        Me.NextButton = New System.Windows.Forms.ToolStripButton()
        Me.Separator = New System.Windows.Forms.ToolStripSeparator()
        Me.OperationsButton = New System.Windows.Forms.ToolStripDropDownButton()
        Me.DefaultExpandMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpandAllMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShrinkAllMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeselectAllMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TreeView = New ControlLibrary.MyTree()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Toolbar.SuspendLayout()
        Me.SuspendLayout()
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("imlToolbarIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.IconList.Images.SetKeyName(0, "new")
        Me.IconList.Images.SetKeyName(1, "prop")
        Me.IconList.Images.SetKeyName(2, "delete")
        Me.IconList.Images.SetKeyName(3, "help")
        Me.IconList.Images.SetKeyName(4, "find")
        Me.IconList.Images.SetKeyName(5, "login")
        Me.IconList.Images.SetKeyName(6, "logout")
        Me.IconList.Images.SetKeyName(7, "next")
        Me.IconList.Images.SetKeyName(8, "prev")
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(407, 112)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(77, 25)
        Me.cmdOk.TabIndex = 1
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'txtSelName
        '
        '
        '
        '
        Me.txtSelName.CustomButton.Image = Nothing
        Me.txtSelName.CustomButton.Location = New System.Drawing.Point(341, 1)
        Me.txtSelName.CustomButton.Name = ""
        Me.txtSelName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtSelName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtSelName.CustomButton.TabIndex = 1
        Me.txtSelName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtSelName.CustomButton.UseSelectable = True
        Me.txtSelName.CustomButton.Visible = False
        Me.txtSelName.Lines = New String(-1) {}
        Me.txtSelName.Location = New System.Drawing.Point(5, 81)
        Me.txtSelName.MaxLength = 32767
        Me.txtSelName.Name = "txtSelName"
        Me.txtSelName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSelName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtSelName.SelectedText = ""
        Me.txtSelName.SelectionLength = 0
        Me.txtSelName.SelectionStart = 0
        Me.txtSelName.ShortcutsEnabled = True
        Me.txtSelName.Size = New System.Drawing.Size(365, 25)
        Me.txtSelName.TabIndex = 4
        Me.txtSelName.UseSelectable = True
        Me.txtSelName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtSelName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSelName.WordWrap = True
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(376, 81)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(25, 25)
        Me.cmdClear.TabIndex = 6
        Me.cmdClear.Text = "X"
        Me.cmdClear.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(407, 150)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(77, 25)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'Toolbar
        '
        Me.Toolbar.ImageList = Me.IconList
        Me.Toolbar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindButton, Me.LastButton, Me.NextButton, Me.Separator, Me.OperationsButton})
        Me.Toolbar.Location = New System.Drawing.Point(1, 32)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.Toolbar.Size = New System.Drawing.Size(493, 25)
        Me.Toolbar.TabIndex = 0
        '
        'FindButton
        '
        Me.FindButton.BackColor = System.Drawing.Color.Transparent
        Me.FindButton.ImageKey = "find"
        Me.FindButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FindButton.Name = "find"
        Me.FindButton.Size = New System.Drawing.Size(52, 22)
        Me.FindButton.Tag = "38201"
        Me.FindButton.Text = "查找"
        Me.FindButton.ToolTipText = "38201"
        '
        'LastButton
        '
        Me.LastButton.BackColor = System.Drawing.Color.Transparent
        Me.LastButton.ImageKey = "prev"
        Me.LastButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LastButton.Name = "last"
        Me.LastButton.Size = New System.Drawing.Size(64, 22)
        Me.LastButton.Tag = "38202"
        Me.LastButton.Text = "上一个"
        Me.LastButton.ToolTipText = "38202"
        '
        'NextButton
        '
        Me.NextButton.BackColor = System.Drawing.Color.Transparent
        Me.NextButton.ImageKey = "next"
        Me.NextButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NextButton.Name = "theNext"
        Me.NextButton.Size = New System.Drawing.Size(64, 22)
        Me.NextButton.Tag = "38203"
        Me.NextButton.Text = "下一个"
        Me.NextButton.ToolTipText = "38203"
        '
        'Separator
        '
        Me.Separator.AutoSize = False
        Me.Separator.Name = "_Toolbar_Button4"
        Me.Separator.Size = New System.Drawing.Size(10, 22)
        '
        'OperationsButton
        '
        Me.OperationsButton.BackColor = System.Drawing.Color.Transparent
        Me.OperationsButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefaultExpandMenu, Me.ExpandAllMenu, Me.ShrinkAllMenu, Me.SelectAllMenu, Me.DeselectAllMenu})
        Me.OperationsButton.ImageKey = "prop"
        Me.OperationsButton.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OperationsButton.Name = "_Toolbar_Button5"
        Me.OperationsButton.Size = New System.Drawing.Size(61, 22)
        Me.OperationsButton.Tag = "38208"
        Me.OperationsButton.Text = "操作"
        Me.OperationsButton.ToolTipText = "38208"
        '
        'DefaultExpandMenu
        '
        Me.DefaultExpandMenu.CheckOnClick = True
        Me.DefaultExpandMenu.Name = "chkDefaulExpand"
        Me.DefaultExpandMenu.Size = New System.Drawing.Size(152, 22)
        Me.DefaultExpandMenu.Tag = "38213"
        Me.DefaultExpandMenu.Text = "默认展开全部"
        '
        'ExpandAllMenu
        '
        Me.ExpandAllMenu.BackColor = System.Drawing.Color.Transparent
        Me.ExpandAllMenu.Name = "expandall"
        Me.ExpandAllMenu.Size = New System.Drawing.Size(152, 22)
        Me.ExpandAllMenu.Tag = "38209"
        Me.ExpandAllMenu.Text = "展开全部"
        '
        'ShrinkAllMenu
        '
        Me.ShrinkAllMenu.BackColor = System.Drawing.Color.Transparent
        Me.ShrinkAllMenu.Name = "shrinkall"
        Me.ShrinkAllMenu.Size = New System.Drawing.Size(152, 22)
        Me.ShrinkAllMenu.Tag = "38210"
        Me.ShrinkAllMenu.Text = "收缩全部"
        '
        'SelectAllMenu
        '
        Me.SelectAllMenu.BackColor = System.Drawing.Color.Transparent
        Me.SelectAllMenu.Name = "selall"
        Me.SelectAllMenu.Size = New System.Drawing.Size(152, 22)
        Me.SelectAllMenu.Tag = "38211"
        Me.SelectAllMenu.Text = "全部选中"
        '
        'DeselectAllMenu
        '
        Me.DeselectAllMenu.BackColor = System.Drawing.Color.Transparent
        Me.DeselectAllMenu.Name = "unselall"
        Me.DeselectAllMenu.Size = New System.Drawing.Size(152, 22)
        Me.DeselectAllMenu.Tag = "38212"
        Me.DeselectAllMenu.Text = "全部不选"
        '
        'TreeView
        '
        Me.TreeView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView.CheckBoxes = True
        Me.TreeView.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.TreeView.FullRowSelect = True
        Me.TreeView.HideSelection = False
        Me.TreeView.HotTracking = True
        Me.TreeView.ItemHeight = 23
        Me.TreeView.LeafOnly = False
        Me.TreeView.Location = New System.Drawing.Point(5, 112)
        Me.TreeView.MultiSelect = True
        Me.TreeView.Name = "tv"
        Me.TreeView.NeedDrawNodeCustom = False
        Me.TreeView.ShowLines = False
        Me.TreeView.Size = New System.Drawing.Size(396, 455)
        Me.TreeView.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Tag = "38205"
        Me.Label1.Text = "选中项:"
        '
        'frmRun_PopTree
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(495, 578)
        Me.Controls.Add(Me.txtSelName)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Toolbar)
        Me.Controls.Add(Me.TreeView)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmRun_PopTree"
        Me.Padding = New System.Windows.Forms.Padding(1, 32, 1, 20)
        Me.Tag = "38200"
        Me.Text = "树型选择"
        Me.Toolbar.ResumeLayout(False)
        Me.Toolbar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FindButton As System.Windows.Forms.ToolStripButton
    Public WithEvents LastButton As System.Windows.Forms.ToolStripButton
    Public WithEvents NextButton As System.Windows.Forms.ToolStripButton
    Public WithEvents Separator As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ExpandAllMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ShrinkAllMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SelectAllMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents DeselectAllMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents OperationsButton As System.Windows.Forms.ToolStripDropDownButton
    Public WithEvents IconList As System.Windows.Forms.ImageList
    Public WithEvents TreeView As ControlLibrary.MyTree
    Private WithEvents txtSelName As MetroFramework.Controls.MetroTextBox
    Private WithEvents cmdClear As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Public WithEvents Toolbar As ControlLibrary.MyToolStrip
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents DefaultExpandMenu As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
