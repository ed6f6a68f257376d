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
        ActionButton = Lay(Me, New MetroFramework.Controls.MetroButton, 570, 512, 85, 28, "确定")
        SecondaryButton = Lay(Me, New MetroFramework.Controls.MetroButton, 665, 512, 85, 28, "取消")
        NextButton = Lay(Me, New MetroFramework.Controls.MetroButton, 10, 512, 110, 28, "自动匹配字段")
        NextButton.Visible = False
        GeneralTab = Page("P0", "任务") : AdvancedTab = Page("P1", "执行人") : HistoryTab = Page("P2", "期限")
        LogTab = Page("P3", "字段") : ReportsTab = Page("P4", "流转条件") : SettingsTab = Page("P5", "转填字段")
        PreviewTab = Page("P6", "交互") : TabPage1 = Page("P7", "通知") : TabPage2 = Page("p8", "其他")

        '任务
        TitleLabel = Lay(GeneralTab, New MetroFramework.Controls.MetroLabel, 15, 15, 80, 22, "任务名称")
        NameTextBox = Lay(GeneralTab, New MetroFramework.Controls.MetroTextBox, 100, 15, 220, 22)
        SubtitleLabel = Lay(GeneralTab, New MetroFramework.Controls.MetroLabel, 340, 15, 80, 22, "任务类型")
        ModeComboBox = Lay(GeneralTab, New ControlLibrary.MyNoEditCbo, 420, 15, 160, 22)
        SwitchCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 15, 50, 260, 22, "保持窗体数据只读")
        OptionCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 15, 76, 260, 22, "返回数据")
        ToggleCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 15, 102, 260, 22, "可退回任务")
        VisibleCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 15, 128, 260, 22, "保存退回数据")
        ActiveCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 15, 154, 260, 22, "按数据提交")
        LockCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 15, 180, 260, 22, "提交时执行查询规则")
        EnabledCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 15, 206, 260, 22, "可以暂存")
        AdvancedCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 15, 232, 260, 22, "其他执行人可见")
        CheckBox1 = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 300, 50, 200, 22, "可以打印")
        CheckBox8 = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 300, 76, 200, 22, "阅读时可以打印")
        IntervalLabel = Lay(GeneralTab, New MetroFramework.Controls.MetroLabel, 300, 102, 100, 22, "可打印次数")
        IntervalUpDown = Lay(GeneralTab, New NumericUpDown, 405, 102, 70, 22)
        CheckBox7 = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 300, 128, 250, 22, "可以批量办理")
        ActiveCheckBox2 = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 300, 154, 250, 22, "任务执行人可删除任务")
        ShowColumnCheckBox = Lay(GeneralTab, New MetroFramework.Controls.MetroCheckBox, 300, 180, 250, 22, "发送人是自己时自动提交")
        DetailsGroupBox = Lay(GeneralTab, New ControlLibrary.MyGroupBox, 15, 262, 260, 90, "退回到")
        TaskRadioButton = Lay(DetailsGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 22, 200, 22, "发送人")
        ScheduleRadioButton = Lay(DetailsGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 50, 200, 22, "发起人")
        ManualRadioButton = Lay(DetailsGroupBox, New MetroFramework.Controls.MetroRadioButton, 130, 22, 100, 22, "选择任务")
        ManualRadioButton.Visible = False
        OptionsGroupBox = Lay(GeneralTab, New ControlLibrary.MyGroupBox, 300, 262, 420, 110, "转添流程")
        StatusLabel2 = Lay(OptionsGroupBox, New MetroFramework.Controls.MetroLabel, 10, 24, 75, 22, "工作流")
        NameTextBox2 = Lay(OptionsGroupBox, New MetroFramework.Controls.MetroTextBox, 90, 24, 240, 22)
        NameTextBox2.ReadOnly = True
        ApplyButton = Lay(OptionsGroupBox, New MetroFramework.Controls.MetroButton, 335, 24, 30, 22, "...")
        HintLabel = Lay(OptionsGroupBox, New MetroFramework.Controls.MetroLabel, 10, 52, 75, 22, "任务")
        FilterComboBox = Lay(OptionsGroupBox, New ControlLibrary.MyNoEditCbo, 90, 52, 240, 22)
        ReadOnlyCheckBox = Lay(OptionsGroupBox, New MetroFramework.Controls.MetroCheckBox, 10, 80, 200, 22, "快速打开")

        '执行人
        CaptionLabel = Lay(AdvancedTab, New MetroFramework.Controls.MetroLabel, 15, 15, 80, 22, "授权方式")
        TypeComboBox = Lay(AdvancedTab, New ControlLibrary.MyNoEditCbo, 100, 15, 150, 22)
        RequiredCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 270, 15, 190, 22, "排除已办理的用户")
        ArchiveCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 470, 15, 200, 22, "各条件同时满足")
        InvertCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 15, 50, 100, 22, "角色")
        DescriptionTextBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroTextBox, 120, 50, 400, 22)
        DescriptionTextBox.ReadOnly = True
        ResetButton = Lay(AdvancedTab, New MetroFramework.Controls.MetroButton, 525, 50, 30, 22, "...")
        SelectAllCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 15, 85, 100, 22, "指定人")
        SortComboBox = Lay(AdvancedTab, New ControlLibrary.MyNoEditCbo, 120, 85, 150, 22)
        ArchivedCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 280, 85, 70, 22, "本人")
        HiddenCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 350, 85, 80, 22, "同部门")
        LockedCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 430, 85, 100, 22, "部门负责人")
        PublicCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 530, 85, 100, 22, "上级部门")
        ExpandCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 15, 120, 100, 22, "表单字段")
        CategoryComboBox = Lay(AdvancedTab, New ControlLibrary.MyNoEditCbo, 120, 120, 200, 22)
        TextBox11 = Lay(AdvancedTab, New MetroFramework.Controls.MetroTextBox, 120, 120, 200, 22)
        TextBox11.Visible = False : TextBox11.ReadOnly = True
        Button10 = Lay(AdvancedTab, New MetroFramework.Controls.MetroButton, 325, 120, 30, 22, "...")
        PathLabel = Lay(AdvancedTab, New MetroFramework.Controls.MetroLabel, 365, 120, 70, 22, "字段含义")
        LayoutComboBox = Lay(AdvancedTab, New ControlLibrary.MyNoEditCbo, 440, 120, 150, 22)
        DateLabel = Lay(AdvancedTab, New MetroFramework.Controls.MetroLabel, 595, 120, 10, 22)
        LimitCheckBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroCheckBox, 15, 155, 100, 22, "指定用户")
        EditTextBox = Lay(AdvancedTab, New MetroFramework.Controls.MetroTextBox, 120, 155, 400, 22)
        EditTextBox.ReadOnly = True
        EditButton = Lay(AdvancedTab, New MetroFramework.Controls.MetroButton, 525, 155, 30, 22, "...")
        FooterGroupBox = Lay(AdvancedTab, New ControlLibrary.MyGroupBox, 15, 188, 560, 52, "多人办理")
        RadioOption7 = Lay(FooterGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 22, 150, 22, "任一人办理")
        RadioOption6 = Lay(FooterGroupBox, New MetroFramework.Controls.MetroRadioButton, 170, 22, 150, 22, "会签")
        RadioOption5 = Lay(FooterGroupBox, New MetroFramework.Controls.MetroRadioButton, 330, 22, 150, 22, "轮流办理")
        OptionsGroupBox2 = Lay(AdvancedTab, New ControlLibrary.MyGroupBox, 15, 250, 705, 95, "测试执行人")
        OwnerLabel = Lay(OptionsGroupBox2, New Label, 10, 26, 65, 22, "发送人")
        CommentTextBox = Lay(OptionsGroupBox2, New MetroFramework.Controls.MetroTextBox, 80, 24, 150, 22)
        PreviewButton = Lay(OptionsGroupBox2, New MetroFramework.Controls.MetroButton, 235, 24, 30, 22, "...")
        DescriptionLabel = Lay(OptionsGroupBox2, New Label, 280, 26, 65, 22, "发起人")
        FilterTextBox = Lay(OptionsGroupBox2, New MetroFramework.Controls.MetroTextBox, 350, 24, 150, 22)
        ResetButton2 = Lay(OptionsGroupBox2, New MetroFramework.Controls.MetroButton, 505, 24, 30, 22, "...")
        PathLabel2 = Lay(OptionsGroupBox2, New Label, 10, 60, 65, 22, "已办理")
        ValueTextBox = Lay(OptionsGroupBox2, New MetroFramework.Controls.MetroTextBox, 80, 58, 150, 22)
        TestButton = Lay(OptionsGroupBox2, New MetroFramework.Controls.MetroButton, 235, 58, 30, 22, "...")
        FilterLabel = Lay(OptionsGroupBox2, New Label, 280, 60, 65, 22, "字段值")
        PathTextBox2 = Lay(OptionsGroupBox2, New MetroFramework.Controls.MetroTextBox, 350, 58, 150, 22)
        HelpButton = Lay(OptionsGroupBox2, New MetroFramework.Controls.MetroButton, 560, 58, 90, 24, "测试")

        '期限
        HeaderGroupBox = Lay(HistoryTab, New ControlLibrary.MyGroupBox, 15, 8, 705, 195, "完成期限")
        RadioOption2 = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 22, 95, 22, "无期限")
        RadioOption1 = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 50, 95, 22, "收到后")
        TextBox2 = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroTextBox, 110, 50, 60, 22)
        ComboBox5 = Lay(HeaderGroupBox, New ControlLibrary.MyNoEditCbo, 175, 50, 100, 22)
        RadioOption3 = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 78, 95, 22, "指定时间")
        DatePicker2 = Lay(HeaderGroupBox, New DateTimePicker, 110, 78, 120, 22)
        DatePicker2.Format = DateTimePickerFormat.Short
        DatePicker1 = Lay(HeaderGroupBox, New DateTimePicker, 235, 78, 100, 22)
        DatePicker1.Format = DateTimePickerFormat.Time : DatePicker1.ShowUpDown = True
        RadioOption4 = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 106, 95, 22, "每隔")
        TextBox1 = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroTextBox, 110, 106, 60, 22)
        ComboBox1 = Lay(HeaderGroupBox, New ControlLibrary.MyNoEditCbo, 175, 106, 100, 22)
        ComboBox2 = Lay(HeaderGroupBox, New ControlLibrary.MyNoEditCbo, 280, 106, 100, 22)
        ComboBox3 = Lay(HeaderGroupBox, New ControlLibrary.MyNoEditCbo, 280, 106, 100, 22)
        DatePicker3 = Lay(HeaderGroupBox, New DateTimePicker, 385, 106, 100, 22)
        DatePicker3.Format = DateTimePickerFormat.Time : DatePicker3.ShowUpDown = True
        RadioOption8 = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroRadioButton, 10, 134, 95, 22, "按字段")
        ComboBox4 = Lay(HeaderGroupBox, New ControlLibrary.MyNoEditCbo, 110, 134, 200, 22)
        MasterCheckBox = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroCheckBox, 10, 164, 180, 22, "超时自动提交")
        VisibleCheckBox2 = Lay(HeaderGroupBox, New MetroFramework.Controls.MetroCheckBox, 200, 164, 250, 22, "自动提交时执行查询规则")
        TriStateCheckBox = Lay(HistoryTab, New MetroFramework.Controls.MetroCheckBox, 15, 212, 150, 22, "超时提醒")
        SidePanel = Lay(HistoryTab, New Panel, 15, 238, 705, 75)
        PathTextBox = Lay(SidePanel, New MetroFramework.Controls.MetroTextBox, 10, 5, 60, 22)
        SourceComboBox = Lay(SidePanel, New ControlLibrary.MyNoEditCbo, 75, 5, 100, 22)
        SecondaryRadioButton = Lay(SidePanel, New MetroFramework.Controls.MetroRadioButton, 190, 5, 100, 22, "提醒一次")
        PrimaryRadioButton = Lay(SidePanel, New MetroFramework.Controls.MetroRadioButton, 300, 5, 120, 22, "重复提醒,每隔")
        SearchTextBox = Lay(SidePanel, New MetroFramework.Controls.MetroTextBox, 425, 5, 60, 22)
        ViewComboBox = Lay(SidePanel, New ControlLibrary.MyNoEditCbo, 490, 5, 100, 22)
        Panel3 = Lay(SidePanel, New Panel, 10, 38, 600, 30)
        RepeatCheckBox = Lay(Panel3, New MetroFramework.Controls.MetroCheckBox, 0, 3, 100, 22, "提醒时段")
        EndDatePicker = Lay(Panel3, New DateTimePicker, 105, 3, 100, 22)
        EndDatePicker.Format = DateTimePickerFormat.Time : EndDatePicker.ShowUpDown = True
        PeriodLabel = Lay(Panel3, New Label, 210, 5, 25, 22, "至")
        StartDatePicker = Lay(Panel3, New DateTimePicker, 240, 3, 100, 22)
        StartDatePicker.Format = DateTimePickerFormat.Time : StartDatePicker.ShowUpDown = True

        '字段
        Panel12 = Lay(LogTab, New Panel, 0, 0, 735, 34)
        ComboBox7 = Lay(Panel12, New ControlLibrary.MyNoEditCbo, 5, 6, 160, 22)
        ComboBox6 = Lay(Panel12, New ControlLibrary.MyNoEditCbo, 170, 6, 130, 22)
        ShowAdvancedCheckBox = Lay(Panel12, New MetroFramework.Controls.MetroCheckBox, 305, 6, 80, 22, "全部")
        SearchBox1 = Lay(Panel12, New ControlLibrary.SearchBoxControl, 400, 5, 220, 24)
        BrowseButton = Lay(Panel12, New MetroFramework.Controls.MetroButton, 630, 5, 30, 24, "...")
        BrowseButton.Visible = False
        TaskGrid = Lay(LogTab, New ControlLibrary.MyGrid, 0, 36, 735, 380)
        AmountTextBox = Lay(LogTab, New MetroFramework.Controls.MetroTextBox, 0, 0, 120, 22)
        AmountTextBox.Visible = False

        '流转条件
        UserLabel = Lay(ReportsTab, New MetroFramework.Controls.MetroLabel, 5, 5, 200, 20, "规则")
        ItemsGrid = Lay(ReportsTab, New ControlLibrary.MyGrid, 5, 27, 725, 185)
        VersionLabel = Lay(ReportsTab, New MetroFramework.Controls.MetroLabel, 5, 218, 200, 20, "其他规则")
        DetailsGrid = Lay(ReportsTab, New ControlLibrary.MyGrid, 5, 240, 725, 170)

        '转填字段
        SelectionGrid = Lay(SettingsTab, New ControlLibrary.MyGrid, 5, 5, 725, 405)

        '交互
        IndeterminateCheckBox = Lay(PreviewTab, New MetroFramework.Controls.MetroCheckBox, 15, 15, 130, 22, "提供按钮")
        PhoneTextBox = Lay(PreviewTab, New MetroFramework.Controls.MetroTextBox, 150, 15, 300, 22)
        MixedCheckBox = Lay(PreviewTab, New MetroFramework.Controls.MetroCheckBox, 15, 50, 130, 22, "提供交互")
        EmailTextBox = Lay(PreviewTab, New MetroFramework.Controls.MetroTextBox, 150, 50, 450, 120)
        EmailTextBox.Multiline = True
        SaveButton = Lay(PreviewTab, New MetroFramework.Controls.MetroButton, 610, 50, 100, 26, "插入变量")
        EnableLoggingCheckBox = Lay(PreviewTab, New MetroFramework.Controls.MetroCheckBox, 15, 185, 200, 22, "提交后退出")

        '通知
        Label4 = Lay(TabPage1, New MetroFramework.Controls.MetroLabel, 5, 5, 200, 20, "通知")
        TreeView1 = Lay(TabPage1, New ControlLibrary.MyTree, 5, 27, 200, 385)
        TabControl1 = Lay(TabPage1, New TabControl, 215, 5, 515, 407)
        TabPage3 = Page("N1", "1", TabControl1) : TabPage4 = Page("N2", "2", TabControl1) : TabPage5 = Page("N3", "3", TabControl1)
        TabPage6 = Page("N4", "4", TabControl1) : TabPage7 = Page("N5", "5", TabControl1) : P7 = Page("N6", "6", TabControl1)
        CheckBox2 = Lay(TabPage3, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        Panel9 = Notice(TabPage3, Label5, TextBox3, Button2, Label6, TextBox4, Button3, Button1)
        CheckBox3 = Lay(TabPage4, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        Panel10 = Notice(TabPage4, Label8, TextBox6, Button5, Label7, TextBox5, Button4, OkButton)
        CheckBox4 = Lay(TabPage5, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        Panel11 = Notice(TabPage5, Label10, TextBox8, Button7, Label9, TextBox7, Button6, CancelButton)
        CheckBox5 = Lay(TabPage6, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        Panel8 = Notice(TabPage6, Nothing, Nothing, Nothing, Label11, TextBox9, Button8, BrowseButton2)
        CheckBox6 = Lay(TabPage7, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        Panel7 = Notice(TabPage7, Nothing, Nothing, Nothing, Label12, TextBox10, Button9, AddButton)
        CheckBox9 = Lay(P7, New MetroFramework.Controls.MetroCheckBox, 10, 8, 200, 22, "启用")
        Panel14 = Notice(P7, Nothing, Nothing, Nothing, Label13, TextBox12, Button11, RemoveButton)

        '其他
        GroupBox1 = Lay(TabPage2, New ControlLibrary.MyGroupBox, 15, 15, 400, 60, "邮件")
        CheckBox10 = Lay(GroupBox1, New MetroFramework.Controls.MetroCheckBox, 10, 25, 250, 22, "可以邮件转发")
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

    Private WithEvents ActionButton As MetroFramework.Controls.MetroButton
    Private WithEvents SecondaryButton As MetroFramework.Controls.MetroButton
    Private WithEvents TitleLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents SubtitleLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ModeComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents EnabledCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents OptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ToggleCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SwitchCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ActiveCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents VisibleCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents DetailsGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents ReadOnlyCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents FilterComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents HintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents StatusLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents OptionsGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents NameTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents GeneralTab As TabPage
    Private WithEvents RequiredCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TypeComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents DescriptionTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents CategoryComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents ArchivedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents HiddenCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents LockedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents PublicCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents CaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents NoteLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ContentPanel As Panel
    Private WithEvents ErrorLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents CountLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FooterPanel As Panel
    Private WithEvents SortComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents ExpandCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SelectAllCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents InvertCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ResetButton As MetroFramework.Controls.MetroButton
    Private WithEvents LayoutComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents PathLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents DateLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FiltersGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents ActionsGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents SummaryLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents AdvancedTab As TabPage
    Private WithEvents MasterCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents PrimaryRadioButton As MetroFramework.Controls.MetroRadioButton
    Private WithEvents SecondaryRadioButton As MetroFramework.Controls.MetroRadioButton
    Private WithEvents SearchTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents ViewComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents SidePanel As Panel
    Private WithEvents PathTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents TriStateCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SourceComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents HeaderGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents FooterGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents HistoryTab As TabPage
    Private WithEvents AmountTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents BrowseButton As MetroFramework.Controls.MetroButton
    Private WithEvents LogTab As TabPage
    Private WithEvents UserLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents VersionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ItemsGrid As ControlLibrary.MyGrid
    Private WithEvents DetailsGrid As ControlLibrary.MyGrid
    Private WithEvents ReportsTab As TabPage
    Private WithEvents SelectionGrid As ControlLibrary.MyGrid
    Private WithEvents SettingsTab As TabPage
    Private WithEvents EnableLoggingCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents EmailTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents PhoneTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents SaveButton As MetroFramework.Controls.MetroButton
    Private WithEvents MixedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents IndeterminateCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents PreviewTab As TabPage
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
