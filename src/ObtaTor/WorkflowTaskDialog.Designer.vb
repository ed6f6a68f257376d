Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    Private _currentTask As cWfTask = New cWfTask
    Private _workflowRepo As cWorkflowRepo = New cWorkflowRepo
    Private _authTypes As String() = New String(6) {}
    Private _workflowFields As WorkflowFields = New WorkflowFields
    Private _selectedField As String = ""
    Private _executorId As String = ""
    Private _startUserId As String = ""
    Private _inputValue As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Call Me.InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso _components IsNot Nothing Then _components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Creates the dialog's controls: the tabs (task, executors, deadline, fields, rules, transfer
    ''' fields, prompts, notices, other), each control at a plain fixed place, and OK/Cancel.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.ClientSize = New System.Drawing.Size(765, 550)
        Me.Text = "流程节点属性"
        MainTabControl = Lay(Me, New TabControl, 10, 60, 745, 445)
        CmdOk = Lay(Me, New MetroFramework.Controls.MetroButton, 570, 512, 85, 28, "确定")
        cmdCancel = Lay(Me, New MetroFramework.Controls.MetroButton, 665, 512, 85, 28, "取消")
        btnMatch = Lay(Me, New MetroFramework.Controls.MetroButton, 10, 512, 110, 28, "自动匹配字段")
        btnMatch.Visible = False
        TaskTab = Page("P0", "任务") : ExecutorTab = Page("P1", "执行人") : DeadlineTab = Page("P2", "期限")
        FieldsTab = Page("P3", "字段") : RulesTab = Page("P4", "流转条件") : TransferTab = Page("P5", "转填字段")
        PromptTab = Page("P6", "交互") : NoticeTab = Page("P7", "通知") : OtherTab = Page("p8", "其他")

        '任务
        TaskNameLabel = Lay(TaskTab, New MetroFramework.Controls.MetroLabel, 15, 15, 80, 22, "任务名称")
        txtTaskName = Lay(TaskTab, New MetroFramework.Controls.MetroTextBox, 100, 15, 220, 22)
        TaskTypeLabel = Lay(TaskTab, New MetroFramework.Controls.MetroLabel, 340, 15, 80, 22, "任务类型")
        cboTaskType = Lay(TaskTab, New ControlLibrary.MyNoEditCbo, 420, 15, 160, 22)
        chkReadOnly = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 15, 50, 260, 22, "保持窗体数据只读")
        chkBackData = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 15, 76, 260, 22, "返回数据")
        chkSendBack = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 15, 102, 260, 22, "可退回任务")
        chkSaveRetData = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 15, 128, 260, 22, "保存退回数据")
        chkCommitByData = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 15, 154, 260, 22, "按数据提交")
        chkCommitByDataExecRuleQry = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 15, 180, 260, 22, "提交时执行查询规则")
        chkTempSave = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 15, 206, 260, 22, "可以暂存")
        chkOtherVisible = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 15, 232, 260, 22, "其他执行人可见")
        chkPrint = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 300, 50, 200, 22, "可以打印")
        chkPrintRead = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 300, 76, 200, 22, "阅读时可以打印")
        lblPrintTimes = Lay(TaskTab, New MetroFramework.Controls.MetroLabel, 300, 102, 100, 22, "可打印次数")
        txtPrintTimes = Lay(TaskTab, New NumericUpDown, 405, 102, 70, 22)
        chkBatchDealWi = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 300, 128, 250, 22, "可以批量办理")
        chkTodoUserCanDel = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 300, 154, 250, 22, "任务执行人可删除任务")
        chkSenderIsSelfAutoCommit = Lay(TaskTab, New MetroFramework.Controls.MetroCheckBox, 300, 180, 250, 22, "发送人是自己时自动提交")
        ReturnToGroupBox = Lay(TaskTab, New ControlLibrary.MyGroupBox, 15, 262, 260, 90, "退回到")
        rdoSender = Lay(ReturnToGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 22, 200, 22, "发送人")
        rdoStarter = Lay(ReturnToGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 50, 200, 22, "发起人")
        rdoSelectTask = Lay(ReturnToGroupBox, New MetroFramework.Controls.MetroRadioButton, 130, 22, 100, 22, "选择任务")
        rdoSelectTask.Visible = False
        frTrans = Lay(TaskTab, New ControlLibrary.MyGroupBox, 300, 262, 420, 110, "转添流程")
        TransProcLabel = Lay(frTrans, New MetroFramework.Controls.MetroLabel, 10, 24, 75, 22, "工作流")
        txtTransProc = Lay(frTrans, New MetroFramework.Controls.MetroTextBox, 90, 24, 240, 22)
        txtTransProc.ReadOnly = True
        btnSelectProc = Lay(frTrans, New MetroFramework.Controls.MetroButton, 335, 24, 30, 22, "...")
        TransTaskLabel = Lay(frTrans, New MetroFramework.Controls.MetroLabel, 10, 52, 75, 22, "任务")
        cboTransTask = Lay(frTrans, New ControlLibrary.MyNoEditCbo, 90, 52, 240, 22)
        chkQuickOpen = Lay(frTrans, New MetroFramework.Controls.MetroCheckBox, 10, 80, 200, 22, "快速打开")

        '执行人
        AuthTypeLabel = Lay(ExecutorTab, New MetroFramework.Controls.MetroLabel, 15, 15, 80, 22, "授权方式")
        cboAuthType = Lay(ExecutorTab, New ControlLibrary.MyNoEditCbo, 100, 15, 150, 22)
        chkExceptCom = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 270, 15, 190, 22, "排除已办理的用户")
        chkAuthAnd = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 470, 15, 200, 22, "各条件同时满足")
        RoleAuthCheckBox = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 15, 50, 100, 22, "角色")
        txtRoleNames = Lay(ExecutorTab, New MetroFramework.Controls.MetroTextBox, 120, 50, 400, 22)
        txtRoleNames.ReadOnly = True
        cmdSelectJob = Lay(ExecutorTab, New MetroFramework.Controls.MetroButton, 525, 50, 30, 22, "...")
        ActorAuthCheckBox = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 15, 85, 100, 22, "指定人")
        cboActorType = Lay(ExecutorTab, New ControlLibrary.MyNoEditCbo, 120, 85, 150, 22)
        SelfRelationCheckBox = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 280, 85, 70, 22, "本人")
        SameDeptRelationCheckBox = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 350, 85, 80, 22, "同部门")
        DeptHeadRelationCheckBox = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 430, 85, 100, 22, "部门负责人")
        SuperDeptRelationCheckBox = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 530, 85, 100, 22, "上级部门")
        FieldAuthCheckBox = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 15, 120, 100, 22, "表单字段")
        cboFlds = Lay(ExecutorTab, New ControlLibrary.MyNoEditCbo, 120, 120, 200, 22)
        txtFlds = Lay(ExecutorTab, New MetroFramework.Controls.MetroTextBox, 120, 120, 200, 22)
        txtFlds.Visible = False : txtFlds.ReadOnly = True
        cmdFlds = Lay(ExecutorTab, New MetroFramework.Controls.MetroButton, 325, 120, 30, 22, "...")
        MeanLabel = Lay(ExecutorTab, New MetroFramework.Controls.MetroLabel, 365, 120, 70, 22, "字段含义")
        CboMean = Lay(ExecutorTab, New ControlLibrary.MyNoEditCbo, 440, 120, 150, 22)
        DateLabel = Lay(ExecutorTab, New MetroFramework.Controls.MetroLabel, 595, 120, 10, 22)
        UserAuthCheckBox = Lay(ExecutorTab, New MetroFramework.Controls.MetroCheckBox, 15, 155, 100, 22, "指定用户")
        txtUserName = Lay(ExecutorTab, New MetroFramework.Controls.MetroTextBox, 120, 155, 400, 22)
        txtUserName.ReadOnly = True
        btnSelectUser = Lay(ExecutorTab, New MetroFramework.Controls.MetroButton, 525, 155, 30, 22, "...")
        CoMannerGroupBox = Lay(ExecutorTab, New ControlLibrary.MyGroupBox, 15, 188, 560, 52, "多人办理")
        AnyOneRadio = Lay(CoMannerGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 22, 150, 22, "任一人办理")
        TogetherRadio = Lay(CoMannerGroupBox, New MetroFramework.Controls.MetroRadioButton, 170, 22, 150, 22, "会签")
        InTurnRadio = Lay(CoMannerGroupBox, New MetroFramework.Controls.MetroRadioButton, 330, 22, 150, 22, "轮流办理")
        grpTest = Lay(ExecutorTab, New ControlLibrary.MyGroupBox, 15, 250, 705, 95, "测试执行人")
        TestSenderLabel = Lay(grpTest, New Label, 10, 26, 65, 22, "发送人")
        txtTestUserSender = Lay(grpTest, New MetroFramework.Controls.MetroTextBox, 80, 24, 150, 22)
        btnSelTestUserSender = Lay(grpTest, New MetroFramework.Controls.MetroButton, 235, 24, 30, 22, "...")
        TestCreaterLabel = Lay(grpTest, New Label, 280, 26, 65, 22, "发起人")
        txtTestUserCreater = Lay(grpTest, New MetroFramework.Controls.MetroTextBox, 350, 24, 150, 22)
        btnSelTestUserCreater = Lay(grpTest, New MetroFramework.Controls.MetroButton, 505, 24, 30, 22, "...")
        TestComLabel = Lay(grpTest, New Label, 10, 60, 65, 22, "已办理")
        txtTestUserCom = Lay(grpTest, New MetroFramework.Controls.MetroTextBox, 80, 58, 150, 22)
        btnSelTestUserCom = Lay(grpTest, New MetroFramework.Controls.MetroButton, 235, 58, 30, 22, "...")
        InputValLabel = Lay(grpTest, New Label, 280, 60, 65, 22, "字段值")
        txtInputVal = Lay(grpTest, New MetroFramework.Controls.MetroTextBox, 350, 58, 150, 22)
        btnTest = Lay(grpTest, New MetroFramework.Controls.MetroButton, 560, 58, 90, 24, "测试")

        '期限
        DeadlineGroupBox = Lay(DeadlineTab, New ControlLibrary.MyGroupBox, 15, 8, 705, 195, "完成期限")
        NoDeadlineRadio = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 22, 95, 22, "无期限")
        AfterReceiptRadio = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 50, 95, 22, "收到后")
        AfterReceiptNumBox = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroTextBox, 110, 50, 60, 22)
        AfterReceiptUnitCombo = Lay(DeadlineGroupBox, New ControlLibrary.MyNoEditCbo, 175, 50, 100, 22)
        FixedTimeRadio = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 78, 95, 22, "指定时间")
        FixedDatePicker = Lay(DeadlineGroupBox, New DateTimePicker, 110, 78, 120, 22)
        FixedDatePicker.Format = DateTimePickerFormat.Short
        FixedTimePicker = Lay(DeadlineGroupBox, New DateTimePicker, 235, 78, 100, 22)
        FixedTimePicker.Format = DateTimePickerFormat.Time : FixedTimePicker.ShowUpDown = True
        PeriodRadio = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 106, 95, 22, "每隔")
        PeriodNumBox = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroTextBox, 110, 106, 60, 22)
        PeriodUnitCombo = Lay(DeadlineGroupBox, New ControlLibrary.MyNoEditCbo, 175, 106, 100, 22)
        cboDlDay = Lay(DeadlineGroupBox, New ControlLibrary.MyNoEditCbo, 280, 106, 100, 22)
        cboDlWk = Lay(DeadlineGroupBox, New ControlLibrary.MyNoEditCbo, 280, 106, 100, 22)
        PeriodTimePicker = Lay(DeadlineGroupBox, New DateTimePicker, 385, 106, 100, 22)
        PeriodTimePicker.Format = DateTimePickerFormat.Time : PeriodTimePicker.ShowUpDown = True
        FieldDeadlineRadio = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 134, 95, 22, "按字段")
        cboDlFld = Lay(DeadlineGroupBox, New ControlLibrary.MyNoEditCbo, 110, 134, 200, 22)
        chkAutoSubmit = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroCheckBox, 10, 164, 180, 22, "超时自动提交")
        chkAutoSubmitExecRuleQry = Lay(DeadlineGroupBox, New MetroFramework.Controls.MetroCheckBox, 200, 164, 250, 22, "自动提交时执行查询规则")
        chkRemind = Lay(DeadlineTab, New MetroFramework.Controls.MetroCheckBox, 15, 212, 150, 22, "超时提醒")
        RemindPanel = Lay(DeadlineTab, New Panel, 15, 238, 705, 75)
        RemindNumBox = Lay(RemindPanel, New MetroFramework.Controls.MetroTextBox, 10, 5, 60, 22)
        RemindUnitCombo = Lay(RemindPanel, New ControlLibrary.MyNoEditCbo, 75, 5, 100, 22)
        RemindOnceRadio = Lay(RemindPanel, New MetroFramework.Controls.MetroRadioButton, 190, 5, 100, 22, "提醒一次")
        RemindRepeatRadio = Lay(RemindPanel, New MetroFramework.Controls.MetroRadioButton, 300, 5, 120, 22, "重复提醒,每隔")
        RepeatNumBox = Lay(RemindPanel, New MetroFramework.Controls.MetroTextBox, 425, 5, 60, 22)
        RepeatUnitCombo = Lay(RemindPanel, New ControlLibrary.MyNoEditCbo, 490, 5, 100, 22)
        RemindTimePanel = Lay(RemindPanel, New Panel, 10, 38, 600, 30)
        chkRmdTime = Lay(RemindTimePanel, New MetroFramework.Controls.MetroCheckBox, 0, 3, 100, 22, "提醒时段")
        dtRemindTime0 = Lay(RemindTimePanel, New DateTimePicker, 105, 3, 100, 22)
        dtRemindTime0.Format = DateTimePickerFormat.Time : dtRemindTime0.ShowUpDown = True
        RemindTimeToLabel = Lay(RemindTimePanel, New Label, 210, 5, 25, 22, "至")
        dtRemindTime1 = Lay(RemindTimePanel, New DateTimePicker, 240, 3, 100, 22)
        dtRemindTime1.Format = DateTimePickerFormat.Time : dtRemindTime1.ShowUpDown = True

        '字段
        FieldToolPanel = Lay(FieldsTab, New Panel, 0, 0, 735, 34)
        cboTab = Lay(FieldToolPanel, New ControlLibrary.MyNoEditCbo, 5, 6, 160, 22)
        cboCol = Lay(FieldToolPanel, New ControlLibrary.MyNoEditCbo, 170, 6, 130, 22)
        chkAll = Lay(FieldToolPanel, New MetroFramework.Controls.MetroCheckBox, 305, 6, 80, 22, "全部")
        uo_EffectSearchBox = Lay(FieldToolPanel, New ControlLibrary.SearchBoxControl, 400, 5, 220, 24)
        BrowseButton = Lay(FieldToolPanel, New MetroFramework.Controls.MetroButton, 630, 5, 30, 24, "...")
        BrowseButton.Visible = False
        grdFlds = Lay(FieldsTab, New ControlLibrary.MyGrid, 0, 36, 735, 380)
        txtData = Lay(FieldsTab, New MetroFramework.Controls.MetroTextBox, 0, 0, 120, 22)
        txtData.Visible = False

        '流转条件
        RuleReadLabel = Lay(RulesTab, New MetroFramework.Controls.MetroLabel, 5, 5, 200, 20, "规则")
        grdRuleRead = Lay(RulesTab, New ControlLibrary.MyGrid, 5, 27, 725, 185)
        RuleWriteLabel = Lay(RulesTab, New MetroFramework.Controls.MetroLabel, 5, 218, 200, 20, "其他规则")
        grdRuleWrite = Lay(RulesTab, New ControlLibrary.MyGrid, 5, 240, 725, 170)

        '转填字段
        grdTrans = Lay(TransferTab, New ControlLibrary.MyGrid, 5, 5, 725, 405)

        '交互
        chkSaveCaption = Lay(PromptTab, New MetroFramework.Controls.MetroCheckBox, 15, 15, 130, 22, "提供按钮")
        txtSaveCaption = Lay(PromptTab, New MetroFramework.Controls.MetroTextBox, 150, 15, 300, 22)
        chkSavePrompt = Lay(PromptTab, New MetroFramework.Controls.MetroCheckBox, 15, 50, 130, 22, "提供交互")
        txtSavePrompt = Lay(PromptTab, New MetroFramework.Controls.MetroTextBox, 150, 50, 450, 120)
        txtSavePrompt.Multiline = True
        cmdSelPrompt = Lay(PromptTab, New MetroFramework.Controls.MetroButton, 610, 50, 100, 26, "插入变量")
        chkLogout = Lay(PromptTab, New MetroFramework.Controls.MetroCheckBox, 15, 185, 200, 22, "提交后退出")

        '通知
        Label4 = Lay(NoticeTab, New MetroFramework.Controls.MetroLabel, 5, 5, 200, 20, "通知")
        tv = Lay(NoticeTab, New ControlLibrary.MyTree, 5, 27, 200, 385)
        tabMessage = Lay(NoticeTab, New TabControl, 215, 5, 515, 407)
        NoticePage1 = Page("N1", "1", tabMessage) : NoticePage2 = Page("N2", "2", tabMessage) : NoticePage3 = Page("N3", "3", tabMessage)
        NoticePage4 = Page("N4", "4", tabMessage) : NoticePage5 = Page("N5", "5", tabMessage) : NoticePage6 = Page("N6", "6", tabMessage)
        chkIfMsg1 = Lay(NoticePage1, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        panelMessage1 = Notice(NoticePage1, LblTitle1, txtTitle1, cmdTitle1, LblMessage1, txtMessage1, cmdMessage1, cmdDefault1)
        chkIfMsg2 = Lay(NoticePage2, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        panelMessage2 = Notice(NoticePage2, LblTitle2, txtTitle2, cmdTitle2, LblMessage2, txtMessage2, cmdMessage2, cmdDefault2)
        chkIfMsg3 = Lay(NoticePage3, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        panelMessage3 = Notice(NoticePage3, LblTitle3, txtTitle3, cmdTitle3, LblMessage3, txtMessage3, cmdMessage3, cmdDefault3)
        chkIfMsg4 = Lay(NoticePage4, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        panelMessage4 = Notice(NoticePage4, Nothing, Nothing, Nothing, LblMessage4, txtMessage4, cmdMessage4, cmdDefault4)
        chkIfMsg5 = Lay(NoticePage5, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        panelMessage5 = Notice(NoticePage5, Nothing, Nothing, Nothing, LblMessage5, txtMessage5, cmdMessage5, cmdDefault5)
        chkIfMsg6 = Lay(NoticePage6, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        panelMessage6 = Notice(NoticePage6, Nothing, Nothing, Nothing, LblMessage6, txtMessage6, cmdMessage6, cmdDefault6)

        '其他
        MailGroupBox = Lay(OtherTab, New ControlLibrary.MyGroupBox, 15, 15, 400, 60, "邮件")
        chkSubmitByMail = Lay(MailGroupBox, New MetroFramework.Controls.MetroCheckBox, 10, 25, 250, 22, "可以邮件转发")
        Me.ResumeLayout(False)
    End Sub

    Private Shared Function Lay(Of T As Control)(ByVal parent As Control, ByVal c As T, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer, Optional ByVal text As String = Nothing) As T
        c.SetBounds(x, y, w, h)
        If text IsNot Nothing Then c.Text = text
        parent.Controls.Add(c)
        Return c
    End Function

    Private Function Page(ByVal name As String, ByVal text As String, Optional ByVal tabs As TabControl = Nothing) As TabPage
        Dim p As New TabPage(text) With {.Name = name}
        If tabs Is Nothing Then tabs = MainTabControl
        tabs.TabPages.Add(p)
        Return p
    End Function

    ''' <summary>One notice page: title box and its edit button (notices 1-3), text box and its
    ''' edit button, and the button that puts the default text back.</summary>
    Private Shared Function Notice(ByVal page As TabPage, ByRef titleLabel As MetroFramework.Controls.MetroLabel, ByRef title As MetroFramework.Controls.MetroTextBox, ByRef titleBtn As MetroFramework.Controls.MetroButton,
                                   ByRef specLabel As MetroFramework.Controls.MetroLabel, ByRef spec As MetroFramework.Controls.MetroTextBox, ByRef specBtn As MetroFramework.Controls.MetroButton, ByRef dftBtn As MetroFramework.Controls.MetroButton) As Panel
        Dim p As Panel = Lay(page, New Panel, 10, 36, 490, 360)
        Dim top As Integer = 0
        If page.Name < "N4" Then
            titleLabel = Lay(p, New MetroFramework.Controls.MetroLabel, 0, 0, 300, 20, "标题")
            title = Lay(p, New MetroFramework.Controls.MetroTextBox, 0, 22, 420, 22)
            titleBtn = Lay(p, New MetroFramework.Controls.MetroButton, 425, 22, 30, 22, "...")
            top = 55
        End If
        specLabel = Lay(p, New MetroFramework.Controls.MetroLabel, 0, top, 300, 20, "内容")
        spec = Lay(p, New MetroFramework.Controls.MetroTextBox, 0, top + 22, 420, 180)
        spec.Multiline = True
        specBtn = Lay(p, New MetroFramework.Controls.MetroButton, 425, top + 22, 30, 22, "...")
        dftBtn = Lay(p, New MetroFramework.Controls.MetroButton, 0, top + 210, 90, 26, "默认")
        Return p
    End Function

    Private WithEvents TaskNameLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents TaskTypeLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ReturnToGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents TransTaskLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents StatusLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents TaskTab As TabPage
    Private WithEvents SelfRelationCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SameDeptRelationCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents DeptHeadRelationCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SuperDeptRelationCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents AuthTypeLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents NoteLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ContentPanel As Panel
    Private WithEvents ErrorLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents CountLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FooterPanel As Panel
    Private WithEvents FieldAuthCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ActorAuthCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents RoleAuthCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents MeanLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents DateLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FiltersGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents ActionsGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents SummaryLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ExecutorTab As TabPage
    Private WithEvents RemindRepeatRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RemindOnceRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RepeatNumBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents RepeatUnitCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents RemindPanel As Panel
    Private WithEvents RemindNumBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents RemindUnitCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents DeadlineGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents CoMannerGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents DeadlineTab As TabPage
    Private WithEvents BrowseButton As MetroFramework.Controls.MetroButton
    Private WithEvents FieldsTab As TabPage
    Private WithEvents RuleReadLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents RuleWriteLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents RulesTab As TabPage
    Private WithEvents TransferTab As TabPage
    Private WithEvents PromptTab As TabPage
    Private WithEvents MainTabControl As TabControl
    Private WithEvents TotalLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ModifiedLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents PriorityComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents StateComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents SelectionCheckBox As CheckBox
    Private WithEvents ExcludeCheckBox As CheckBox
    Private WithEvents DefaultRadioButton As RadioButton
End Class
End Namespace
