Option Explicit On
Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_AttchFldJoin
#Region "Windows 窗体设计器生成的代码 "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents cboDatatables As ControlLibrary.MyNoEditCbo
    Private WithEvents btnSelect As MetroFramework.Controls.MetroButton
    Private WithEvents lblTbl As MetroFramework.Controls.MetroLabel
    Private WithEvents gbxJoin As ControlLibrary.MyGroupBox
    Private WithEvents grdJoin As ControlLibrary.MyGrid
    Private WithEvents gbxFld As ControlLibrary.MyGroupBox
    Private WithEvents grdFld As ControlLibrary.MyGrid
    Private WithEvents btnRemove As MetroFramework.Controls.MetroButton
    Private WithEvents btnAdd As MetroFramework.Controls.MetroButton
    Friend WithEvents SearchBox As ControlLibrary.SearchBoxControl
    Private WithEvents chkFldBind As MetroFramework.Controls.MetroCheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmdCancel = New MetroFramework.Controls.MetroButton
        Me.cmdOk = New MetroFramework.Controls.MetroButton
        Me.btnSelect = New MetroFramework.Controls.MetroButton
        Me.lblTbl = New MetroFramework.Controls.MetroLabel
        Me.gbxFld = New ControlLibrary.MyGroupBox(Me.components)
        Me.chkFldBind = New MetroFramework.Controls.MetroCheckBox
        Me.SearchBox = New ControlLibrary.SearchBoxControl
        Me.grdFld = New ControlLibrary.MyGrid
        Me.gbxJoin = New ControlLibrary.MyGroupBox(Me.components)
        Me.btnRemove = New MetroFramework.Controls.MetroButton
        Me.btnAdd = New MetroFramework.Controls.MetroButton
        Me.grdJoin = New ControlLibrary.MyGrid
        Me.cboDatatables = New ControlLibrary.MyNoEditCbo
        Me.gbxFld.SuspendLayout()
        CType(Me.grdFld, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbxJoin.SuspendLayout()
        CType(Me.grdJoin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(527, 546)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(86, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(435, 546)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(86, 25)
        Me.cmdOk.TabIndex = 7
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.BackColor = System.Drawing.SystemColors.Control
        Me.btnSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(552, 46)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(65, 25)
        Me.btnSelect.TabIndex = 2
        Me.btnSelect.Tag = "24026"
        Me.btnSelect.Text = "..."
        Me.btnSelect.UseSelectable = True
        '
        'lblTbl
        '
        Me.lblTbl.AutoSize = True
        Me.lblTbl.BackColor = System.Drawing.Color.Transparent
        Me.lblTbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTbl.Location = New System.Drawing.Point(13, 46)
        Me.lblTbl.Name = "lblTbl"
        Me.lblTbl.Size = New System.Drawing.Size(82, 20)
        Me.lblTbl.TabIndex = 34
        Me.lblTbl.Tag = "87207"
        Me.lblTbl.Text = "引用数据表:"
        '
        'gbxFld
        '
        Me.gbxFld.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxFld.BackColor = System.Drawing.Color.Transparent
        Me.gbxFld.Controls.Add(Me.chkFldBind)
        Me.gbxFld.Controls.Add(Me.SearchBox)
        Me.gbxFld.Controls.Add(Me.grdFld)
        Me.gbxFld.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.gbxFld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxFld.Location = New System.Drawing.Point(13, 258)
        Me.gbxFld.Name = "gbxFld"
        Me.gbxFld.Size = New System.Drawing.Size(605, 270)
        Me.gbxFld.TabIndex = 36
        Me.gbxFld.TabStop = False
        Me.gbxFld.Tag = "87209"
        Me.gbxFld.Text = "引用字段"
        '
        'chkFldBind
        '
        Me.chkFldBind.BackColor = System.Drawing.Color.Transparent
        Me.chkFldBind.Checked = True
        Me.chkFldBind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFldBind.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFldBind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFldBind.Location = New System.Drawing.Point(10, 25)
        Me.chkFldBind.Name = "chkFldBind"
        Me.chkFldBind.Size = New System.Drawing.Size(393, 18)
        Me.chkFldBind.TabIndex = 28
        Me.chkFldBind.Tag = "87223"
        Me.chkFldBind.Text = "绑定到本表上的未创建字段"
        Me.chkFldBind.UseSelectable = True
        '
        'SearchBox
        '
        Me.SearchBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SearchBox.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.SearchBox.CanCollopse = False
        Me.SearchBox.CanUpDownWhenNoResult = False
        Me.SearchBox.CircularSearch = True
        Me.SearchBox.Collopsed = False
        Me.SearchBox.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchBox.Grid = Nothing
        Me.SearchBox.Location = New System.Drawing.Point(201, 52)
        Me.SearchBox.Margin = New System.Windows.Forms.Padding(0)
        Me.SearchBox.Name = "uo_Search"
        Me.SearchBox.SearchTxtContent = ""
        Me.SearchBox.SelectedIndex = 1
        Me.SearchBox.Size = New System.Drawing.Size(394, 23)
        Me.SearchBox.TabIndex = 9
        '
        'grdFld
        '
        Me.grdFld.AllowUserToAddRows = False
        Me.grdFld.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdFld.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdFld.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFld.AutoSort = True
        Me.grdFld.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdFld.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdFld.CanPaste2Popup = False
        Me.grdFld.ChkMultiSelect = True
        Me.grdFld.ClickCellToChecked = True
        Me.grdFld.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFld.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdFld.ColumnHeadersHeight = 30
        Me.grdFld.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFld.DefaultCellStyle = DataGridViewCellStyle4
        Me.grdFld.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdFld.GridColor = System.Drawing.SystemColors.Control
        Me.grdFld.ImageValue = Nothing
        Me.grdFld.Location = New System.Drawing.Point(10, 78)
        Me.grdFld.MultiSelectChecked = False
        Me.grdFld.Name = "grdFld"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdFld.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdFld.RowHeadersWidth = 30
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        Me.grdFld.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdFld.RowTemplate.Height = 23
        Me.grdFld.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdFld.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFld.Size = New System.Drawing.Size(585, 187)
        Me.grdFld.TabIndex = 6
        Me.grdFld.Value = Nothing
        Me.grdFld.ValueIsIcon = False
        '
        'gbxJoin
        '
        Me.gbxJoin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbxJoin.BackColor = System.Drawing.Color.Transparent
        Me.gbxJoin.Controls.Add(Me.btnRemove)
        Me.gbxJoin.Controls.Add(Me.btnAdd)
        Me.gbxJoin.Controls.Add(Me.grdJoin)
        Me.gbxJoin.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.gbxJoin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbxJoin.Location = New System.Drawing.Point(13, 86)
        Me.gbxJoin.Name = "gbxJoin"
        Me.gbxJoin.Size = New System.Drawing.Size(605, 160)
        Me.gbxJoin.TabIndex = 35
        Me.gbxJoin.TabStop = False
        Me.gbxJoin.Tag = "87208"
        Me.gbxJoin.Text = "关联关系"
        '
        'btnRemove
        '
        Me.btnRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemove.BackColor = System.Drawing.SystemColors.Control
        Me.btnRemove.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRemove.Location = New System.Drawing.Point(551, 129)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(44, 25)
        Me.btnRemove.TabIndex = 5
        Me.btnRemove.Tag = ""
        Me.btnRemove.Text = "-"
        Me.btnRemove.UseSelectable = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Location = New System.Drawing.Point(501, 129)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(44, 25)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Tag = ""
        Me.btnAdd.Text = "+"
        Me.btnAdd.UseSelectable = True
        '
        'grdJoin
        '
        Me.grdJoin.AllowUserToAddRows = False
        Me.grdJoin.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grdJoin.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdJoin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdJoin.AutoSort = True
        Me.grdJoin.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdJoin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdJoin.CanPaste2Popup = False
        Me.grdJoin.ChkMultiSelect = True
        Me.grdJoin.ClickCellToChecked = True
        Me.grdJoin.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdJoin.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdJoin.ColumnHeadersHeight = 30
        Me.grdJoin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdJoin.DefaultCellStyle = DataGridViewCellStyle9
        Me.grdJoin.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdJoin.GridColor = System.Drawing.SystemColors.Control
        Me.grdJoin.ImageValue = Nothing
        Me.grdJoin.Location = New System.Drawing.Point(10, 25)
        Me.grdJoin.MultiSelectChecked = False
        Me.grdJoin.Name = "grdJoin"
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdJoin.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdJoin.RowHeadersWidth = 30
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        Me.grdJoin.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdJoin.RowTemplate.Height = 23
        Me.grdJoin.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdJoin.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdJoin.Size = New System.Drawing.Size(585, 98)
        Me.grdJoin.TabIndex = 3
        Me.grdJoin.Value = Nothing
        Me.grdJoin.ValueIsIcon = False
        '
        'cboDatatables
        '
        Me.cboDatatables.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDatatables.DisplayMember = "text"
        Me.cboDatatables.Font = New System.Drawing.Font("微软雅黑", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cboDatatables.ItemData = Nothing
        Me.cboDatatables.ItemHeight = 22
        Me.cboDatatables.Location = New System.Drawing.Point(120, 43)
        Me.cboDatatables.Name = "cboDatatables"
        Me.cboDatatables.Size = New System.Drawing.Size(414, 28)
        Me.cboDatatables.TabIndex = 1
        Me.cboDatatables.UseSelectable = True
        Me.cboDatatables.ValueMember = "item"
        '
        'frmDgn_AttchFldJoin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 594)
        Me.Controls.Add(Me.gbxFld)
        Me.Controls.Add(Me.gbxJoin)
        Me.Controls.Add(Me.lblTbl)
        Me.Controls.Add(Me.cboDatatables)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.MaximizeBox = True
        Me.MinimumSize = New System.Drawing.Size(636, 594)
        Me.Name = "frmDgn_AttchFldJoin"
        Me.Text = "引用字段"
        Me.gbxFld.ResumeLayout(False)
        CType(Me.grdFld, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbxJoin.ResumeLayout(False)
        CType(Me.grdJoin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
