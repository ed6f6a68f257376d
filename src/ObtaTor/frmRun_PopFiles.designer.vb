Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRun_PopFiles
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.AddButton = New MetroFramework.Controls.MetroButton()
        Me.DelButton = New MetroFramework.Controls.MetroButton()
        Me.FileGrid = New ControlLibrary.MyGrid()
        Me.OkButton = New MetroFramework.Controls.MetroButton()
        Me.UpButton = New MetroFramework.Controls.MetroButton()
        Me.DownButton = New MetroFramework.Controls.MetroButton()
        Me.FileSplit = New System.Windows.Forms.SplitContainer()
        Me.DownloadAllButton = New MetroFramework.Controls.MetroButton()
        CType(Me.FileGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSplit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FileSplit.Panel1.SuspendLayout()
        Me.FileSplit.Panel2.SuspendLayout()
        Me.FileSplit.SuspendLayout()
        Me.SuspendLayout()
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(8, 0)
        Me.AddButton.Name = "btnAdd"
        Me.AddButton.Size = New System.Drawing.Size(75, 23)
        Me.AddButton.TabIndex = 1
        Me.AddButton.Tag = "63303"
        Me.AddButton.Text = "添加"
        Me.AddButton.UseSelectable = True
        '
        'DelButton
        '
        Me.DelButton.Location = New System.Drawing.Point(8, 29)
        Me.DelButton.Name = "btnDel"
        Me.DelButton.Size = New System.Drawing.Size(75, 23)
        Me.DelButton.TabIndex = 2
        Me.DelButton.Tag = "63304"
        Me.DelButton.Text = "删除"
        Me.DelButton.UseSelectable = True
        '
        'FileGrid
        '
        Me.FileGrid.AllowUserToAddRows = False
        Me.FileGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.FileGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.FileGrid.AutoSort = False
        Me.FileGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.FileGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FileGrid.ChkMultiSelect = False
        Me.FileGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.FileGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.FileGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FileGrid.DefaultCellStyle = DataGridViewCellStyle5
        Me.FileGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FileGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.FileGrid.GridColor = System.Drawing.SystemColors.Control
        Me.FileGrid.ImageValue = Nothing
        Me.FileGrid.Location = New System.Drawing.Point(0, 0)
        Me.FileGrid.MultiSelectChecked = False
        Me.FileGrid.Name = "grd"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.FileGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.FileGrid.RowHeadersWidth = 30
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        Me.FileGrid.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.FileGrid.RowTemplate.Height = 23
        Me.FileGrid.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FileGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FileGrid.Size = New System.Drawing.Size(410, 329)
        Me.FileGrid.TabIndex = 4
        Me.FileGrid.Value = Nothing
        Me.FileGrid.ValueIsIcon = False
        '
        'OkButton
        '
        Me.OkButton.Highlight = True
        Me.OkButton.Location = New System.Drawing.Point(8, 306)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Tag = "63305"
        Me.OkButton.Text = "确定"
        Me.OkButton.UseSelectable = True
        '
        'UpButton
        '
        Me.UpButton.Location = New System.Drawing.Point(8, 58)
        Me.UpButton.Name = "btnUp"
        Me.UpButton.Size = New System.Drawing.Size(75, 23)
        Me.UpButton.TabIndex = 2
        Me.UpButton.Tag = "63306"
        Me.UpButton.Text = "上移"
        Me.UpButton.UseSelectable = True
        '
        'DownButton
        '
        Me.DownButton.Location = New System.Drawing.Point(8, 87)
        Me.DownButton.Name = "btnDown"
        Me.DownButton.Size = New System.Drawing.Size(75, 23)
        Me.DownButton.TabIndex = 2
        Me.DownButton.Tag = "63307"
        Me.DownButton.Text = "下移"
        Me.DownButton.UseSelectable = True
        '
        'FileSplit
        '
        Me.FileSplit.Location = New System.Drawing.Point(11, 44)
        Me.FileSplit.Name = "SplitContainer1"
        '
        'FileSplit.Panel1
        '
        Me.FileSplit.Panel1.Controls.Add(Me.FileGrid)
        '
        'FileSplit.Panel2
        '
        Me.FileSplit.Panel2.Controls.Add(Me.AddButton)
        Me.FileSplit.Panel2.Controls.Add(Me.DownButton)
        Me.FileSplit.Panel2.Controls.Add(Me.DelButton)
        Me.FileSplit.Panel2.Controls.Add(Me.UpButton)
        Me.FileSplit.Panel2.Controls.Add(Me.OkButton)
        Me.FileSplit.Size = New System.Drawing.Size(497, 329)
        Me.FileSplit.SplitterDistance = 410
        Me.FileSplit.TabIndex = 5
        '
        'DownloadAllButton
        '
        Me.DownloadAllButton.Location = New System.Drawing.Point(11, 379)
        Me.DownloadAllButton.Name = "btnAll"
        Me.DownloadAllButton.Size = New System.Drawing.Size(75, 23)
        Me.DownloadAllButton.TabIndex = 5
        Me.DownloadAllButton.Tag = "63308"
        Me.DownloadAllButton.Text = "打包下载"
        Me.DownloadAllButton.UseSelectable = True
        Me.DownloadAllButton.Visible = False
        '
        'frmRun_PopFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(521, 415)
        Me.Controls.Add(Me.DownloadAllButton)
        Me.Controls.Add(Me.FileSplit)
        Me.Name = "frmRun_PopFiles"
        Me.Resizable = False
        Me.Tag = "63300"
        Me.Text = "文件列表"
        CType(Me.FileGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FileSplit.Panel1.ResumeLayout(False)
        Me.FileSplit.Panel2.ResumeLayout(False)
        CType(Me.FileSplit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FileSplit.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AddButton As MetroFramework.Controls.MetroButton
    Friend WithEvents DelButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FileGrid As ControlLibrary.MyGrid
    Friend WithEvents OkButton As MetroFramework.Controls.MetroButton
    Friend WithEvents UpButton As MetroFramework.Controls.MetroButton
    Friend WithEvents DownButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FileSplit As System.Windows.Forms.SplitContainer
    Friend WithEvents DownloadAllButton As MetroFramework.Controls.MetroButton
End Class
End Namespace
