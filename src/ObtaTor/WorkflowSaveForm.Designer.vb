Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WorkflowSaveForm
#Region "Windows 窗体设计器生成的代码 "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> Overloads Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents cmdClose As MetroFramework.Controls.MetroButton
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label7 As MetroFramework.Controls.MetroLabel
    Private WithEvents txtFileName As MetroFramework.Controls.MetroTextBox
    Private WithEvents Frame2 As System.Windows.Forms.GroupBox
    Private WithEvents txtUserName As MetroFramework.Controls.MetroLabel
    Private WithEvents txtRt As MetroFramework.Controls.MetroLabel
    Private WithEvents txtStartTime As MetroFramework.Controls.MetroLabel
    Private WithEvents P0 As System.Windows.Forms.TabPage
    Private WithEvents grd As ControlLibrary.MyGrid
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents P1 As System.Windows.Forms.TabPage
    Private WithEvents tabs As System.Windows.Forms.TabControl
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.cmdOk = New MetroFramework.Controls.MetroButton
        Me.cmdCancel = New MetroFramework.Controls.MetroButton
        Me.cmdClose = New MetroFramework.Controls.MetroButton
        Me.tabs = New System.Windows.Forms.TabControl
        Me.P0 = New System.Windows.Forms.TabPage
        Me.Label3 = New MetroFramework.Controls.MetroLabel
        Me.Label2 = New MetroFramework.Controls.MetroLabel
        Me.Label7 = New MetroFramework.Controls.MetroLabel
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.txtFileName = New MetroFramework.Controls.MetroTextBox
        Me.chkSaveLocal = New MetroFramework.Controls.MetroCheckBox
        Me.cmdBrowse = New MetroFramework.Controls.MetroButton
        Me.txtUserName = New MetroFramework.Controls.MetroLabel
        Me.txtRt = New MetroFramework.Controls.MetroLabel
        Me.txtStartTime = New MetroFramework.Controls.MetroLabel
        Me.P1 = New System.Windows.Forms.TabPage
        Me.grd = New ControlLibrary.MyGrid
        Me.Label1 = New MetroFramework.Controls.MetroLabel
        Me.tabs.SuspendLayout()
        Me.P0.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.P1.SuspendLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Highlight = True
        Me.cmdOk.Location = New System.Drawing.Point(319, 64)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(81, 23)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Tag = "R53007"
        Me.cmdOk.Text = "保存"
        Me.cmdOk.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(319, 123)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(81, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "取消"
        Me.cmdCancel.UseSelectable = True
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(319, 94)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(81, 23)
        Me.cmdClose.TabIndex = 1
        Me.cmdClose.Tag = "R53008"
        Me.cmdClose.Text = "不保存"
        Me.cmdClose.UseSelectable = True
        '
        'tabs
        '
        Me.tabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.P0)
        Me.tabs.Controls.Add(Me.P1)
        Me.tabs.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tabs.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabs.Location = New System.Drawing.Point(11, 44)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(301, 255)
        Me.tabs.TabIndex = 9
        '
        'P0
        '
        Me.P0.BackColor = System.Drawing.SystemColors.Window
        Me.P0.Controls.Add(Me.Label3)
        Me.P0.Controls.Add(Me.Label2)
        Me.P0.Controls.Add(Me.Label7)
        Me.P0.Controls.Add(Me.Frame2)
        Me.P0.Controls.Add(Me.txtUserName)
        Me.P0.Controls.Add(Me.txtRt)
        Me.P0.Controls.Add(Me.txtStartTime)
        Me.P0.Location = New System.Drawing.Point(4, 22)
        Me.P0.Name = "P0"
        Me.P0.Size = New System.Drawing.Size(293, 229)
        Me.P0.TabIndex = 0
        Me.P0.Tag = "R26801"
        Me.P0.Text = "常规"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.FontSize = MetroFramework.MetroLabelSize.Small
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Tag = "26812"
        Me.Label3.Text = "Filler:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.FontSize = MetroFramework.MetroLabelSize.Small
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Tag = "26805"
        Me.Label2.Text = "Report Name:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.FontSize = MetroFramework.MetroLabelSize.Small
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(14, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Tag = "26813"
        Me.Label7.Text = "Fill Time:"
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.txtFileName)
        Me.Frame2.Controls.Add(Me.chkSaveLocal)
        Me.Frame2.Controls.Add(Me.cmdBrowse)
        Me.Frame2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 114)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(276, 104)
        Me.Frame2.TabIndex = 12
        Me.Frame2.TabStop = False
        Me.Frame2.Tag = "26804"
        Me.Frame2.Text = "保存选项"
        '
        'txtFileName
        '
        Me.txtFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileName.CustomButton.Image = Nothing
        Me.txtFileName.CustomButton.Location = New System.Drawing.Point(218, 1)
        Me.txtFileName.CustomButton.Name = ""
        Me.txtFileName.CustomButton.Size = New System.Drawing.Size(23, 23)
        Me.txtFileName.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtFileName.CustomButton.TabIndex = 1
        Me.txtFileName.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtFileName.CustomButton.UseSelectable = True
        Me.txtFileName.CustomButton.Visible = False
        Me.txtFileName.Enabled = False
        Me.txtFileName.Lines = New String(-1) {}
        Me.txtFileName.Location = New System.Drawing.Point(24, 46)
        Me.txtFileName.MaxLength = 32767
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtFileName.ReadOnly = True
        Me.txtFileName.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtFileName.SelectedText = ""
        Me.txtFileName.SelectionLength = 0
        Me.txtFileName.SelectionStart = 0
        Me.txtFileName.ShortcutsEnabled = True
        Me.txtFileName.Size = New System.Drawing.Size(242, 25)
        Me.txtFileName.TabIndex = 7
        Me.txtFileName.UseSelectable = True
        Me.txtFileName.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtFileName.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtFileName.WordWrap = True
        '
        'chkSaveLocal
        '
        Me.chkSaveLocal.BackColor = System.Drawing.Color.Transparent
        Me.chkSaveLocal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSaveLocal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSaveLocal.Location = New System.Drawing.Point(8, 22)
        Me.chkSaveLocal.Name = "chkSaveLocal"
        Me.chkSaveLocal.Size = New System.Drawing.Size(237, 16)
        Me.chkSaveLocal.TabIndex = 6
        Me.chkSaveLocal.Tag = "26806"
        Me.chkSaveLocal.Text = "保存本地副本"
        Me.chkSaveLocal.UseSelectable = True
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBrowse.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBrowse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBrowse.Enabled = False
        Me.cmdBrowse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBrowse.Location = New System.Drawing.Point(233, 73)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(33, 21)
        Me.cmdBrowse.TabIndex = 8
        Me.cmdBrowse.Text = "..."
        Me.cmdBrowse.UseSelectable = True
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.Color.Transparent
        Me.txtUserName.FontSize = MetroFramework.MetroLabelSize.Small
        Me.txtUserName.Location = New System.Drawing.Point(110, 48)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(174, 14)
        Me.txtUserName.TabIndex = 4
        Me.txtUserName.Text = "name"
        Me.txtUserName.UseSelectable = True
        '
        'txtRt
        '
        Me.txtRt.BackColor = System.Drawing.Color.Transparent
        Me.txtRt.FontSize = MetroFramework.MetroLabelSize.Small
        Me.txtRt.Location = New System.Drawing.Point(110, 20)
        Me.txtRt.Name = "txtRt"
        Me.txtRt.Size = New System.Drawing.Size(174, 14)
        Me.txtRt.TabIndex = 3
        Me.txtRt.Text = "rt"
        Me.txtRt.UseSelectable = True
        '
        'txtStartTime
        '
        Me.txtStartTime.BackColor = System.Drawing.Color.Transparent
        Me.txtStartTime.FontSize = MetroFramework.MetroLabelSize.Small
        Me.txtStartTime.Location = New System.Drawing.Point(110, 76)
        Me.txtStartTime.Name = "txtStartTime"
        Me.txtStartTime.Size = New System.Drawing.Size(174, 14)
        Me.txtStartTime.TabIndex = 5
        Me.txtStartTime.Text = "date"
        Me.txtStartTime.UseSelectable = True
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.SystemColors.Window
        Me.P1.Controls.Add(Me.grd)
        Me.P1.Controls.Add(Me.Label1)
        Me.P1.Location = New System.Drawing.Point(4, 22)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(293, 229)
        Me.P1.TabIndex = 1
        Me.P1.Tag = "R26802"
        Me.P1.Text = "工作流"
        '
        'grd
        '
        Me.grd.AllowUserToAddRows = False
        Me.grd.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.grd.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grd.AutoSort = True
        Me.grd.BackgroundColor = System.Drawing.SystemColors.Window
        Me.grd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grd.ChkMultiSelect = False
        Me.grd.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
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
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grd.DefaultCellStyle = DataGridViewCellStyle3
        Me.grd.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grd.GridColor = System.Drawing.SystemColors.Control
        Me.grd.ImageValue = Nothing
        Me.grd.Location = New System.Drawing.Point(12, 35)
        Me.grd.MultiSelectChecked = False
        Me.grd.Name = "grd"
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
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
        Me.grd.Size = New System.Drawing.Size(270, 183)
        Me.grd.TabIndex = 10
        Me.grd.Value = Nothing
        Me.grd.ValueIsIcon = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Tag = "26807"
        Me.Label1.Text = "请选择后续任务执行人："
        '
        'frmRun_CaseSave
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(415, 305)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.tabs)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = False
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = True
        Me.MinimumSize = New System.Drawing.Size(415, 305)
        Me.Name = "frmRun_CaseSave"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "R26800"
        Me.Text = "保存表单"
        Me.tabs.ResumeLayout(False)
        Me.P0.ResumeLayout(False)
        Me.P0.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.P1.ResumeLayout(False)
        Me.P1.PerformLayout()
        CType(Me.grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

    Private WithEvents chkSaveLocal As MetroFramework.Controls.MetroCheckBox
    Private WithEvents cmdBrowse As MetroFramework.Controls.MetroButton
End Class
End Namespace
