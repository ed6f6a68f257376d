Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRun_PopOcr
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.SelectFileLabel = New System.Windows.Forms.Label()
        Me.FilePathBox = New System.Windows.Forms.TextBox()
        Me.BrowseButton = New System.Windows.Forms.Button()
        Me.NoticeLabel = New System.Windows.Forms.Label()
        Me.InvoiceFileChooser = New System.Windows.Forms.OpenFileDialog()
        Me.RecognizeButton = New System.Windows.Forms.Button()
        Me.tab = New System.Windows.Forms.TabControl()
        Me.MainTab = New System.Windows.Forms.TabPage()
        Me.MainResultGrid = New ControlLibrary.MyGrid()
        Me.DetailTab = New System.Windows.Forms.TabPage()
        Me.DetailResultGrid = New ControlLibrary.MyGrid()
        Me.tab.SuspendLayout()
        Me.MainTab.SuspendLayout()
        CType(Me.MainResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailTab.SuspendLayout()
        CType(Me.DetailResultGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SelectFileLabel
        '
        Me.SelectFileLabel.AutoSize = True
        Me.SelectFileLabel.Location = New System.Drawing.Point(26, 86)
        Me.SelectFileLabel.Margin = New System.Windows.Forms.Padding(16, 0, 16, 0)
        Me.SelectFileLabel.Name = "Label1"
        Me.SelectFileLabel.Size = New System.Drawing.Size(154, 24)
        Me.SelectFileLabel.TabIndex = 2
        Me.SelectFileLabel.Tag = "R85200"
        Me.SelectFileLabel.Text = "选择图像文件"
        '
        'FilePathBox
        '
        Me.FilePathBox.Location = New System.Drawing.Point(191, 83)
        Me.FilePathBox.Margin = New System.Windows.Forms.Padding(16)
        Me.FilePathBox.Name = "txtFile"
        Me.FilePathBox.Size = New System.Drawing.Size(566, 35)
        Me.FilePathBox.TabIndex = 3
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(789, 76)
        Me.BrowseButton.Margin = New System.Windows.Forms.Padding(16)
        Me.BrowseButton.Name = "btnFile"
        Me.BrowseButton.Size = New System.Drawing.Size(221, 44)
        Me.BrowseButton.TabIndex = 4
        Me.BrowseButton.Tag = "R85203"
        Me.BrowseButton.Text = "浏览"
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'NoticeLabel
        '
        Me.NoticeLabel.AutoSize = True
        Me.NoticeLabel.ForeColor = System.Drawing.Color.Red
        Me.NoticeLabel.Location = New System.Drawing.Point(26, 162)
        Me.NoticeLabel.Margin = New System.Windows.Forms.Padding(16, 0, 16, 0)
        Me.NoticeLabel.Name = "Label2"
        Me.NoticeLabel.Size = New System.Drawing.Size(574, 24)
        Me.NoticeLabel.TabIndex = 5
        Me.NoticeLabel.Tag = "R85201"
        Me.NoticeLabel.Text = "注意：测试云服务API需要消耗腾讯云中对应的资源。"
        '
        'InvoiceFileChooser
        '
        Me.InvoiceFileChooser.FileName = "openFile"
        '
        'RecognizeButton
        '
        Me.RecognizeButton.Location = New System.Drawing.Point(789, 152)
        Me.RecognizeButton.Margin = New System.Windows.Forms.Padding(16)
        Me.RecognizeButton.Name = "btnTest"
        Me.RecognizeButton.Size = New System.Drawing.Size(221, 44)
        Me.RecognizeButton.TabIndex = 7
        Me.RecognizeButton.Tag = "R85204"
        Me.RecognizeButton.Text = "识别"
        Me.RecognizeButton.UseVisualStyleBackColor = True
        '
        'tab
        '
        Me.tab.Controls.Add(Me.MainTab)
        Me.tab.Controls.Add(Me.DetailTab)
        Me.tab.Location = New System.Drawing.Point(30, 210)
        Me.tab.Margin = New System.Windows.Forms.Padding(24)
        Me.tab.Name = "tab"
        Me.tab.SelectedIndex = 0
        Me.tab.Size = New System.Drawing.Size(980, 488)
        Me.tab.TabIndex = 8
        '
        'MainTab
        '
        Me.MainTab.Controls.Add(Me.MainResultGrid)
        Me.MainTab.Location = New System.Drawing.Point(8, 39)
        Me.MainTab.Margin = New System.Windows.Forms.Padding(12)
        Me.MainTab.Name = "tabMain"
        Me.MainTab.Padding = New System.Windows.Forms.Padding(12)
        Me.MainTab.Size = New System.Drawing.Size(964, 441)
        Me.MainTab.TabIndex = 0
        Me.MainTab.Tag = "R85205"
        Me.MainTab.Text = "单项返回内容"
        Me.MainTab.UseVisualStyleBackColor = True
        '
        'MainResultGrid
        '
        Me.MainResultGrid.AllowUserToAddRows = False
        Me.MainResultGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.MainResultGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.MainResultGrid.AutoSort = True
        Me.MainResultGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.MainResultGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MainResultGrid.ChkMultiSelect = False
        Me.MainResultGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.MainResultGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.MainResultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MainResultGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.MainResultGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.MainResultGrid.GridColor = System.Drawing.SystemColors.Control
        Me.MainResultGrid.ImageValue = Nothing
        Me.MainResultGrid.Location = New System.Drawing.Point(12, 12)
        Me.MainResultGrid.Margin = New System.Windows.Forms.Padding(12)
        Me.MainResultGrid.MultiSelectChecked = False
        Me.MainResultGrid.Name = "grdMain"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.MainResultGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.MainResultGrid.RowHeadersWidth = 30
        Me.MainResultGrid.RowTemplate.Height = 23
        Me.MainResultGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MainResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MainResultGrid.Size = New System.Drawing.Size(940, 417)
        Me.MainResultGrid.TabIndex = 0
        Me.MainResultGrid.Value = Nothing
        Me.MainResultGrid.ValueIsIcon = False
        '
        'DetailTab
        '
        Me.DetailTab.Controls.Add(Me.DetailResultGrid)
        Me.DetailTab.Location = New System.Drawing.Point(8, 39)
        Me.DetailTab.Margin = New System.Windows.Forms.Padding(12)
        Me.DetailTab.Name = "tabDetail"
        Me.DetailTab.Padding = New System.Windows.Forms.Padding(12)
        Me.DetailTab.Size = New System.Drawing.Size(964, 441)
        Me.DetailTab.TabIndex = 1
        Me.DetailTab.Tag = "R85206"
        Me.DetailTab.Text = "明细返回内容"
        Me.DetailTab.UseVisualStyleBackColor = True
        '
        'DetailResultGrid
        '
        Me.DetailResultGrid.AllowUserToAddRows = False
        Me.DetailResultGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.DetailResultGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DetailResultGrid.AutoSort = True
        Me.DetailResultGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DetailResultGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DetailResultGrid.ChkMultiSelect = False
        Me.DetailResultGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DetailResultGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DetailResultGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DetailResultGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.DetailResultGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DetailResultGrid.GridColor = System.Drawing.SystemColors.Control
        Me.DetailResultGrid.ImageValue = Nothing
        Me.DetailResultGrid.Location = New System.Drawing.Point(12, 12)
        Me.DetailResultGrid.Margin = New System.Windows.Forms.Padding(12)
        Me.DetailResultGrid.MultiSelectChecked = False
        Me.DetailResultGrid.Name = "grdDetail"
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.DetailResultGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DetailResultGrid.RowHeadersWidth = 30
        Me.DetailResultGrid.RowTemplate.Height = 23
        Me.DetailResultGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DetailResultGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DetailResultGrid.Size = New System.Drawing.Size(940, 417)
        Me.DetailResultGrid.TabIndex = 0
        Me.DetailResultGrid.Value = Nothing
        Me.DetailResultGrid.ValueIsIcon = False
        '
        'frmRun_PopOcr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1038, 720)
        Me.Controls.Add(Me.tab)
        Me.Controls.Add(Me.RecognizeButton)
        Me.Controls.Add(Me.NoticeLabel)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.FilePathBox)
        Me.Controls.Add(Me.SelectFileLabel)
        Me.Name = "frmRun_PopOcr"
        Me.Padding = New System.Windows.Forms.Padding(320, 480, 320, 320)
        Me.Resizable = False
        Me.Tag = "R85202"
        Me.Text = "文字识别"
        Me.tab.ResumeLayout(False)
        Me.MainTab.ResumeLayout(False)
        CType(Me.MainResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailTab.ResumeLayout(False)
        CType(Me.DetailResultGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    '输入用到的注册
    Friend WithEvents SelectFileLabel As System.Windows.Forms.Label 'R85200
    Friend WithEvents FilePathBox As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents NoticeLabel As System.Windows.Forms.Label 'R85201
    Friend WithEvents InvoiceFileChooser As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RecognizeButton As System.Windows.Forms.Button 'R85204
    '输出用到的注册
    Friend WithEvents MainTab As System.Windows.Forms.TabPage '单项返回内容 'R85205
    Friend WithEvents DetailTab As System.Windows.Forms.TabPage '明细返回内容 'R85206
    Friend WithEvents MainResultGrid As ControlLibrary.MyGrid 'R85207 R85208
    Friend WithEvents DetailResultGrid As ControlLibrary.MyGrid
    Private WithEvents tab As System.Windows.Forms.TabControl
End Class
End Namespace
