Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkflowDesignerForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WorkflowDesignerForm))
        Me.ToolStrip1 = New ControlLibrary.MyToolStrip
        Me.btnTask = New System.Windows.Forms.ToolStripButton
        Me.btnFlow = New System.Windows.Forms.ToolStripButton
        Me.btnTranTask = New System.Windows.Forms.ToolStripButton
        Me.btnJoin = New System.Windows.Forms.ToolStripButton
        Me.btnInsert = New System.Windows.Forms.ToolStripButton
        Me.btnEnd = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnProp = New System.Windows.Forms.ToolStripButton
        Me.btnDel = New System.Windows.Forms.ToolStripButton
        Me.AlignDropDown = New System.Windows.Forms.ToolStripDropDownButton
        Me.AlignLeftItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignRightItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignUpItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignDownItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignCenterItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlignMiddleItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.OtherDropDown = New System.Windows.Forms.ToolStripDropDownButton
        Me.WorkflowSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyFromMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.btnPrint = New System.Windows.Forms.ToolStripButton
        Me.TaskNodeLabel = New System.Windows.Forms.ToolStripLabel
        Me.TaskNodeBox = New System.Windows.Forms.ToolStripTextBox
        Me.TaskNodeSearchButton = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.btnClose = New System.Windows.Forms.ToolStripButton
        Me.btnDelWf = New System.Windows.Forms.ToolStripButton
        Me.picGraphic = New Uo_BaseGraphic
        Me.cms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mTask = New System.Windows.Forms.ToolStripMenuItem
        Me.mRoute = New System.Windows.Forms.ToolStripMenuItem
        Me.mTranTask = New System.Windows.Forms.ToolStripMenuItem
        Me.mJointTask = New System.Windows.Forms.ToolStripMenuItem
        Me.mInTask = New System.Windows.Forms.ToolStripMenuItem
        Me.mProperty = New System.Windows.Forms.ToolStripMenuItem
        Me.mDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mDeleteLineExp = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyNewMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1.SuspendLayout()
        Me.cms.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTask, Me.btnFlow, Me.btnTranTask, Me.btnJoin, Me.btnInsert, Me.btnEnd, Me.ToolStripSeparator1, Me.btnProp, Me.btnDel, Me.AlignDropDown, Me.ToolStripSeparator2, Me.OtherDropDown, Me.btnPrint, Me.TaskNodeLabel, Me.TaskNodeBox, Me.TaskNodeSearchButton, Me.btnDelWf, Me.btnSave, Me.btnClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(1, 30)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(886, 40)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnTask
        '
        Me.btnTask.Image = CType(resources.GetObject("btnTask.Image"), System.Drawing.Image)
        Me.btnTask.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTask.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTask.Name = "btnTask"
        Me.btnTask.Size = New System.Drawing.Size(60, 37)
        Me.btnTask.Tag = "R34609"
        Me.btnTask.Text = "普通任务"
        Me.btnTask.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnTask.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        Me.btnTask.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnFlow
        '
        Me.btnFlow.Image = CType(resources.GetObject("btnFlow.Image"), System.Drawing.Image)
        Me.btnFlow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFlow.Name = "btnFlow"
        Me.btnFlow.Size = New System.Drawing.Size(36, 37)
        Me.btnFlow.Tag = "R34610"
        Me.btnFlow.Text = "流向"
        Me.btnFlow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnTranTask
        '
        Me.btnTranTask.Image = CType(resources.GetObject("btnTranTask.Image"), System.Drawing.Image)
        Me.btnTranTask.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnTranTask.Name = "btnTranTask"
        Me.btnTranTask.Size = New System.Drawing.Size(60, 37)
        Me.btnTranTask.Tag = "R34611"
        Me.btnTranTask.Text = "转添任务"
        Me.btnTranTask.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnJoin
        '
        Me.btnJoin.Image = CType(resources.GetObject("btnJoin.Image"), System.Drawing.Image)
        Me.btnJoin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnJoin.Name = "btnJoin"
        Me.btnJoin.Size = New System.Drawing.Size(48, 37)
        Me.btnJoin.Tag = "R34612"
        Me.btnJoin.Text = "汇合点"
        Me.btnJoin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnInsert
        '
        Me.btnInsert.Image = CType(resources.GetObject("btnInsert.Image"), System.Drawing.Image)
        Me.btnInsert.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(48, 37)
        Me.btnInsert.Tag = "R34613"
        Me.btnInsert.Text = "接入点"
        Me.btnInsert.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnEnd
        '
        Me.btnEnd.Image = CType(resources.GetObject("btnEnd.Image"), System.Drawing.Image)
        Me.btnEnd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(48, 37)
        Me.btnEnd.Tag = "R34634"
        Me.btnEnd.Text = "终止点"
        Me.btnEnd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
        '
        'btnProp
        '
        Me.btnProp.Image = CType(resources.GetObject("btnProp.Image"), System.Drawing.Image)
        Me.btnProp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnProp.Name = "btnProp"
        Me.btnProp.Size = New System.Drawing.Size(36, 37)
        Me.btnProp.Tag = "R34614"
        Me.btnProp.Text = "属性"
        Me.btnProp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnDel
        '
        Me.btnDel.Image = CType(resources.GetObject("btnDel.Image"), System.Drawing.Image)
        Me.btnDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(36, 37)
        Me.btnDel.Tag = "R34615"
        Me.btnDel.Text = "删除"
        Me.btnDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AlignDropDown
        '
        Me.AlignDropDown.AutoSize = False
        Me.AlignDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlignLeftItem, Me.AlignRightItem, Me.AlignUpItem, Me.AlignDownItem, Me.AlignCenterItem, Me.AlignMiddleItem})
        Me.AlignDropDown.Image = CType(resources.GetObject("tbalign.Image"), System.Drawing.Image)
        Me.AlignDropDown.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.AlignDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlignDropDown.Name = "tbalign"
        Me.AlignDropDown.Size = New System.Drawing.Size(45, 37)
        Me.AlignDropDown.Tag = "34648"
        Me.AlignDropDown.Text = "对齐"
        Me.AlignDropDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'AlignLeftItem
        '
        Me.AlignLeftItem.Image = CType(resources.GetObject("tbLeft.Image"), System.Drawing.Image)
        Me.AlignLeftItem.Name = "tbLeft"
        Me.AlignLeftItem.Size = New System.Drawing.Size(124, 22)
        Me.AlignLeftItem.Tag = "34649"
        Me.AlignLeftItem.Text = "向左对齐"
        '
        'AlignRightItem
        '
        Me.AlignRightItem.Image = CType(resources.GetObject("tbRight.Image"), System.Drawing.Image)
        Me.AlignRightItem.Name = "tbRight"
        Me.AlignRightItem.Size = New System.Drawing.Size(124, 22)
        Me.AlignRightItem.Tag = "34650"
        Me.AlignRightItem.Text = "向右对齐"
        '
        'AlignUpItem
        '
        Me.AlignUpItem.Image = CType(resources.GetObject("tbUp.Image"), System.Drawing.Image)
        Me.AlignUpItem.Name = "tbUp"
        Me.AlignUpItem.Size = New System.Drawing.Size(124, 22)
        Me.AlignUpItem.Tag = "34651"
        Me.AlignUpItem.Text = "向上对齐"
        '
        'AlignDownItem
        '
        Me.AlignDownItem.Image = CType(resources.GetObject("tbDown.Image"), System.Drawing.Image)
        Me.AlignDownItem.Name = "tbDown"
        Me.AlignDownItem.Size = New System.Drawing.Size(124, 22)
        Me.AlignDownItem.Tag = "34652"
        Me.AlignDownItem.Text = "向下对齐"
        '
        'AlignCenterItem
        '
        Me.AlignCenterItem.Image = CType(resources.GetObject("tbCenter.Image"), System.Drawing.Image)
        Me.AlignCenterItem.Name = "tbCenter"
        Me.AlignCenterItem.Size = New System.Drawing.Size(124, 22)
        Me.AlignCenterItem.Tag = "34653"
        Me.AlignCenterItem.Text = "居中对齐"
        '
        'AlignMiddleItem
        '
        Me.AlignMiddleItem.Image = CType(resources.GetObject("tbMiddle.Image"), System.Drawing.Image)
        Me.AlignMiddleItem.Name = "tbMiddle"
        Me.AlignMiddleItem.Size = New System.Drawing.Size(124, 22)
        Me.AlignMiddleItem.Tag = "34654"
        Me.AlignMiddleItem.Text = "中间对齐"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 40)
        '
        'OtherDropDown
        '
        Me.OtherDropDown.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WorkflowSettingsMenuItem, Me.CopyFromMenuItem})
        Me.OtherDropDown.Image = CType(resources.GetObject("ToolStripDropDownButton1.Image"), System.Drawing.Image)
        Me.OtherDropDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OtherDropDown.Name = "ToolStripDropDownButton1"
        Me.OtherDropDown.Size = New System.Drawing.Size(45, 37)
        Me.OtherDropDown.Tag = "R26014"
        Me.OtherDropDown.Text = "其它"
        Me.OtherDropDown.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'WorkflowSettingsMenuItem
        '
        Me.WorkflowSettingsMenuItem.Name = "btnWfProp"
        Me.WorkflowSettingsMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.WorkflowSettingsMenuItem.Tag = "34637"
        Me.WorkflowSettingsMenuItem.Text = "工作流设置"
        '
        'CopyFromMenuItem
        '
        Me.CopyFromMenuItem.Name = "btnCopyFrom"
        Me.CopyFromMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CopyFromMenuItem.Tag = "34643"
        Me.CopyFromMenuItem.Text = "从其它模板复制"
        '
        'btnPrint
        '
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(36, 37)
        Me.btnPrint.Tag = "R34616"
        Me.btnPrint.Text = "打印"
        Me.btnPrint.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TaskNodeLabel
        '
        Me.TaskNodeLabel.Name = "label1"
        Me.TaskNodeLabel.Size = New System.Drawing.Size(32, 37)
        Me.TaskNodeLabel.Tag = "R34625"
        Me.TaskNodeLabel.Text = "节点"
        '
        'TaskNodeBox
        '
        Me.TaskNodeBox.Name = "txtTaskNode"
        Me.TaskNodeBox.Size = New System.Drawing.Size(100, 40)
        '
        'TaskNodeSearchButton
        '
        Me.TaskNodeSearchButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TaskNodeSearchButton.Image = CType(resources.GetObject("btnTaskNodeSearch.Image"), System.Drawing.Image)
        Me.TaskNodeSearchButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TaskNodeSearchButton.Name = "btnTaskNodeSearch"
        Me.TaskNodeSearchButton.Size = New System.Drawing.Size(36, 37)
        Me.TaskNodeSearchButton.Tag = "R37703"
        Me.TaskNodeSearchButton.Text = "查找"
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(36, 37)
        Me.btnSave.Tag = "R34617"
        Me.btnSave.Text = "保存"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnClose
        '
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(36, 37)
        Me.btnClose.Tag = "R34618"
        Me.btnClose.Text = "关闭"
        Me.btnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnDelWf
        '
        Me.btnDelWf.Image = CType(resources.GetObject("btnDelWf.Image"), System.Drawing.Image)
        Me.btnDelWf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDelWf.Name = "btnDelWf"
        Me.btnDelWf.Size = New System.Drawing.Size(72, 37)
        Me.btnDelWf.Tag = "R61207"
        Me.btnDelWf.Text = "清除工作流"
        Me.btnDelWf.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'picGraphic
        '
        Me.picGraphic.BackColor = System.Drawing.SystemColors.Window
        Me.picGraphic.ContextMenuStrip = Me.cms
        Me.picGraphic.CurrentL = Nothing
        Me.picGraphic.CurrentS = Nothing
        Me.picGraphic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picGraphic.FisSelect = 0
        Me.picGraphic.IsLine = False
        Me.picGraphic.LinesNum = 0
        Me.picGraphic.Location = New System.Drawing.Point(1, 70)
        Me.picGraphic.Margin = New System.Windows.Forms.Padding(0)
        Me.picGraphic.Name = "picGraphic"
        Me.picGraphic.NodesNum = 0
        Me.picGraphic.ScrollH = 6000.0!
        Me.picGraphic.ScrollV = 8000.0!
        Me.picGraphic.Size = New System.Drawing.Size(886, 497)
        Me.picGraphic.TabIndex = 1
        Me.picGraphic.Tag = "R48013"
        Me.picGraphic.Use = False
        '
        'cms
        '
        Me.cms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mTask, Me.mRoute, Me.mTranTask, Me.mJointTask, Me.mInTask, Me.mProperty, Me.mDelete, Me.mDeleteLineExp, Me.CopyNewMenuItem})
        Me.cms.Name = "cms"
        Me.cms.Size = New System.Drawing.Size(149, 202)
        '
        'mTask
        '
        Me.mTask.Image = CType(resources.GetObject("mTask.Image"), System.Drawing.Image)
        Me.mTask.Name = "mTask"
        Me.mTask.Size = New System.Drawing.Size(148, 22)
        Me.mTask.Tag = "R34609"
        Me.mTask.Text = "普通任务"
        '
        'mRoute
        '
        Me.mRoute.Image = CType(resources.GetObject("mRoute.Image"), System.Drawing.Image)
        Me.mRoute.Name = "mRoute"
        Me.mRoute.Size = New System.Drawing.Size(148, 22)
        Me.mRoute.Tag = "R34610"
        Me.mRoute.Text = "流向"
        '
        'mTranTask
        '
        Me.mTranTask.Image = CType(resources.GetObject("mTranTask.Image"), System.Drawing.Image)
        Me.mTranTask.Name = "mTranTask"
        Me.mTranTask.Size = New System.Drawing.Size(148, 22)
        Me.mTranTask.Tag = "R34611"
        Me.mTranTask.Text = "转添任务"
        '
        'mJointTask
        '
        Me.mJointTask.Image = CType(resources.GetObject("mJointTask.Image"), System.Drawing.Image)
        Me.mJointTask.Name = "mJointTask"
        Me.mJointTask.Size = New System.Drawing.Size(148, 22)
        Me.mJointTask.Tag = "R34612"
        Me.mJointTask.Text = "汇合点"
        '
        'mInTask
        '
        Me.mInTask.Image = CType(resources.GetObject("mInTask.Image"), System.Drawing.Image)
        Me.mInTask.Name = "mInTask"
        Me.mInTask.Size = New System.Drawing.Size(148, 22)
        Me.mInTask.Tag = "R34613"
        Me.mInTask.Text = "接入点"
        '
        'mProperty
        '
        Me.mProperty.Image = CType(resources.GetObject("mProperty.Image"), System.Drawing.Image)
        Me.mProperty.Name = "mProperty"
        Me.mProperty.Size = New System.Drawing.Size(148, 22)
        Me.mProperty.Tag = "R34614"
        Me.mProperty.Text = "属性"
        '
        'mDelete
        '
        Me.mDelete.Image = CType(resources.GetObject("mDelete.Image"), System.Drawing.Image)
        Me.mDelete.Name = "mDelete"
        Me.mDelete.Size = New System.Drawing.Size(148, 22)
        Me.mDelete.Tag = "R34615"
        Me.mDelete.Text = "删除"
        '
        'mDeleteLineExp
        '
        Me.mDeleteLineExp.Image = CType(resources.GetObject("mDeleteLineExp.Image"), System.Drawing.Image)
        Me.mDeleteLineExp.Name = "mDeleteLineExp"
        Me.mDeleteLineExp.Size = New System.Drawing.Size(148, 22)
        Me.mDeleteLineExp.Tag = "34655"
        Me.mDeleteLineExp.Text = "删除流向条件"
        '
        'CopyNewMenuItem
        '
        Me.CopyNewMenuItem.Name = "mCopy"
        Me.CopyNewMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.CopyNewMenuItem.Tag = "34647"
        Me.CopyNewMenuItem.Text = "复制新建"
        '
        'WorkflowDesignerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(888, 587)
        Me.Controls.Add(Me.picGraphic)
        Me.Controls.Add(Me.ToolStrip1)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "frmDgn_wf"
        Me.Padding = New System.Windows.Forms.Padding(1, 30, 1, 20)
        Me.Tag = "R34600"
        Me.Text = "工作流画板"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.cms.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnTask As System.Windows.Forms.ToolStripButton
    Private WithEvents btnFlow As System.Windows.Forms.ToolStripButton
    Private WithEvents btnTranTask As System.Windows.Forms.ToolStripButton
    Private WithEvents btnJoin As System.Windows.Forms.ToolStripButton
    Private WithEvents btnInsert As System.Windows.Forms.ToolStripButton
    Private WithEvents btnEnd As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents btnProp As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents btnDel As System.Windows.Forms.ToolStripButton
    Private WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Private WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Private WithEvents btnClose As System.Windows.Forms.ToolStripButton
    Private WithEvents picGraphic As Uo_BaseGraphic
    Private WithEvents cms As System.Windows.Forms.ContextMenuStrip
    Private WithEvents mTask As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mRoute As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mTranTask As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mJointTask As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mInTask As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mProperty As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignLeftItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignRightItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignUpItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignDownItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignCenterItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignMiddleItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlignDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents OtherDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents WorkflowSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyFromMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskNodeBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TaskNodeSearchButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TaskNodeLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents CopyNewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mDeleteLineExp As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStrip1 As ControlLibrary.MyToolStrip
    Private WithEvents btnDelWf As System.Windows.Forms.ToolStripButton
End Class
End Namespace
