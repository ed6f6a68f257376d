<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class JoinTableDialog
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

  Private WithEvents grd As ControlLibrary.MyGrid

  Private WithEvents Frame2 As ControlLibrary.MyGroupBox

  Private WithEvents grdYtables As ControlLibrary.MyGrid

  Private WithEvents grdNtables As ControlLibrary.MyGrid
  Private WithEvents cmdDelAll As MetroFramework.Controls.MetroButton
  Private WithEvents cmdAddAll As MetroFramework.Controls.MetroButton
  Private WithEvents cmdAdd As MetroFramework.Controls.MetroButton
  Private WithEvents cmdDel As MetroFramework.Controls.MetroButton
  Private WithEvents tv As ControlLibrary.MyTree
  Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
  Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
  Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
  Private WithEvents Frame1 As ControlLibrary.MyGroupBox
  Private WithEvents cmdAddJoin As MetroFramework.Controls.MetroButton
  Private WithEvents cmdDelJoin As MetroFramework.Controls.MetroButton
  Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
  Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
  Private WithEvents imlTreeIcons As System.Windows.Forms.ImageList

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JoinTableDialog))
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
    Me.imlTreeIcons = New System.Windows.Forms.ImageList(Me.components)
    Me.cmdAddJoin = New MetroFramework.Controls.MetroButton()
    Me.cmdDelJoin = New MetroFramework.Controls.MetroButton()
    Me.cmdCancel = New MetroFramework.Controls.MetroButton()
    Me.cmdOk = New MetroFramework.Controls.MetroButton()
    Me.Frame2 = New ControlLibrary.MyGroupBox(Me.components)
    Me.grd = New ControlLibrary.MyGrid()
    Me.Frame1 = New ControlLibrary.MyGroupBox(Me.components)
    Me.MainSplitter = New System.Windows.Forms.SplitContainer()
    Me.TreeSplitter = New System.Windows.Forms.SplitContainer()
    Me.tv = New ControlLibrary.MyTree()
    Me.Label3 = New MetroFramework.Controls.MetroLabel()
    Me.grdNtables = New ControlLibrary.MyGrid()
    Me.SearchBox = New ControlLibrary.SearchBoxControl()
    Me.Label1 = New MetroFramework.Controls.MetroLabel()
    Me.cmdAdd = New MetroFramework.Controls.MetroButton()
    Me.cmdDelAll = New MetroFramework.Controls.MetroButton()
    Me.cmdAddAll = New MetroFramework.Controls.MetroButton()
    Me.cmdDel = New MetroFramework.Controls.MetroButton()
    Me.grdYtables = New ControlLibrary.MyGrid()
    Me.Label2 = New MetroFramework.Controls.MetroLabel()
    Me.Frame2.SuspendLayout()
    CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Frame1.SuspendLayout()
    CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainSplitter.Panel1.SuspendLayout()
    Me.MainSplitter.Panel2.SuspendLayout()
    Me.MainSplitter.SuspendLayout()
    CType(Me.TreeSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TreeSplitter.Panel1.SuspendLayout()
    Me.TreeSplitter.Panel2.SuspendLayout()
    Me.TreeSplitter.SuspendLayout()
    CType(Me.grdNtables, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.grdYtables, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'imlTreeIcons
    '
    Me.imlTreeIcons.ImageStream = CType(resources.GetObject("imlTreeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.imlTreeIcons.TransparentColor = System.Drawing.Color.Transparent
    Me.imlTreeIcons.Images.SetKeyName(0, "folder")
    Me.imlTreeIcons.Images.SetKeyName(1, "tmp")
    '
    'cmdAddJoin
    '
    Me.cmdAddJoin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cmdAddJoin.BackColor = System.Drawing.SystemColors.Control
    Me.cmdAddJoin.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdAddJoin.Enabled = False
    Me.cmdAddJoin.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdAddJoin.Location = New System.Drawing.Point(7, 573)
    Me.cmdAddJoin.Name = "cmdAddJoin"
    Me.cmdAddJoin.Size = New System.Drawing.Size(96, 34)
    Me.cmdAddJoin.TabIndex = 4
    Me.cmdAddJoin.Tag = "36807"
    Me.cmdAddJoin.Text = "Add Join"
    Me.cmdAddJoin.UseSelectable = True
    '
    'cmdDelJoin
    '
    Me.cmdDelJoin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.cmdDelJoin.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDelJoin.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdDelJoin.Enabled = False
    Me.cmdDelJoin.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDelJoin.Location = New System.Drawing.Point(109, 572)
    Me.cmdDelJoin.Name = "cmdDelJoin"
    Me.cmdDelJoin.Size = New System.Drawing.Size(101, 35)
    Me.cmdDelJoin.TabIndex = 3
    Me.cmdDelJoin.Tag = "36808"
    Me.cmdDelJoin.Text = "Delete Join"
    Me.cmdDelJoin.UseSelectable = True
    '
    'cmdCancel
    '
    Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCancel.Location = New System.Drawing.Point(720, 572)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.Size = New System.Drawing.Size(101, 35)
    Me.cmdCancel.TabIndex = 1
    Me.cmdCancel.Tag = "2"
    Me.cmdCancel.Text = "Cancel"
    Me.cmdCancel.UseSelectable = True
    '
    'cmdOk
    '
    Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
    Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdOk.Highlight = True
    Me.cmdOk.Location = New System.Drawing.Point(610, 573)
    Me.cmdOk.Name = "cmdOk"
    Me.cmdOk.Size = New System.Drawing.Size(101, 35)
    Me.cmdOk.TabIndex = 0
    Me.cmdOk.Tag = "1"
    Me.cmdOk.Text = "Ok"
    Me.cmdOk.UseSelectable = True
    '
    'Frame2
    '
    Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Frame2.BackColor = System.Drawing.Color.Transparent
    Me.Frame2.Controls.Add(Me.grd)
    Me.Frame2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame2.Location = New System.Drawing.Point(7, 413)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.Size = New System.Drawing.Size(814, 153)
    Me.Frame2.TabIndex = 10
    Me.Frame2.TabStop = False
    Me.Frame2.Tag = "36804"
    Me.Frame2.Text = "表间关联36804"
    '
    'grd
    '
    Me.grd.AllowUserToAddRows = False
    Me.grd.AllowUserToDeleteRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
    Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.grd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grd.AutoSort = True
    Me.grd.BackgroundColor = System.Drawing.SystemColors.Window
    Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.grd.ChkMultiSelect = False
    Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(239, 239, 240)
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
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(204, 232, 255)
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.grd.DefaultCellStyle = DataGridViewCellStyle3
    Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.grd.GridColor = System.Drawing.SystemColors.Control
    Me.grd.ImageValue = Nothing
    Me.grd.Location = New System.Drawing.Point(10, 25)
    Me.grd.MultiSelectChecked = False
    Me.grd.Name = "grd"
    DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(239, 239, 240)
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
    Me.grd.Size = New System.Drawing.Size(796, 120)
    Me.grd.TabIndex = 14
    Me.grd.Value = Nothing
    Me.grd.ValueIsIcon = False
    '
    'Frame1
    '
    Me.Frame1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Frame1.BackColor = System.Drawing.Color.Transparent
    Me.Frame1.Controls.Add(Me.MainSplitter)
    Me.Frame1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(7, 33)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(814, 375)
    Me.Frame1.TabIndex = 5
    Me.Frame1.TabStop = False
    Me.Frame1.Tag = "36802"
    Me.Frame1.Text = "全部数据表36802"
    '
    'MainSplitter
    '
    Me.MainSplitter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.MainSplitter.Location = New System.Drawing.Point(10, 25)
    Me.MainSplitter.Name = "spt1"
    '
    'MainSplitter.Panel1
    '
    Me.MainSplitter.Panel1.Controls.Add(Me.TreeSplitter)
    '
    'MainSplitter.Panel2
    '
    Me.MainSplitter.Panel2.Controls.Add(Me.grdYtables)
    Me.MainSplitter.Panel2.Controls.Add(Me.Label2)
    Me.MainSplitter.Panel2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    Me.MainSplitter.Size = New System.Drawing.Size(796, 344)
    Me.MainSplitter.SplitterDistance = 559
    Me.MainSplitter.TabIndex = 18
    '
    'TreeSplitter
    '
    Me.TreeSplitter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TreeSplitter.Location = New System.Drawing.Point(0, 0)
    Me.TreeSplitter.Name = "spt2"
    '
    'TreeSplitter.Panel1
    '
    Me.TreeSplitter.Panel1.Controls.Add(Me.tv)
    Me.TreeSplitter.Panel1.Controls.Add(Me.Label3)
    '
    'TreeSplitter.Panel2
    '
    Me.TreeSplitter.Panel2.Controls.Add(Me.grdNtables)
    Me.TreeSplitter.Panel2.Controls.Add(Me.SearchBox)
    Me.TreeSplitter.Panel2.Controls.Add(Me.Label1)
    Me.TreeSplitter.Panel2.Controls.Add(Me.cmdAdd)
    Me.TreeSplitter.Panel2.Controls.Add(Me.cmdDelAll)
    Me.TreeSplitter.Panel2.Controls.Add(Me.cmdAddAll)
    Me.TreeSplitter.Panel2.Controls.Add(Me.cmdDel)
    Me.TreeSplitter.Panel2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    Me.TreeSplitter.Size = New System.Drawing.Size(559, 344)
    Me.TreeSplitter.SplitterDistance = 208
    Me.TreeSplitter.TabIndex = 0
    '
    'tv
    '
    Me.tv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tv.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    Me.tv.FullRowSelect = True
    Me.tv.HideSelection = False
    Me.tv.HotTracking = True
    Me.tv.ImageIndex = 0
    Me.tv.ImageList = Me.imlTreeIcons
    Me.tv.ItemHeight = 23
    Me.tv.LeafOnly = False
    Me.tv.Location = New System.Drawing.Point(0, 32)
    Me.tv.MultiSelect = False
    Me.tv.Name = "tv"
    Me.tv.NeedDrawNodeCustom = False
    Me.tv.SelectedImageIndex = 0
    Me.tv.ShowLines = False
    Me.tv.Size = New System.Drawing.Size(207, 309)
    Me.tv.TabIndex = 15
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label3.FontSize = MetroFramework.MetroLabelSize.Small
    Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label3.Location = New System.Drawing.Point(0, 9)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(106, 17)
    Me.Label3.TabIndex = 11
    Me.Label3.Tag = "36805"
    Me.Label3.Text = "数据表分类:36805"
    '
    'grdNtables
    '
    Me.grdNtables.AllowUserToAddRows = False
    Me.grdNtables.AllowUserToDeleteRows = False
    DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
    Me.grdNtables.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
    Me.grdNtables.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grdNtables.AutoSort = True
    Me.grdNtables.BackgroundColor = System.Drawing.SystemColors.Window
    Me.grdNtables.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.grdNtables.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
    Me.grdNtables.ChkMultiSelect = False
    Me.grdNtables.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
    DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(239, 239, 240)
    DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    Me.grdNtables.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
    Me.grdNtables.ColumnHeadersHeight = 15
    Me.grdNtables.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(204, 232, 255)
    DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.grdNtables.DefaultCellStyle = DataGridViewCellStyle8
    Me.grdNtables.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.grdNtables.GridColor = System.Drawing.SystemColors.Control
    Me.grdNtables.ImageValue = Nothing
    Me.grdNtables.Location = New System.Drawing.Point(0, 32)
    Me.grdNtables.MultiSelectChecked = False
    Me.grdNtables.Name = "grdNtables"
    DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(239, 239, 240)
    DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    Me.grdNtables.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
    Me.grdNtables.RowHeadersWidth = 30
    DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
    Me.grdNtables.RowsDefaultCellStyle = DataGridViewCellStyle10
    Me.grdNtables.RowTemplate.Height = 23
    Me.grdNtables.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.grdNtables.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.grdNtables.Size = New System.Drawing.Size(284, 309)
    Me.grdNtables.TabIndex = 16
    Me.grdNtables.Value = Nothing
    Me.grdNtables.ValueIsIcon = False
    '
    'SearchBox
    '
    Me.SearchBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.SearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
    Me.SearchBox.BackColor = System.Drawing.Color.Transparent
    Me.SearchBox.CanCollopse = False
    Me.SearchBox.CanUpDownWhenNoResult = False
    Me.SearchBox.CircularSearch = True
    Me.SearchBox.Collopsed = False
    Me.SearchBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.SearchBox.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.SearchBox.Grid = Nothing
    Me.SearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.SearchBox.Location = New System.Drawing.Point(92, 8)
    Me.SearchBox.Margin = New System.Windows.Forms.Padding(0)
    Me.SearchBox.Name = "uo_Search"
    Me.SearchBox.SearchTxtContent = ""
    Me.SearchBox.SelectedIndex = 1
    Me.SearchBox.Size = New System.Drawing.Size(190, 21)
    Me.SearchBox.TabIndex = 19
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.FontSize = MetroFramework.MetroLabelSize.Small
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(0, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(106, 17)
    Me.Label1.TabIndex = 9
    Me.Label1.Tag = "36806"
    Me.Label1.Text = "可选数据表:36806"
    '
    'cmdAdd
    '
    Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
    Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdAdd.Location = New System.Drawing.Point(290, 106)
    Me.cmdAdd.Name = "cmdAdd"
    Me.cmdAdd.Size = New System.Drawing.Size(57, 25)
    Me.cmdAdd.TabIndex = 7
    Me.cmdAdd.Text = ">"
    Me.cmdAdd.UseSelectable = True
    '
    'cmdDelAll
    '
    Me.cmdDelAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdDelAll.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDelAll.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdDelAll.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDelAll.Location = New System.Drawing.Point(290, 168)
    Me.cmdDelAll.Name = "cmdDelAll"
    Me.cmdDelAll.Size = New System.Drawing.Size(57, 25)
    Me.cmdDelAll.TabIndex = 13
    Me.cmdDelAll.Text = "<<"
    Me.cmdDelAll.UseSelectable = True
    '
    'cmdAddAll
    '
    Me.cmdAddAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdAddAll.BackColor = System.Drawing.SystemColors.Control
    Me.cmdAddAll.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdAddAll.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdAddAll.Location = New System.Drawing.Point(290, 73)
    Me.cmdAddAll.Name = "cmdAddAll"
    Me.cmdAddAll.Size = New System.Drawing.Size(57, 25)
    Me.cmdAddAll.TabIndex = 12
    Me.cmdAddAll.Text = ">>"
    Me.cmdAddAll.UseSelectable = True
    '
    'cmdDel
    '
    Me.cmdDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.cmdDel.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDel.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdDel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDel.Location = New System.Drawing.Point(290, 137)
    Me.cmdDel.Name = "cmdDel"
    Me.cmdDel.Size = New System.Drawing.Size(57, 25)
    Me.cmdDel.TabIndex = 6
    Me.cmdDel.Text = "<"
    Me.cmdDel.UseSelectable = True
    '
    'grdYtables
    '
    Me.grdYtables.AllowUserToAddRows = False
    Me.grdYtables.AllowUserToDeleteRows = False
    DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
    Me.grdYtables.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
    Me.grdYtables.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grdYtables.AutoSort = True
    Me.grdYtables.BackgroundColor = System.Drawing.SystemColors.Window
    Me.grdYtables.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.grdYtables.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
    Me.grdYtables.ChkMultiSelect = False
    Me.grdYtables.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
    DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(239, 239, 240)
    DataGridViewCellStyle12.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    Me.grdYtables.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
    Me.grdYtables.ColumnHeadersHeight = 15
    Me.grdYtables.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle13.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(204, 232, 255)
    DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.grdYtables.DefaultCellStyle = DataGridViewCellStyle13
    Me.grdYtables.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.grdYtables.GridColor = System.Drawing.SystemColors.Control
    Me.grdYtables.ImageValue = Nothing
    Me.grdYtables.Location = New System.Drawing.Point(0, 32)
    Me.grdYtables.MultiSelectChecked = False
    Me.grdYtables.Name = "grdYtables"
    DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(239, 239, 240)
    DataGridViewCellStyle14.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
    DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    Me.grdYtables.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
    Me.grdYtables.RowHeadersWidth = 30
    DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
    Me.grdYtables.RowsDefaultCellStyle = DataGridViewCellStyle15
    Me.grdYtables.RowTemplate.Height = 23
    Me.grdYtables.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.grdYtables.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.grdYtables.Size = New System.Drawing.Size(232, 309)
    Me.grdYtables.TabIndex = 17
    Me.grdYtables.Value = Nothing
    Me.grdYtables.ValueIsIcon = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label2.FontSize = MetroFramework.MetroLabelSize.Small
    Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.Location = New System.Drawing.Point(0, 9)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(106, 17)
    Me.Label2.TabIndex = 8
    Me.Label2.Tag = "36803"
    Me.Label2.Text = "已选数据表:36803"
    '
    'JoinTableDialog
    '
    Me.AcceptButton = Me.cmdOk
    Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 21.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.cmdCancel
    Me.ClientSize = New System.Drawing.Size(829, 618)
    Me.Controls.Add(Me.Frame2)
    Me.Controls.Add(Me.Frame1)
    Me.Controls.Add(Me.cmdAddJoin)
    Me.Controls.Add(Me.cmdDelJoin)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdOk)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Location = New System.Drawing.Point(184, 250)
    Me.MaximizeBox = True
    Me.MinimumSize = New System.Drawing.Size(829, 588)
    Me.Name = "frmDgn_TRule_Table"
    Me.Padding = New System.Windows.Forms.Padding(20, 30, 5, 20)
    Me.ShowInTaskbar = False
    Me.Tag = "R36800"
    Me.Text = "Select Data Table"
    Me.Frame2.ResumeLayout(False)
    CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Frame1.ResumeLayout(False)
    Me.MainSplitter.Panel1.ResumeLayout(False)
    Me.MainSplitter.Panel2.ResumeLayout(False)
    Me.MainSplitter.Panel2.PerformLayout()
    CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainSplitter.ResumeLayout(False)
    Me.TreeSplitter.Panel1.ResumeLayout(False)
    Me.TreeSplitter.Panel1.PerformLayout()
    Me.TreeSplitter.Panel2.ResumeLayout(False)
    Me.TreeSplitter.Panel2.PerformLayout()
    CType(Me.TreeSplitter, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TreeSplitter.ResumeLayout(False)
    CType(Me.grdNtables, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.grdYtables, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
  Friend WithEvents TreeSplitter As System.Windows.Forms.SplitContainer
  Friend WithEvents SearchBox As ControlLibrary.SearchBoxControl
End Class
