<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FieldStandardDialog
    Inherits ObtaTor.BaseDialogForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.cmdSelStd = New MetroFramework.Controls.MetroButton()
        Me.txtStdName = New MetroFramework.Controls.MetroTextBox()
        Me.txtFld = New MetroFramework.Controls.MetroTextBox()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        Me.P1 = New System.Windows.Forms.TabPage()
        Me.MatchButton = New MetroFramework.Controls.MetroButton()
        Me.grdList = New ControlLibrary.MyGrid()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me.P1.SuspendLayout()
        CType(Me.grdList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.Color.Transparent
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(473, 508)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(73, 30)
        Me.cmdOk.TabIndex = 27
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "确定"
        Me.cmdOk.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.Color.Transparent
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(552, 508)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(73, 30)
        Me.cmdCancel.TabIndex = 26
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdSelStd
        '
        Me.cmdSelStd.BackColor = System.Drawing.Color.Transparent
        Me.cmdSelStd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelStd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelStd.Location = New System.Drawing.Point(575, 72)
        Me.cmdSelStd.Name = "cmdSelStd"
        Me.cmdSelStd.Size = New System.Drawing.Size(44, 25)
        Me.cmdSelStd.TabIndex = 5
        Me.cmdSelStd.Tag = "25623"
        Me.cmdSelStd.Text = "... 25623"
        Me.cmdSelStd.UseSelectable = True
        '
        'txtStdName
        '
        Me.txtStdName.CustomButton.Image = Nothing
        Me.txtStdName.CustomButton.Location = New System.Drawing.Point(445, 1)
        Me.txtStdName.CustomButton.Name = ""
        Me.txtStdName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtStdName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtStdName.CustomButton.TabIndex = 1
        Me.txtStdName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtStdName.CustomButton.UseSelectable = True
        Me.txtStdName.CustomButton.Visible = False
        Me.txtStdName.Lines = New String(-1) {}
        Me.txtStdName.Location = New System.Drawing.Point(103, 72)
        Me.txtStdName.MaxLength = 32767
        Me.txtStdName.Name = "txtStdName"
        Me.txtStdName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtStdName.ReadOnly = True
        Me.txtStdName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtStdName.SelectedText = ""
        Me.txtStdName.SelectionLength = 0
        Me.txtStdName.SelectionStart = 0
        Me.txtStdName.ShortcutsEnabled = True
        Me.txtStdName.Size = New System.Drawing.Size(469, 25)
        Me.txtStdName.TabIndex = 3
        Me.txtStdName.UseSelectable = True
        Me.txtStdName.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.txtStdName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtStdName.WordWrap = True
        '
        'txtFld
        '
        Me.txtFld.CustomButton.Image = Nothing
        Me.txtFld.CustomButton.Location = New System.Drawing.Point(445, 1)
        Me.txtFld.CustomButton.Name = ""
        Me.txtFld.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFld.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFld.CustomButton.TabIndex = 1
        Me.txtFld.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFld.CustomButton.UseSelectable = True
        Me.txtFld.CustomButton.Visible = False
        Me.txtFld.Lines = New String(-1) {}
        Me.txtFld.Location = New System.Drawing.Point(103, 41)
        Me.txtFld.MaxLength = 32767
        Me.txtFld.Name = "txtFld"
        Me.txtFld.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFld.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFld.SelectedText = ""
        Me.txtFld.SelectionLength = 0
        Me.txtFld.SelectionStart = 0
        Me.txtFld.ShortcutsEnabled = True
        Me.txtFld.Size = New System.Drawing.Size(469, 25)
        Me.txtFld.TabIndex = 2
        Me.txtFld.UseSelectable = True
        Me.txtFld.WaterMarkColor = System.Drawing.Color.FromArgb(109, 109, 109)
        Me.txtFld.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFld.WordWrap = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(7, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "R25609"
        Me.Label1.Text = "字段名："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(7, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "R25621"
        Me.Label2.Text = "数据规范："
        '
        'P1
        '
        Me.P1.Controls.Add(Me.MatchButton)
        Me.P1.Controls.Add(Me.grdList)
        Me.P1.Location = New System.Drawing.Point(4, 22)
        Me.P1.Name = "P1"
        Me.P1.Padding = New System.Windows.Forms.Padding(3)
        Me.P1.Size = New System.Drawing.Size(612, 365)
        Me.P1.TabIndex = 1
        Me.P1.Tag = "25708"
        Me.P1.Text = "列表选择"
        '
        'MatchButton
        '
        Me.MatchButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MatchButton.Location = New System.Drawing.Point(499, 6)
        Me.MatchButton.Name = "btnMatch"
        Me.MatchButton.Size = New System.Drawing.Size(107, 23)
        Me.MatchButton.TabIndex = 26
        Me.MatchButton.Tag = "R36156"
        Me.MatchButton.Text = "快速匹配"
        Me.MatchButton.UseSelectable = True
        '
        'grdList
        '
        Me.grdList.AllowUserToAddRows = False
        Me.grdList.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(247, 247, 248)
        Me.grdList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdList.AutoSort = True
        Me.grdList.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grdList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdList.ChkMultiSelect = False
        Me.grdList.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(204, 232, 255)
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdList.ColumnHeadersHeight = 30
        Me.grdList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(204, 232, 255)
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdList.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdList.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdList.GridColor = System.Drawing.SystemColors.Control
        Me.grdList.ImageValue = Nothing
        Me.grdList.Location = New System.Drawing.Point(3, 6)
        Me.grdList.MultiSelectChecked = False
        Me.grdList.Name = "grdList"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(204, 232, 255)
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdList.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdList.RowHeadersWidth = 30
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        Me.grdList.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdList.RowTemplate.Height = 23
        Me.grdList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdList.Size = New System.Drawing.Size(490, 353)
        Me.grdList.TabIndex = 25
        Me.grdList.Value = Nothing
        Me.grdList.ValueIsIcon = False
        '
        'SSTab1
        '
        Me.SSTab1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SSTab1.Controls.Add(Me.P1)
        Me.SSTab1.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(9, 103)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(620, 391)
        Me.SSTab1.TabIndex = 6
        Me.SSTab1.Visible = False
        '
        'FieldStandardDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(639, 550)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdSelStd)
        Me.Controls.Add(Me.txtStdName)
        Me.Controls.Add(Me.txtFld)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SSTab1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(3, 40)
        Me.MaximizeBox = True
        Me.Name = "frmDgn_FldStds_Word"
        Me.Padding = New System.Windows.Forms.Padding(80, 120, 80, 80)
        Me.Tag = "25676"
        Me.Text = "字段数据规范设置"
        Me.P1.ResumeLayout(False)
        CType(Me.grdList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdSelStd As MetroFramework.Controls.MetroButton
    Private WithEvents txtStdName As MetroFramework.Controls.MetroTextBox
    Private WithEvents txtFld As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents P1 As System.Windows.Forms.TabPage
    Private WithEvents SSTab1 As System.Windows.Forms.TabControl
    Friend WithEvents MatchButton As MetroFramework.Controls.MetroButton
    Private WithEvents grdList As ControlLibrary.MyGrid
End Class
