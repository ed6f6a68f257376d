Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPub_SelectUser
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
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
        Me.tvDept = New ControlLibrary.MyTree()
        Me.lblDept = New MetroFramework.Controls.MetroLabel()
        Me.grdUser = New ControlLibrary.MyGrid()
        Me.btnOk = New MetroFramework.Controls.MetroButton()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.txtUsers = New MetroFramework.Controls.MetroTextBox()
        Me.SearchBox = New ControlLibrary.SearchBoxControl()
        CType(Me.grdUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tvDept
        '
        Me.tvDept.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tvDept.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvDept.FullRowSelect = True
        Me.tvDept.HideSelection = False
        Me.tvDept.HotTracking = True
        Me.tvDept.Indent = 19
        Me.tvDept.ItemHeight = 23
        Me.tvDept.LeafOnly = False
        Me.tvDept.Location = New System.Drawing.Point(11, 63)
        Me.tvDept.MultiSelect = False
        Me.tvDept.Name = "tvDept"
        Me.tvDept.ShowLines = False
        Me.tvDept.Size = New System.Drawing.Size(209, 403)
        Me.tvDept.TabIndex = 0
        '
        'lblDept
        '
        Me.lblDept.AutoSize = True
        Me.lblDept.BackColor = System.Drawing.Color.Transparent
        Me.lblDept.Location = New System.Drawing.Point(11, 41)
        Me.lblDept.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDept.Name = "lblDept"
        Me.lblDept.Size = New System.Drawing.Size(86, 20)
        Me.lblDept.TabIndex = 1
        Me.lblDept.Tag = "R51402"
        Me.lblDept.Text = "部门R51402"
        '
        'grdUser
        '
        Me.grdUser.AllowUserToAddRows = False
        Me.grdUser.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdUser.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdUser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdUser.AutoSort = True
        Me.grdUser.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdUser.ChkMultiSelect = True
        Me.grdUser.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdUser.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdUser.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdUser.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdUser.GridColor = System.Drawing.SystemColors.Control
        Me.grdUser.ImageValue = Nothing
        Me.grdUser.Location = New System.Drawing.Point(226, 87)
        Me.grdUser.MultiSelectChecked = False
        Me.grdUser.Name = "grdUser"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdUser.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdUser.RowHeadersVisible = False
        Me.grdUser.RowHeadersWidth = 30
        Me.grdUser.RowTemplate.Height = 23
        Me.grdUser.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdUser.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdUser.Size = New System.Drawing.Size(326, 379)
        Me.grdUser.TabIndex = 2
        Me.grdUser.Value = Nothing
        Me.grdUser.ValueIsIcon = False
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Highlight = True
        Me.btnOk.Location = New System.Drawing.Point(388, 523)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.TabIndex = 3
        Me.btnOk.Tag = "1"
        Me.btnOk.Text = "确定1"
        Me.btnOk.UseSelectable = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(476, 523)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Tag = "2"
        Me.btnCancel.Text = "取消2"
        Me.btnCancel.UseSelectable = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(11, 469)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Tag = "R51404"
        Me.Label2.Text = "已选用户：R51404"
        '
        'txtUsers
        '
        Me.txtUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtUsers.CustomButton.Image = Nothing
        Me.txtUsers.CustomButton.Location = New System.Drawing.Point(517, 1)
        Me.txtUsers.CustomButton.Name = ""
        Me.txtUsers.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtUsers.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtUsers.CustomButton.TabIndex = 1
        Me.txtUsers.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtUsers.CustomButton.UseSelectable = True
        Me.txtUsers.CustomButton.Visible = False
        Me.txtUsers.Lines = New String(-1) {}
        Me.txtUsers.Location = New System.Drawing.Point(11, 492)
        Me.txtUsers.MaxLength = 32767
        Me.txtUsers.Name = "txtUsers"
        Me.txtUsers.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtUsers.ReadOnly = True
        Me.txtUsers.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtUsers.SelectedText = ""
        Me.txtUsers.SelectionLength = 0
        Me.txtUsers.SelectionStart = 0
        Me.txtUsers.ShortcutsEnabled = True
        Me.txtUsers.Size = New System.Drawing.Size(541, 25)
        Me.txtUsers.TabIndex = 7
        Me.txtUsers.UseSelectable = True
        Me.txtUsers.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtUsers.WaterMarkFont = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.SearchBox.BackColor = System.Drawing.SystemColors.Control
        Me.SearchBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SearchBox.Grid = Nothing
        Me.SearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SearchBox.Location = New System.Drawing.Point(226, 63)
        Me.SearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SearchBox.Name = "uo_Search"
        Me.SearchBox.Size = New System.Drawing.Size(326, 21)
        Me.SearchBox.TabIndex = 8
        '
        'FrmPub_SelectUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(565, 565)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.tvDept)
        Me.Controls.Add(Me.txtUsers)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.grdUser)
        Me.Controls.Add(Me.lblDept)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "FrmPub_SelectUser"
        Me.Tag = "R51401"
        Me.Text = "选择用户R51401"
        CType(Me.grdUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents tvDept As ControlLibrary.MyTree
    Private WithEvents lblDept As MetroFramework.Controls.MetroLabel
    Private WithEvents grdUser As ControlLibrary.MyGrid
    Private WithEvents btnOk As MetroFramework.Controls.MetroButton
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtUsers As MetroFramework.Controls.MetroTextBox
    Friend WithEvents SearchBox As ControlLibrary.SearchBoxControl
End Class
End Namespace
