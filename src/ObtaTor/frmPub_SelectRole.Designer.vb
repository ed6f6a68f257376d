Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPub_SelectRole
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle10 = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPub_SelectRole))
        Me.grdLeft = New ControlLibrary.MyGrid()
        Me.grdRight = New ControlLibrary.MyGrid()
        Me.btnAddOne = New MetroFramework.Controls.MetroButton()
        Me.btnRemoveOne = New MetroFramework.Controls.MetroButton()
        Me.btnAddAll = New MetroFramework.Controls.MetroButton()
        Me.btnRemoveAll = New MetroFramework.Controls.MetroButton()
        Me.btnOk = New MetroFramework.Controls.MetroButton()
        Me.btnCancel = New MetroFramework.Controls.MetroButton()
        Me.RoleTree = New ControlLibrary.MyTree()
        Me.TreeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.MainSplitter = New System.Windows.Forms.SplitContainer()
        Me.SearchBox = New ControlLibrary.SearchBoxControl()
        CType(Me.grdLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainSplitter.Panel1.SuspendLayout()
        Me.MainSplitter.Panel2.SuspendLayout()
        Me.MainSplitter.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdLeft
        '
        Me.grdLeft.AllowUserToAddRows = False
        Me.grdLeft.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdLeft.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdLeft.AutoSort = True
        Me.grdLeft.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdLeft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdLeft.ChkMultiSelect = False
        Me.grdLeft.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdLeft.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLeft.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdLeft.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLeft.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdLeft.GridColor = System.Drawing.SystemColors.Control
        Me.grdLeft.ImageValue = Nothing
        Me.grdLeft.Location = New System.Drawing.Point(0, 0)
        Me.grdLeft.MultiSelectChecked = False
        Me.grdLeft.Name = "grdLeft"
        Me.grdLeft.ReadOnly = True
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdLeft.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdLeft.RowHeadersWidth = 30
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        Me.grdLeft.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdLeft.RowTemplate.Height = 23
        Me.grdLeft.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdLeft.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLeft.Size = New System.Drawing.Size(228, 398)
        Me.grdLeft.TabIndex = 0
        Me.grdLeft.Value = Nothing
        Me.grdLeft.ValueIsIcon = False
        '
        'grdRight
        '
        Me.grdRight.AllowUserToAddRows = False
        Me.grdRight.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdRight.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdRight.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRight.AutoSort = True
        Me.grdRight.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdRight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRight.ChkMultiSelect = False
        Me.grdRight.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRight.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdRight.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRight.DefaultCellStyle = DataGridViewCellStyle8
        Me.grdRight.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRight.GridColor = System.Drawing.SystemColors.Control
        Me.grdRight.ImageValue = Nothing
        Me.grdRight.Location = New System.Drawing.Point(519, 69)
        Me.grdRight.MultiSelectChecked = False
        Me.grdRight.Name = "grdRight"
        Me.grdRight.ReadOnly = True
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdRight.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdRight.RowHeadersWidth = 30
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        Me.grdRight.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdRight.RowTemplate.Height = 23
        Me.grdRight.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRight.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRight.Size = New System.Drawing.Size(220, 398)
        Me.grdRight.TabIndex = 1
        Me.grdRight.Value = Nothing
        Me.grdRight.ValueIsIcon = False
        '
        'btnAddOne
        '
        Me.btnAddOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddOne.Location = New System.Drawing.Point(438, 155)
        Me.btnAddOne.Name = "btnAddOne"
        Me.btnAddOne.Size = New System.Drawing.Size(75, 25)
        Me.btnAddOne.TabIndex = 2
        Me.btnAddOne.Text = ">"
        Me.btnAddOne.UseSelectable = True
        '
        'btnRemoveOne
        '
        Me.btnRemoveOne.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveOne.Location = New System.Drawing.Point(438, 185)
        Me.btnRemoveOne.Name = "btnRemoveOne"
        Me.btnRemoveOne.Size = New System.Drawing.Size(75, 25)
        Me.btnRemoveOne.TabIndex = 3
        Me.btnRemoveOne.Text = "<"
        Me.btnRemoveOne.UseSelectable = True
        '
        'btnAddAll
        '
        Me.btnAddAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddAll.Location = New System.Drawing.Point(438, 249)
        Me.btnAddAll.Name = "btnAddAll"
        Me.btnAddAll.Size = New System.Drawing.Size(75, 25)
        Me.btnAddAll.TabIndex = 4
        Me.btnAddAll.Text = ">>"
        Me.btnAddAll.UseSelectable = True
        '
        'btnRemoveAll
        '
        Me.btnRemoveAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveAll.Location = New System.Drawing.Point(438, 278)
        Me.btnRemoveAll.Name = "btnRemoveAll"
        Me.btnRemoveAll.Size = New System.Drawing.Size(75, 25)
        Me.btnRemoveAll.TabIndex = 5
        Me.btnRemoveAll.Text = "<<"
        Me.btnRemoveAll.UseSelectable = True
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Highlight = True
        Me.btnOk.Location = New System.Drawing.Point(583, 473)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Tag = "R1"
        Me.btnOk.Text = "确定"
        Me.btnOk.UseSelectable = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(664, 473)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Tag = "R2"
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseSelectable = True
        '
        'tv
        '
        Me.RoleTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RoleTree.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.RoleTree.FullRowSelect = True
        Me.RoleTree.HideSelection = False
        Me.RoleTree.HotTracking = True
        Me.RoleTree.ImageIndex = 0
        Me.RoleTree.ImageList = Me.TreeImages
        Me.RoleTree.Indent = 21
        Me.RoleTree.ItemHeight = 23
        Me.RoleTree.LeafOnly = False
        Me.RoleTree.Location = New System.Drawing.Point(0, 0)
        Me.RoleTree.MultiSelect = False
        Me.RoleTree.Name = "tv"
        Me.RoleTree.SelectedImageIndex = 0
        Me.RoleTree.ShowLines = False
        Me.RoleTree.Size = New System.Drawing.Size(189, 398)
        Me.RoleTree.TabIndex = 8
        '
        'TreeImageList
        '
        Me.TreeImages.ImageStream = CType(resources.GetObject("TreeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeImages.Images.SetKeyName(0, "folder.ico")
        '
        'spt
        '
        Me.MainSplitter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainSplitter.Location = New System.Drawing.Point(11, 69)
        Me.MainSplitter.Name = "spt"
        '
        'spt.Panel1
        '
        Me.MainSplitter.Panel1.Controls.Add(Me.RoleTree)
        '
        'spt.Panel2
        '
        Me.MainSplitter.Panel2.Controls.Add(Me.grdLeft)
        Me.MainSplitter.Size = New System.Drawing.Size(421, 398)
        Me.MainSplitter.SplitterDistance = 189
        Me.MainSplitter.TabIndex = 9
        '
        'uo_SearchBox
        '
        Me.SearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.SearchBox.BackColor = System.Drawing.SystemColors.Control
        Me.SearchBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.SearchBox.Grid = Nothing
        Me.SearchBox.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.SearchBox.Location = New System.Drawing.Point(10, 42)
        Me.SearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SearchBox.Name = "uo_SearchBox"
        Me.SearchBox.Size = New System.Drawing.Size(195, 21)
        Me.SearchBox.TabIndex = 10
        '
        'frmPub_SelectRole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(753, 511)
        Me.Controls.Add(Me.SearchBox)
        Me.Controls.Add(Me.MainSplitter)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnRemoveAll)
        Me.Controls.Add(Me.btnAddAll)
        Me.Controls.Add(Me.btnRemoveOne)
        Me.Controls.Add(Me.btnAddOne)
        Me.Controls.Add(Me.grdRight)
        Me.Name = "frmPub_SelectRole"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "26900"
        Me.Text = "选择角色26900"
        CType(Me.grdLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.Panel1.ResumeLayout(False)
        Me.MainSplitter.Panel2.ResumeLayout(False)
        CType(Me.MainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainSplitter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents grdLeft As ControlLibrary.MyGrid
    Private WithEvents grdRight As ControlLibrary.MyGrid
    Private WithEvents btnAddOne As MetroFramework.Controls.MetroButton
    Private WithEvents btnRemoveOne As MetroFramework.Controls.MetroButton
    Private WithEvents btnAddAll As MetroFramework.Controls.MetroButton
    Private WithEvents btnRemoveAll As MetroFramework.Controls.MetroButton
    Private WithEvents btnOk As MetroFramework.Controls.MetroButton
    Private WithEvents btnCancel As MetroFramework.Controls.MetroButton
    Friend WithEvents RoleTree As ControlLibrary.MyTree
    Friend WithEvents MainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents TreeImages As System.Windows.Forms.ImageList
    Friend WithEvents SearchBox As ControlLibrary.SearchBoxControl
End Class
End Namespace
