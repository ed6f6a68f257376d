Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_WfProp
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
        Dim DataGridViewCellStyle707 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle708 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle709 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle710 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle711 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grd = New ControlLibrary.MyGrid()
        Me.chkSelf = New MetroFramework.Controls.MetroCheckBox()
        Me.btnDelRole = New MetroFramework.Controls.MetroButton()
        Me.btnAddUser = New MetroFramework.Controls.MetroButton()
        Me.btnAddRole = New MetroFramework.Controls.MetroButton()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.btnOk = New MetroFramework.Controls.MetroButton()
        Me.chkShowAll = New MetroFramework.Controls.MetroCheckBox()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.SelfTab = New System.Windows.Forms.TabPage()
        Me.AdvancedTab = New System.Windows.Forms.TabPage()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabs.SuspendLayout()
        Me.SelfTab.SuspendLayout()
        Me.AdvancedTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        DataGridViewCellStyle707.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle707
        Me.grd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grd.AutoSort = False
        Me.grd.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ChkMultiSelect = False
        Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle708.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle708.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle708.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle708.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle708.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle708.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle708
        Me.grd.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle709.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle709.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle709.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle709.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle709.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle709.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle709.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.DefaultCellStyle = DataGridViewCellStyle709
        Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grd.GridColor = System.Drawing.SystemColors.Control
        Me.grd.ImageValue = Nothing
        Me.grd.Location = New System.Drawing.Point(6, 38)
        Me.grd.MultiSelectChecked = False
        Me.grd.Name = "grd"
        DataGridViewCellStyle710.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle710.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle710.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle710.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle710.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grd.RowHeadersDefaultCellStyle = DataGridViewCellStyle710
        Me.grd.RowHeadersWidth = 30
        DataGridViewCellStyle711.BackColor = System.Drawing.SystemColors.Window
        Me.grd.RowsDefaultCellStyle = DataGridViewCellStyle711
        Me.grd.RowTemplate.Height = 23
        Me.grd.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grd.Size = New System.Drawing.Size(458, 322)
        Me.grd.TabIndex = 0
        Me.grd.Value = Nothing
        Me.grd.ValueIsIcon = False
        '
        'chkSelf
        '
        Me.chkSelf.AutoSize = True
        Me.chkSelf.BackColor = System.Drawing.Color.Transparent
        Me.chkSelf.Location = New System.Drawing.Point(7, 15)
        Me.chkSelf.Name = "chkSelf"
        Me.chkSelf.Size = New System.Drawing.Size(156, 17)
        Me.chkSelf.TabIndex = 1
        Me.chkSelf.Tag = "R34638"
        Me.chkSelf.Text = "仅显示与本人相关的流程"
        Me.chkSelf.UseSelectable = True
        '
        'btnDelRole
        '
        Me.btnDelRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelRole.Location = New System.Drawing.Point(470, 98)
        Me.btnDelRole.Name = "btnDelRole"
        Me.btnDelRole.Size = New System.Drawing.Size(75, 25)
        Me.btnDelRole.TabIndex = 4
        Me.btnDelRole.Tag = "52923"
        Me.btnDelRole.Text = "删除项目52923"
        Me.btnDelRole.UseSelectable = True
        '
        'btnAddUser
        '
        Me.btnAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddUser.Location = New System.Drawing.Point(470, 68)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(75, 25)
        Me.btnAddUser.TabIndex = 3
        Me.btnAddUser.Tag = "52992"
        Me.btnAddUser.Text = "添加用户52992"
        Me.btnAddUser.UseSelectable = True
        '
        'btnAddRole
        '
        Me.btnAddRole.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddRole.Location = New System.Drawing.Point(470, 38)
        Me.btnAddRole.Name = "btnAddRole"
        Me.btnAddRole.Size = New System.Drawing.Size(75, 25)
        Me.btnAddRole.TabIndex = 2
        Me.btnAddRole.Tag = "52922"
        Me.btnAddRole.Text = "添加角色R52922"
        Me.btnAddRole.UseSelectable = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(496, 431)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Tag = "2"
        Me.btnCancel.Text = "取消R2"
        Me.btnCancel.UseSelectable = True
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Highlight = True
        Me.btnOk.Location = New System.Drawing.Point(415, 431)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Tag = "48517"
        Me.btnOk.Text = "保存R48517"
        Me.btnOk.UseSelectable = True
        '
        'chkShowAll
        '
        Me.chkShowAll.AutoSize = True
        Me.chkShowAll.BackColor = System.Drawing.Color.Transparent
        Me.chkShowAll.Location = New System.Drawing.Point(7, 15)
        Me.chkShowAll.Name = "chkShowAll"
        Me.chkShowAll.Size = New System.Drawing.Size(144, 17)
        Me.chkShowAll.TabIndex = 7
        Me.chkShowAll.Tag = "R34656"
        Me.chkShowAll.Text = "进度中显示未完成任务"
        Me.chkShowAll.UseSelectable = True
        '
        'MainTabs
        '
        Me.MainTabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabs.Controls.Add(Me.SelfTab)
        Me.MainTabs.Controls.Add(Me.AdvancedTab)
        Me.MainTabs.Location = New System.Drawing.Point(12, 33)
        Me.MainTabs.Name = "TabControl1"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(559, 392)
        Me.MainTabs.TabIndex = 8
        '
        'SelfTab
        '
        Me.SelfTab.Controls.Add(Me.grd)
        Me.SelfTab.Controls.Add(Me.chkSelf)
        Me.SelfTab.Controls.Add(Me.btnAddRole)
        Me.SelfTab.Controls.Add(Me.btnAddUser)
        Me.SelfTab.Controls.Add(Me.btnDelRole)
        Me.SelfTab.Location = New System.Drawing.Point(4, 22)
        Me.SelfTab.Name = "TabPage1"
        Me.SelfTab.Padding = New System.Windows.Forms.Padding(3)
        Me.SelfTab.Size = New System.Drawing.Size(551, 366)
        Me.SelfTab.TabIndex = 0
        Me.SelfTab.Tag = "R34645"
        Me.SelfTab.Text = "权限"
        Me.SelfTab.UseVisualStyleBackColor = True
        '
        'AdvancedTab
        '
        Me.AdvancedTab.Controls.Add(Me.chkShowAll)
        Me.AdvancedTab.Location = New System.Drawing.Point(4, 22)
        Me.AdvancedTab.Name = "TabPage2"
        Me.AdvancedTab.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedTab.Size = New System.Drawing.Size(551, 366)
        Me.AdvancedTab.TabIndex = 1
        Me.AdvancedTab.Tag = "R21421"
        Me.AdvancedTab.Text = "高级"
        Me.AdvancedTab.UseVisualStyleBackColor = True
        '
        'frmDgn_WfProp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(582, 472)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_WfProp"
        Me.Tag = "R34637"
        Me.Text = "工作流设置"
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabs.ResumeLayout(False)
        Me.SelfTab.ResumeLayout(False)
        Me.SelfTab.PerformLayout()
        Me.AdvancedTab.ResumeLayout(False)
        Me.AdvancedTab.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents chkSelf As MetroFramework.Controls.MetroCheckBox
    Private WithEvents btnDelRole As MetroFramework.Controls.MetroButton
    Private WithEvents btnAddUser As MetroFramework.Controls.MetroButton
    Private WithEvents btnAddRole As MetroFramework.Controls.MetroButton
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Private WithEvents grd As ControlLibrary.MyGrid
    Private WithEvents btnOk As MetroFramework.Controls.MetroButton
    Private WithEvents chkShowAll As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents SelfTab As System.Windows.Forms.TabPage
    Friend WithEvents AdvancedTab As System.Windows.Forms.TabPage
End Class
End Namespace
