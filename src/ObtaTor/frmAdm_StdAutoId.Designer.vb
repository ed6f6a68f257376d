Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdm_StdAutoId
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.NameLabel = New MetroFramework.Controls.MetroLabel()
        Me.NameTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SaveOnlyCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.SectionTabs = New System.Windows.Forms.TabControl()
        Me.PatternTab = New System.Windows.Forms.TabPage()
        Me.PartsGrid = New ControlLibrary.MyGrid()
        Me.MoveDownButton = New MetroFramework.Controls.MetroButton()
        Me.MoveUpButton = New MetroFramework.Controls.MetroButton()
        Me.DeleteRowButton = New MetroFramework.Controls.MetroButton()
        Me.ExampleTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.ExampleLabel = New MetroFramework.Controls.MetroLabel()
        Me.PatternTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.PatternLabel = New MetroFramework.Controls.MetroLabel()
        Me.ReuseTab = New System.Windows.Forms.TabPage()
        Me.DeleteFreeIdButton = New MetroFramework.Controls.MetroButton()
        Me.InvalidIdGrid = New ControlLibrary.MyGrid()
        Me.ReuseGroupBox = New ControlLibrary.MyGroupBox(Me.components)
        Me.YearlyReuseRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.MonthlyReuseRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.DailyReuseRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.AnyReuseRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.NoReuseRadio = New MetroFramework.Controls.MetroRadioButton()
        Me.ResetTab = New System.Windows.Forms.TabPage()
        Me.ResetButton = New MetroFramework.Controls.MetroButton()
        Me.ResetNumberTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.ResetCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.CurrentIdGrid = New ControlLibrary.MyGrid()
        Me.OtherCanChangeCheckBox = New MetroFramework.Controls.MetroCheckBox()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.CancelButton = New MetroFramework.Controls.MetroButton()
        Me.ErrorTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.DateStyleCombo = New ControlLibrary.MyCbo()
        Me.CharTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SysVarCombo = New ControlLibrary.MyCbo()
        Me.StdClassLabel = New MetroFramework.Controls.MetroLabel()
        Me.StdClassTextBox = New MetroFramework.Controls.MetroTextBox()
        Me.SelectClassButton = New MetroFramework.Controls.MetroButton()
        Me.SectionTabs.SuspendLayout()
        Me.PatternTab.SuspendLayout()
        CType(Me.PartsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ReuseTab.SuspendLayout()
        CType(Me.InvalidIdGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ReuseGroupBox.SuspendLayout()
        Me.ResetTab.SuspendLayout()
        CType(Me.CurrentIdGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.BackColor = System.Drawing.Color.Transparent
        Me.NameLabel.Location = New System.Drawing.Point(13, 43)
        Me.NameLabel.Name = "Label1"
        Me.NameLabel.Size = New System.Drawing.Size(68, 20)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Tag = "R53601"
        Me.NameLabel.Text = "编号名称:"
        '
        'NameTextBox
        '
        '
        '
        '
        Me.NameTextBox.CustomButton.Image = Nothing
        Me.NameTextBox.CustomButton.Location = New System.Drawing.Point(206, 1)
        Me.NameTextBox.CustomButton.Name = ""
        Me.NameTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.NameTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.NameTextBox.CustomButton.TabIndex = 1
        Me.NameTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.NameTextBox.CustomButton.UseSelectable = True
        Me.NameTextBox.CustomButton.Visible = False
        Me.NameTextBox.Lines = New String(-1) {}
        Me.NameTextBox.Location = New System.Drawing.Point(115, 41)
        Me.NameTextBox.MaxLength = 100
        Me.NameTextBox.Name = "txtName"
        Me.NameTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NameTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.NameTextBox.SelectedText = ""
        Me.NameTextBox.SelectionLength = 0
        Me.NameTextBox.SelectionStart = 0
        Me.NameTextBox.ShortcutsEnabled = True
        Me.NameTextBox.Size = New System.Drawing.Size(230, 25)
        Me.NameTextBox.TabIndex = 1
        Me.NameTextBox.UseSelectable = True
        Me.NameTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.NameTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.NameTextBox.WordWrap = True
        '
        'SaveOnlyCheckBox
        '
        Me.SaveOnlyCheckBox.AutoSize = True
        Me.SaveOnlyCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.SaveOnlyCheckBox.Location = New System.Drawing.Point(351, 45)
        Me.SaveOnlyCheckBox.Name = "chkSvaeCase"
        Me.SaveOnlyCheckBox.Size = New System.Drawing.Size(120, 17)
        Me.SaveOnlyCheckBox.TabIndex = 2
        Me.SaveOnlyCheckBox.Tag = "R53602"
        Me.SaveOnlyCheckBox.Text = "保存报表时才产生"
        Me.SaveOnlyCheckBox.UseSelectable = True
        Me.SaveOnlyCheckBox.Visible = False
        '
        'SectionTabs
        '
        Me.SectionTabs.Controls.Add(Me.PatternTab)
        Me.SectionTabs.Controls.Add(Me.ReuseTab)
        Me.SectionTabs.Controls.Add(Me.ResetTab)
        Me.SectionTabs.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SectionTabs.Location = New System.Drawing.Point(13, 105)
        Me.SectionTabs.Name = "SSTab1"
        Me.SectionTabs.SelectedIndex = 0
        Me.SectionTabs.Size = New System.Drawing.Size(481, 306)
        Me.SectionTabs.TabIndex = 3
        Me.SectionTabs.Tag = "R53603"
        '
        'PatternTab
        '
        Me.PatternTab.BackColor = System.Drawing.SystemColors.Window
        Me.PatternTab.Controls.Add(Me.PartsGrid)
        Me.PatternTab.Controls.Add(Me.MoveDownButton)
        Me.PatternTab.Controls.Add(Me.MoveUpButton)
        Me.PatternTab.Controls.Add(Me.DeleteRowButton)
        Me.PatternTab.Controls.Add(Me.ExampleTextBox)
        Me.PatternTab.Controls.Add(Me.ExampleLabel)
        Me.PatternTab.Controls.Add(Me.PatternTextBox)
        Me.PatternTab.Controls.Add(Me.PatternLabel)
        Me.PatternTab.Location = New System.Drawing.Point(4, 26)
        Me.PatternTab.Name = "TabPage1"
        Me.PatternTab.Padding = New System.Windows.Forms.Padding(3)
        Me.PatternTab.Size = New System.Drawing.Size(473, 276)
        Me.PatternTab.TabIndex = 0
        Me.PatternTab.Tag = "R53603"
        Me.PatternTab.Text = "编号组成"
        '
        'PartsGrid
        '
        Me.PartsGrid.AllowUserToAddRows = False
        Me.PartsGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.PartsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.PartsGrid.AutoSort = False
        Me.PartsGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.PartsGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PartsGrid.CanPaste2Popup = False
        Me.PartsGrid.ChkMultiSelect = False
        Me.PartsGrid.ClickCellToChecked = True
        Me.PartsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.PartsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.PartsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PartsGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.PartsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.PartsGrid.GridColor = System.Drawing.SystemColors.Control
        Me.PartsGrid.ImageValue = Nothing
        Me.PartsGrid.Location = New System.Drawing.Point(6, 8)
        Me.PartsGrid.MultiSelect = False
        Me.PartsGrid.MultiSelectChecked = False
        Me.PartsGrid.Name = "grd"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.PartsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.PartsGrid.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.PartsGrid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.PartsGrid.RowTemplate.Height = 23
        Me.PartsGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PartsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PartsGrid.Size = New System.Drawing.Size(376, 192)
        Me.PartsGrid.TabIndex = 8
        Me.PartsGrid.Value = Nothing
        Me.PartsGrid.ValueIsIcon = False
        '
        'MoveDownButton
        '
        Me.MoveDownButton.Location = New System.Drawing.Point(390, 81)
        Me.MoveDownButton.Name = "cmdDown"
        Me.MoveDownButton.Size = New System.Drawing.Size(75, 25)
        Me.MoveDownButton.TabIndex = 7
        Me.MoveDownButton.Tag = "R53608"
        Me.MoveDownButton.Text = "下移"
        Me.MoveDownButton.UseSelectable = True
        '
        'MoveUpButton
        '
        Me.MoveUpButton.Location = New System.Drawing.Point(390, 50)
        Me.MoveUpButton.Name = "cmdUp"
        Me.MoveUpButton.Size = New System.Drawing.Size(75, 25)
        Me.MoveUpButton.TabIndex = 6
        Me.MoveUpButton.Tag = "R53607"
        Me.MoveUpButton.Text = "上移"
        Me.MoveUpButton.UseSelectable = True
        '
        'DeleteRowButton
        '
        Me.DeleteRowButton.Location = New System.Drawing.Point(390, 8)
        Me.DeleteRowButton.Name = "cmdDelete"
        Me.DeleteRowButton.Size = New System.Drawing.Size(75, 25)
        Me.DeleteRowButton.TabIndex = 5
        Me.DeleteRowButton.Tag = "R53606"
        Me.DeleteRowButton.Text = "删除"
        Me.DeleteRowButton.UseSelectable = True
        '
        'ExampleTextBox
        '
        '
        '
        '
        Me.ExampleTextBox.CustomButton.Image = Nothing
        Me.ExampleTextBox.CustomButton.Location = New System.Drawing.Point(278, 1)
        Me.ExampleTextBox.CustomButton.Name = ""
        Me.ExampleTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.ExampleTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ExampleTextBox.CustomButton.TabIndex = 1
        Me.ExampleTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ExampleTextBox.CustomButton.UseSelectable = True
        Me.ExampleTextBox.CustomButton.Visible = False
        Me.ExampleTextBox.Lines = New String(-1) {}
        Me.ExampleTextBox.Location = New System.Drawing.Point(80, 242)
        Me.ExampleTextBox.MaxLength = 32767
        Me.ExampleTextBox.Name = "txtExample"
        Me.ExampleTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ExampleTextBox.ReadOnly = True
        Me.ExampleTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ExampleTextBox.SelectedText = ""
        Me.ExampleTextBox.SelectionLength = 0
        Me.ExampleTextBox.SelectionStart = 0
        Me.ExampleTextBox.ShortcutsEnabled = True
        Me.ExampleTextBox.Size = New System.Drawing.Size(302, 25)
        Me.ExampleTextBox.TabIndex = 4
        Me.ExampleTextBox.UseSelectable = True
        Me.ExampleTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ExampleTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ExampleTextBox.WordWrap = True
        '
        'ExampleLabel
        '
        Me.ExampleLabel.AutoSize = True
        Me.ExampleLabel.Location = New System.Drawing.Point(6, 244)
        Me.ExampleLabel.Name = "Label3"
        Me.ExampleLabel.Size = New System.Drawing.Size(40, 20)
        Me.ExampleLabel.TabIndex = 3
        Me.ExampleLabel.Tag = "R53610"
        Me.ExampleLabel.Text = "样例:"
        '
        'PatternTextBox
        '
        '
        '
        '
        Me.PatternTextBox.CustomButton.Image = Nothing
        Me.PatternTextBox.CustomButton.Location = New System.Drawing.Point(278, 1)
        Me.PatternTextBox.CustomButton.Name = ""
        Me.PatternTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.PatternTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.PatternTextBox.CustomButton.TabIndex = 1
        Me.PatternTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.PatternTextBox.CustomButton.UseSelectable = True
        Me.PatternTextBox.CustomButton.Visible = False
        Me.PatternTextBox.Lines = New String(-1) {}
        Me.PatternTextBox.Location = New System.Drawing.Point(80, 211)
        Me.PatternTextBox.MaxLength = 32767
        Me.PatternTextBox.Name = "txtNumSty"
        Me.PatternTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PatternTextBox.ReadOnly = True
        Me.PatternTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.PatternTextBox.SelectedText = ""
        Me.PatternTextBox.SelectionLength = 0
        Me.PatternTextBox.SelectionStart = 0
        Me.PatternTextBox.ShortcutsEnabled = True
        Me.PatternTextBox.Size = New System.Drawing.Size(302, 25)
        Me.PatternTextBox.TabIndex = 2
        Me.PatternTextBox.UseSelectable = True
        Me.PatternTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.PatternTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.PatternTextBox.WordWrap = True
        '
        'PatternLabel
        '
        Me.PatternLabel.AutoSize = True
        Me.PatternLabel.Location = New System.Drawing.Point(6, 213)
        Me.PatternLabel.Name = "Label2"
        Me.PatternLabel.Size = New System.Drawing.Size(68, 20)
        Me.PatternLabel.TabIndex = 1
        Me.PatternLabel.Tag = "R53609"
        Me.PatternLabel.Text = "编号格式:"
        '
        'ReuseTab
        '
        Me.ReuseTab.BackColor = System.Drawing.SystemColors.Window
        Me.ReuseTab.Controls.Add(Me.DeleteFreeIdButton)
        Me.ReuseTab.Controls.Add(Me.InvalidIdGrid)
        Me.ReuseTab.Controls.Add(Me.ReuseGroupBox)
        Me.ReuseTab.Location = New System.Drawing.Point(4, 26)
        Me.ReuseTab.Name = "TabPage2"
        Me.ReuseTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ReuseTab.Size = New System.Drawing.Size(473, 276)
        Me.ReuseTab.TabIndex = 1
        Me.ReuseTab.Tag = "R53604"
        Me.ReuseTab.Text = "重用方式"
        '
        'DeleteFreeIdButton
        '
        Me.DeleteFreeIdButton.Location = New System.Drawing.Point(392, 245)
        Me.DeleteFreeIdButton.Name = "cmdDel"
        Me.DeleteFreeIdButton.Size = New System.Drawing.Size(75, 25)
        Me.DeleteFreeIdButton.TabIndex = 2
        Me.DeleteFreeIdButton.Tag = "R53606"
        Me.DeleteFreeIdButton.Text = "删除"
        Me.DeleteFreeIdButton.UseSelectable = True
        '
        'InvalidIdGrid
        '
        Me.InvalidIdGrid.AllowUserToAddRows = False
        Me.InvalidIdGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.InvalidIdGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.InvalidIdGrid.AutoSort = True
        Me.InvalidIdGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.InvalidIdGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.InvalidIdGrid.CanPaste2Popup = False
        Me.InvalidIdGrid.ChkMultiSelect = True
        Me.InvalidIdGrid.ClickCellToChecked = True
        Me.InvalidIdGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.InvalidIdGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.InvalidIdGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InvalidIdGrid.DefaultCellStyle = DataGridViewCellStyle8
        Me.InvalidIdGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.InvalidIdGrid.GridColor = System.Drawing.SystemColors.Control
        Me.InvalidIdGrid.ImageValue = Nothing
        Me.InvalidIdGrid.Location = New System.Drawing.Point(174, 14)
        Me.InvalidIdGrid.MultiSelectChecked = False
        Me.InvalidIdGrid.Name = "grdInvalidId"
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.InvalidIdGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.InvalidIdGrid.RowHeadersWidth = 30
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        Me.InvalidIdGrid.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.InvalidIdGrid.RowTemplate.Height = 23
        Me.InvalidIdGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InvalidIdGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.InvalidIdGrid.Size = New System.Drawing.Size(292, 225)
        Me.InvalidIdGrid.TabIndex = 1
        Me.InvalidIdGrid.Value = Nothing
        Me.InvalidIdGrid.ValueIsIcon = False
        '
        'ReuseGroupBox
        '
        Me.ReuseGroupBox.Controls.Add(Me.YearlyReuseRadio)
        Me.ReuseGroupBox.Controls.Add(Me.MonthlyReuseRadio)
        Me.ReuseGroupBox.Controls.Add(Me.DailyReuseRadio)
        Me.ReuseGroupBox.Controls.Add(Me.AnyReuseRadio)
        Me.ReuseGroupBox.Controls.Add(Me.NoReuseRadio)
        Me.ReuseGroupBox.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.ReuseGroupBox.Location = New System.Drawing.Point(6, 6)
        Me.ReuseGroupBox.Name = "GroupBox1"
        Me.ReuseGroupBox.Size = New System.Drawing.Size(163, 268)
        Me.ReuseGroupBox.TabIndex = 0
        Me.ReuseGroupBox.TabStop = False
        Me.ReuseGroupBox.Tag = "R22009"
        Me.ReuseGroupBox.Text = "重用方式"
        '
        'YearlyReuseRadio
        '
        Me.YearlyReuseRadio.AutoSize = True
        Me.YearlyReuseRadio.Location = New System.Drawing.Point(16, 150)
        Me.YearlyReuseRadio.Name = "optReusesty_yearly"
        Me.YearlyReuseRadio.Size = New System.Drawing.Size(84, 17)
        Me.YearlyReuseRadio.TabIndex = 4
        Me.YearlyReuseRadio.TabStop = True
        Me.YearlyReuseRadio.Tag = "R53615"
        Me.YearlyReuseRadio.Text = "当年可重用"
        Me.YearlyReuseRadio.UseSelectable = True
        '
        'MonthlyReuseRadio
        '
        Me.MonthlyReuseRadio.AutoSize = True
        Me.MonthlyReuseRadio.Location = New System.Drawing.Point(16, 120)
        Me.MonthlyReuseRadio.Name = "optReusesty_monthly"
        Me.MonthlyReuseRadio.Size = New System.Drawing.Size(84, 17)
        Me.MonthlyReuseRadio.TabIndex = 3
        Me.MonthlyReuseRadio.TabStop = True
        Me.MonthlyReuseRadio.Tag = "R53614"
        Me.MonthlyReuseRadio.Text = "当月可重用"
        Me.MonthlyReuseRadio.UseSelectable = True
        '
        'DailyReuseRadio
        '
        Me.DailyReuseRadio.AutoSize = True
        Me.DailyReuseRadio.Location = New System.Drawing.Point(16, 90)
        Me.DailyReuseRadio.Name = "optReusesty_Daily"
        Me.DailyReuseRadio.Size = New System.Drawing.Size(84, 17)
        Me.DailyReuseRadio.TabIndex = 2
        Me.DailyReuseRadio.TabStop = True
        Me.DailyReuseRadio.Tag = "R53613"
        Me.DailyReuseRadio.Text = "当天可重用"
        Me.DailyReuseRadio.UseSelectable = True
        '
        'AnyReuseRadio
        '
        Me.AnyReuseRadio.AutoSize = True
        Me.AnyReuseRadio.Location = New System.Drawing.Point(16, 60)
        Me.AnyReuseRadio.Name = "optReusesty_any"
        Me.AnyReuseRadio.Size = New System.Drawing.Size(84, 17)
        Me.AnyReuseRadio.TabIndex = 1
        Me.AnyReuseRadio.TabStop = True
        Me.AnyReuseRadio.Tag = "R53612"
        Me.AnyReuseRadio.Text = "任意可重用"
        Me.AnyReuseRadio.UseSelectable = True
        '
        'NoReuseRadio
        '
        Me.NoReuseRadio.AutoSize = True
        Me.NoReuseRadio.Location = New System.Drawing.Point(16, 30)
        Me.NoReuseRadio.Name = "RboReusesty_none"
        Me.NoReuseRadio.Size = New System.Drawing.Size(72, 17)
        Me.NoReuseRadio.TabIndex = 0
        Me.NoReuseRadio.TabStop = True
        Me.NoReuseRadio.Tag = "R53611"
        Me.NoReuseRadio.Text = "不可重用"
        Me.NoReuseRadio.UseSelectable = True
        '
        'ResetTab
        '
        Me.ResetTab.BackColor = System.Drawing.SystemColors.Window
        Me.ResetTab.Controls.Add(Me.ResetButton)
        Me.ResetTab.Controls.Add(Me.ResetNumberTextBox)
        Me.ResetTab.Controls.Add(Me.ResetCheckBox)
        Me.ResetTab.Controls.Add(Me.CurrentIdGrid)
        Me.ResetTab.Location = New System.Drawing.Point(4, 26)
        Me.ResetTab.Name = "TabPage3"
        Me.ResetTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ResetTab.Size = New System.Drawing.Size(473, 276)
        Me.ResetTab.TabIndex = 2
        Me.ResetTab.Tag = "R53605"
        Me.ResetTab.Text = "当前最大号"
        '
        'ResetButton
        '
        Me.ResetButton.Enabled = False
        Me.ResetButton.Location = New System.Drawing.Point(392, 244)
        Me.ResetButton.Name = "cmdReset"
        Me.ResetButton.Size = New System.Drawing.Size(75, 25)
        Me.ResetButton.TabIndex = 3
        Me.ResetButton.Tag = "R53617"
        Me.ResetButton.Text = "重新设置"
        Me.ResetButton.UseSelectable = True
        '
        'ResetNumberTextBox
        '
        Me.ResetNumberTextBox.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.ResetNumberTextBox.CustomButton.Image = Nothing
        Me.ResetNumberTextBox.CustomButton.Location = New System.Drawing.Point(64, 1)
        Me.ResetNumberTextBox.CustomButton.Name = ""
        Me.ResetNumberTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.ResetNumberTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ResetNumberTextBox.CustomButton.TabIndex = 1
        Me.ResetNumberTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ResetNumberTextBox.CustomButton.UseSelectable = True
        Me.ResetNumberTextBox.CustomButton.Visible = False
        Me.ResetNumberTextBox.Enabled = False
        Me.ResetNumberTextBox.FontSize = MetroFramework.MetroTextBoxSize.[Small]
        Me.ResetNumberTextBox.Lines = New String(-1) {}
        Me.ResetNumberTextBox.Location = New System.Drawing.Point(291, 244)
        Me.ResetNumberTextBox.MaxLength = 9
        Me.ResetNumberTextBox.Name = "txtResetNum"
        Me.ResetNumberTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ResetNumberTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ResetNumberTextBox.SelectedText = ""
        Me.ResetNumberTextBox.SelectionLength = 0
        Me.ResetNumberTextBox.SelectionStart = 0
        Me.ResetNumberTextBox.ShortcutsEnabled = True
        Me.ResetNumberTextBox.Size = New System.Drawing.Size(88, 25)
        Me.ResetNumberTextBox.TabIndex = 2
        Me.ResetNumberTextBox.UseSelectable = True
        Me.ResetNumberTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ResetNumberTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ResetNumberTextBox.WordWrap = True
        '
        'ResetCheckBox
        '
        Me.ResetCheckBox.AutoSize = True
        Me.ResetCheckBox.Location = New System.Drawing.Point(6, 248)
        Me.ResetCheckBox.Name = "chkReset"
        Me.ResetCheckBox.Size = New System.Drawing.Size(279, 17)
        Me.ResetCheckBox.TabIndex = 1
        Me.ResetCheckBox.Tag = "R53616"
        Me.ResetCheckBox.Text = "针对此轮换字头，重新开始编号，起始顺序号为:"
        Me.ResetCheckBox.UseSelectable = True
        '
        'CurrentIdGrid
        '
        Me.CurrentIdGrid.AllowUserToAddRows = False
        Me.CurrentIdGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.CurrentIdGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.CurrentIdGrid.AutoSort = True
        Me.CurrentIdGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.CurrentIdGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CurrentIdGrid.CanPaste2Popup = False
        Me.CurrentIdGrid.ChkMultiSelect = False
        Me.CurrentIdGrid.ClickCellToChecked = True
        Me.CurrentIdGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.CurrentIdGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.CurrentIdGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CurrentIdGrid.DefaultCellStyle = DataGridViewCellStyle13
        Me.CurrentIdGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.CurrentIdGrid.GridColor = System.Drawing.SystemColors.Control
        Me.CurrentIdGrid.ImageValue = Nothing
        Me.CurrentIdGrid.Location = New System.Drawing.Point(6, 6)
        Me.CurrentIdGrid.MultiSelect = False
        Me.CurrentIdGrid.MultiSelectChecked = False
        Me.CurrentIdGrid.Name = "grdCurId"
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.CurrentIdGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.CurrentIdGrid.RowHeadersWidth = 30
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Window
        Me.CurrentIdGrid.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.CurrentIdGrid.RowTemplate.Height = 23
        Me.CurrentIdGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CurrentIdGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CurrentIdGrid.Size = New System.Drawing.Size(461, 232)
        Me.CurrentIdGrid.TabIndex = 0
        Me.CurrentIdGrid.Value = Nothing
        Me.CurrentIdGrid.ValueIsIcon = False
        '
        'OtherCanChangeCheckBox
        '
        Me.OtherCanChangeCheckBox.AutoSize = True
        Me.OtherCanChangeCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.OtherCanChangeCheckBox.Location = New System.Drawing.Point(15, 427)
        Me.OtherCanChangeCheckBox.Name = "chkOtherCanChange"
        Me.OtherCanChangeCheckBox.Size = New System.Drawing.Size(156, 17)
        Me.OtherCanChangeCheckBox.TabIndex = 4
        Me.OtherCanChangeCheckBox.Tag = "R53618"
        Me.OtherCanChangeCheckBox.Text = "允许其他设计者修改删除"
        Me.OtherCanChangeCheckBox.UseSelectable = True
        '
        'OkButton
        '
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(334, 423)
        Me.OkButton.Name = "cmdOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 25)
        Me.OkButton.TabIndex = 5
        Me.OkButton.Tag = "R1"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(415, 423)
        Me.CancelButton.Name = "cmdCancel"
        Me.CancelButton.Size = New System.Drawing.Size(75, 25)
        Me.CancelButton.TabIndex = 6
        Me.CancelButton.Tag = "R2"
        Me.CancelButton.Text = "取消"
        Me.CancelButton.UseSelectable = True
        '
        'ErrorTextBox
        '
        Me.ErrorTextBox.BackColor = System.Drawing.SystemColors.Info
        '
        '
        '
        Me.ErrorTextBox.CustomButton.Image = Nothing
        Me.ErrorTextBox.CustomButton.Location = New System.Drawing.Point(419, 1)
        Me.ErrorTextBox.CustomButton.Name = ""
        Me.ErrorTextBox.CustomButton.Size = New System.Drawing.Size(61, 61)
        Me.ErrorTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.ErrorTextBox.CustomButton.TabIndex = 1
        Me.ErrorTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.ErrorTextBox.CustomButton.UseSelectable = True
        Me.ErrorTextBox.CustomButton.Visible = False
        Me.ErrorTextBox.FontSize = MetroFramework.MetroTextBoxSize.[Small]
        Me.ErrorTextBox.ForeColor = System.Drawing.Color.Red
        Me.ErrorTextBox.Lines = New String(-1) {}
        Me.ErrorTextBox.Location = New System.Drawing.Point(13, 465)
        Me.ErrorTextBox.MaxLength = 32767
        Me.ErrorTextBox.Multiline = True
        Me.ErrorTextBox.Name = "txtError"
        Me.ErrorTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ErrorTextBox.ReadOnly = True
        Me.ErrorTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.ErrorTextBox.SelectedText = ""
        Me.ErrorTextBox.SelectionLength = 0
        Me.ErrorTextBox.SelectionStart = 0
        Me.ErrorTextBox.ShortcutsEnabled = True
        Me.ErrorTextBox.Size = New System.Drawing.Size(481, 63)
        Me.ErrorTextBox.TabIndex = 8
        Me.ErrorTextBox.UseSelectable = True
        Me.ErrorTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ErrorTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.ErrorTextBox.WordWrap = True
        '
        'DateStyleCombo
        '
        Me.DateStyleCombo.DisplayMember = "text"
        Me.DateStyleCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DateStyleCombo.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.DateStyleCombo.FormattingEnabled = True
        Me.DateStyleCombo.ItemData = Nothing
        Me.DateStyleCombo.Location = New System.Drawing.Point(13, 579)
        Me.DateStyleCombo.Name = "cboDatesty"
        Me.DateStyleCombo.Size = New System.Drawing.Size(95, 28)
        Me.DateStyleCombo.TabIndex = 9
        Me.DateStyleCombo.ValueMember = "item"
        '
        'CharTextBox
        '
        '
        '
        '
        Me.CharTextBox.CustomButton.Image = Nothing
        Me.CharTextBox.CustomButton.Location = New System.Drawing.Point(65, 1)
        Me.CharTextBox.CustomButton.Name = ""
        Me.CharTextBox.CustomButton.Size = New System.Drawing.Size(19, 19)
        Me.CharTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.CharTextBox.CustomButton.TabIndex = 1
        Me.CharTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.CharTextBox.CustomButton.UseSelectable = True
        Me.CharTextBox.CustomButton.Visible = False
        Me.CharTextBox.Lines = New String(-1) {}
        Me.CharTextBox.Location = New System.Drawing.Point(305, 578)
        Me.CharTextBox.MaxLength = 32767
        Me.CharTextBox.Name = "txtChar"
        Me.CharTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CharTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.CharTextBox.SelectedText = ""
        Me.CharTextBox.SelectionLength = 0
        Me.CharTextBox.SelectionStart = 0
        Me.CharTextBox.ShortcutsEnabled = True
        Me.CharTextBox.Size = New System.Drawing.Size(85, 21)
        Me.CharTextBox.TabIndex = 12
        Me.CharTextBox.UseSelectable = True
        Me.CharTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.CharTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.CharTextBox.WordWrap = True
        '
        'SysVarCombo
        '
        Me.SysVarCombo.DisplayMember = "text"
        Me.SysVarCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SysVarCombo.Font = New System.Drawing.Font("Microsoft YaHei", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SysVarCombo.FormattingEnabled = True
        Me.SysVarCombo.ItemData = Nothing
        Me.SysVarCombo.Location = New System.Drawing.Point(399, 579)
        Me.SysVarCombo.Name = "cboSysvar"
        Me.SysVarCombo.Size = New System.Drawing.Size(95, 28)
        Me.SysVarCombo.TabIndex = 13
        Me.SysVarCombo.ValueMember = "item"
        '
        'StdClassLabel
        '
        Me.StdClassLabel.AutoSize = True
        Me.StdClassLabel.BackColor = System.Drawing.Color.Transparent
        Me.StdClassLabel.Location = New System.Drawing.Point(13, 74)
        Me.StdClassLabel.Name = "lblStdClass"
        Me.StdClassLabel.Size = New System.Drawing.Size(96, 20)
        Me.StdClassLabel.TabIndex = 14
        Me.StdClassLabel.Tag = "R53654"
        Me.StdClassLabel.Text = "自动编号分类:"
        '
        'StdClassTextBox
        '
        '
        '
        '
        Me.StdClassTextBox.CustomButton.Image = Nothing
        Me.StdClassTextBox.CustomButton.Location = New System.Drawing.Point(206, 1)
        Me.StdClassTextBox.CustomButton.Name = ""
        Me.StdClassTextBox.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.StdClassTextBox.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.StdClassTextBox.CustomButton.TabIndex = 1
        Me.StdClassTextBox.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.StdClassTextBox.CustomButton.UseSelectable = True
        Me.StdClassTextBox.CustomButton.Visible = False
        Me.StdClassTextBox.Lines = New String(-1) {}
        Me.StdClassTextBox.Location = New System.Drawing.Point(115, 72)
        Me.StdClassTextBox.MaxLength = 32767
        Me.StdClassTextBox.Name = "txtStdClass"
        Me.StdClassTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.StdClassTextBox.ReadOnly = True
        Me.StdClassTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.StdClassTextBox.SelectedText = ""
        Me.StdClassTextBox.SelectionLength = 0
        Me.StdClassTextBox.SelectionStart = 0
        Me.StdClassTextBox.ShortcutsEnabled = True
        Me.StdClassTextBox.Size = New System.Drawing.Size(230, 25)
        Me.StdClassTextBox.TabIndex = 15
        Me.StdClassTextBox.UseSelectable = True
        Me.StdClassTextBox.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.StdClassTextBox.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.StdClassTextBox.WordWrap = True
        '
        'SelectClassButton
        '
        Me.SelectClassButton.Location = New System.Drawing.Point(351, 72)
        Me.SelectClassButton.Name = "btnSelectClass"
        Me.SelectClassButton.Size = New System.Drawing.Size(32, 25)
        Me.SelectClassButton.TabIndex = 16
        Me.SelectClassButton.Text = "..."
        Me.SelectClassButton.UseSelectable = True
        '
        'frmAdm_StdAutoId
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 465)
        Me.Controls.Add(Me.SelectClassButton)
        Me.Controls.Add(Me.StdClassTextBox)
        Me.Controls.Add(Me.StdClassLabel)
        Me.Controls.Add(Me.SysVarCombo)
        Me.Controls.Add(Me.CharTextBox)
        Me.Controls.Add(Me.DateStyleCombo)
        Me.Controls.Add(Me.ErrorTextBox)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.OtherCanChangeCheckBox)
        Me.Controls.Add(Me.SectionTabs)
        Me.Controls.Add(Me.SaveOnlyCheckBox)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.NameLabel)
        Me.Name = "frmAdm_StdAutoId"
        Me.Resizable = False
        Me.Tag = "R53600"
        Me.Text = "定义自动编号"
        Me.SectionTabs.ResumeLayout(False)
        Me.PatternTab.ResumeLayout(False)
        Me.PatternTab.PerformLayout()
        CType(Me.PartsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReuseTab.ResumeLayout(False)
        CType(Me.InvalidIdGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReuseGroupBox.ResumeLayout(False)
        Me.ReuseGroupBox.PerformLayout()
        Me.ResetTab.ResumeLayout(False)
        Me.ResetTab.PerformLayout()
        CType(Me.CurrentIdGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NameLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents NameTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SaveOnlyCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents SectionTabs As System.Windows.Forms.TabControl
    Friend WithEvents PatternTab As System.Windows.Forms.TabPage
    Friend WithEvents ReuseTab As System.Windows.Forms.TabPage
    Friend WithEvents PatternTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents PatternLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents MoveDownButton As MetroFramework.Controls.MetroButton
    Friend WithEvents MoveUpButton As MetroFramework.Controls.MetroButton
    Friend WithEvents DeleteRowButton As MetroFramework.Controls.MetroButton
    Friend WithEvents ExampleTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents ExampleLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents DeleteFreeIdButton As MetroFramework.Controls.MetroButton
    Friend WithEvents InvalidIdGrid As ControlLibrary.MyGrid
    Friend WithEvents ReuseGroupBox As ControlLibrary.MyGroupBox
    Friend WithEvents YearlyReuseRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents MonthlyReuseRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents DailyReuseRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents AnyReuseRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents NoReuseRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents ResetTab As System.Windows.Forms.TabPage
    Friend WithEvents ResetButton As MetroFramework.Controls.MetroButton
    Friend WithEvents ResetNumberTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents ResetCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents CurrentIdGrid As ControlLibrary.MyGrid
    Friend WithEvents OtherCanChangeCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents ErrorTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents DateStyleCombo As ControlLibrary.MyCbo
    Friend WithEvents CharTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SysVarCombo As ControlLibrary.MyCbo
    Friend WithEvents PartsGrid As ControlLibrary.MyGrid
    Friend WithEvents StdClassLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents StdClassTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SelectClassButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
