' Checks every field of the workflow task dialog before it is saved, and loads a task's values
' into the dialog when it opens. ValidateInput runs its checks tab by tab: task, then executors,
' then deadline and reminders, then transfer fields and grid rules. It stops at the first failure,
' shows a localized message, switches to the tab that holds the control and focuses it. On load,
' OnFormLoad connects the repository and calls InitializeOptions, which fills the task type list
' according to _editMode. It then calls LoadTaskData, or copies only the name, and then LoadForm.
' _editMode steers both InitializeOptions and LoadTaskData, so the two must agree on which mode
' loads which data. Option Compare Text makes every string = and <> comparison in this file
' case-insensitive.
Option Compare Text

Imports ObtaTor

Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
    Inherits BaseDialogForm

    ''' <summary>
    ''' Returns True only when every check passes. Each check returns False as soon as it fails, so
    ''' the order of the blocks decides which message the user sees when several fields are wrong.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim la As String
        Dim ld As Boolean
        Dim lf As CESEnum_wfdlType
        Dim lh As Date
        Dim li As Date

        '检查任务名称是否为空
        If PubFunc.ClearSpecChar(Me.txtTaskName.Text) = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35088"), True, DpiScaler.LocalizeText("R14"))
            Me.MainTabControl.SelectedTab = Me.TaskTab        '改变Tab焦点
            Me.txtTaskName.Focus()
            Return False
        Else
            If PubFunc.HasSpecialChar(Me.txtTaskName.Text) = True Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R60402", "任务名称中不能含有特殊字符。"), True, DpiScaler.LocalizeText("R14"))
                Me.MainTabControl.SelectedTab = Me.TaskTab
                Me.txtTaskName.Focus()
                Return False
            End If
        End If
        ' Wrapping the comma-separated _contextName in commas lets each name match only whole. For
        ' example, "A,B" becomes ",A,B,", so the name "b" is found as ",b," without regard to
        ' case, while "A2" is not found because ",A2," does not occur.
        la = "," & _contextName & ","
        If InStr(1, la, "," & PubFunc.ClearSpecChar(Me.txtTaskName.Text) & ",", vbTextCompare) > 0 Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35089"), True, DpiScaler.LocalizeText("R14"))
            Me.MainTabControl.SelectedTab = Me.TaskTab        '改变Tab焦点
            Me.txtTaskName.Focus()
            Return False
        End If

        '发起任务才检查下面2个条件
        If Me.cboTaskType.ItemData = CESEnum_wfTaskType.Start Then
            '检查发起任务名称是否为空
            If String.IsNullOrEmpty(Me.txtTransProc.Text.Trim) Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35091"), True, DpiScaler.LocalizeText("R14"))
                Me.MainTabControl.SelectedTab = Me.TaskTab        '改变Tab焦点
                Me.btnSelectProc.Focus()
                Return False
            End If

            '检查完成任务时限是否为空
            If IsNothing(Me.cboTransTask.ItemData) Or Me.cboTransTask.ItemData <= 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35092"), True, DpiScaler.LocalizeText("R14"))
                Me.MainTabControl.SelectedTab = Me.TaskTab        '改变Tab焦点
                Me.cboTransTask.Focus()
                Return False
            End If
        End If

        '查看任务不需要检查执行人
        If Me.cboTaskType.ItemData <> CESEnum_wfTaskType.View Then
            '检查是否至少有一种授权方式
            Dim ii As Integer = 0
            If Me.cboAuthType.ItemData <> CESEnum_wfAuthType.SysList Then
                ' Each index stands for one checkbox: 0 role, 1 actor, 2 field, 3 user. ld holds
                ' the state of the current box and ii counts the ticked ones. Each ticked box must
                ' have its matching selection filled, and the first empty one returns False.
                For i As Integer = 0 To 3
                    Select Case i
                        Case 0 : ld = Me.RoleAuthCheckBox.Checked
                        Case 1 : ld = Me.ActorAuthCheckBox.Checked
                        Case 2 : ld = Me.FieldAuthCheckBox.Checked
                        Case 3 : ld = Me.UserAuthCheckBox.Checked
                    End Select
                    If ld Then
                        ii = ii + 1
                        '检查选择岗位时，岗位是否为空
                        If i = 0 Then
                            If Trim(Me.txtRoleNames.Text) = "" Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35090"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.ExecutorTab        '改变Tab焦点
                                Me.cmdSelectJob.Focus()
                                Return False
                            End If
                        End If
                        '检查选择角色时，角色是否为空
                        If i = 1 And (IsNothing(Me.cboActorType.ItemData) Or Me.cboActorType.ItemData < 0) Then
                            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35093"), True, DpiScaler.LocalizeText("R14"))
                            Me.MainTabControl.SelectedTab = Me.ExecutorTab        '改变Tab焦点
                            Me.cboActorType.Focus()
                            Return False
                        End If
                        '检查选择组时，人员和组属性是否都为空
                        If i = 2 Then
                            ' For field authorization, either text in txtFlds or a cboFlds
                            ' selection satisfies the first check. A CboMean selection is required
                            ' in every case.
                            If Me.txtFlds.Text = "" AndAlso (IsNothing(Me.cboFlds.ItemData) Or Me.cboFlds.ItemData < 0) Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35094"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.ExecutorTab        '改变Tab焦点
                                Me.cboFlds.Focus()
                                Return False
                            End If
                            If IsNothing(Me.CboMean.ItemData) Or Me.CboMean.ItemData < 0 Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35095"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.ExecutorTab        '改变Tab焦点
                                Me.CboMean.Focus()
                                Return False
                            End If
                        End If
                        ' 选择用户时，选择的用户不能为空
                        If i = 3 Then
                            If String.IsNullOrEmpty(Me.txtUserName.Text.Trim) Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R60404", "请选择执行任务的用户"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.ExecutorTab
                                Me.btnSelectUser.Focus()
                                Return False
                            End If
                        End If
                    End If
                Next

                ' Even when none of the ticked boxes failed, at least one box must be ticked for a
                ' non-View task outside SysList.
                If ii = 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35097"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.ExecutorTab        '改变Tab焦点
                    Return False
                End If
            End If
        End If

        ' Deadline and reminder checks apply to every type except Start. Each deadline radio maps
        ' to one CESEnum_wfdlType value, and only Days, Time and Year have fields to check.
        If Me.cboTaskType.ItemData <> CESEnum_wfTaskType.Start Then
            If Me.NoDeadlineRadio.Checked Then
                lf = CESEnum_wfdlType.None
            ElseIf Me.AfterReceiptRadio.Checked Then
                lf = CESEnum_wfdlType.Days
            ElseIf Me.FixedTimeRadio.Checked Then
                lf = CESEnum_wfdlType.Time
            ElseIf Me.PeriodRadio.Checked Then
                lf = CESEnum_wfdlType.Year
            End If
            Select Case lf
                Case CESEnum_wfdlType.Days
                    ' Days and Year share the same four steps: the text must be non-empty,
                    ' numeric, inside the Integer range and positive after rounding, and a unit
                    ' must be chosen.
                    If PubFunc.ClearSpecChar(Me.AfterReceiptNumBox.Text) = "" Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34995"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.AfterReceiptNumBox.Focus()
                        Return False
                    End If
                    If Not IsNumeric(PubFunc.ClearSpecChar(Me.AfterReceiptNumBox.Text)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R4994"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.AfterReceiptNumBox.Focus()
                        Return False
                    End If
                    ' CInt rounds after IsNumeric accepts the text, so "0.5" becomes 0 and hits
                    ' the <= 0 message, and "1.5" becomes 2. Text beyond the Integer range gets
                    ' the same message.
                    If Math.Abs(CDbl(PubFunc.ClearSpecChar(Me.AfterReceiptNumBox.Text))) > Integer.MaxValue OrElse CInt(PubFunc.ClearSpecChar(Me.AfterReceiptNumBox.Text)) <= 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34987"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.AfterReceiptNumBox.Focus()
                        Return False
                    End If
                    If IsNothing(Me.AfterReceiptUnitCombo.ItemData) Or Me.AfterReceiptUnitCombo.ItemData < 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34993"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.AfterReceiptUnitCombo.Focus()
                        Return False
                    End If
                Case CESEnum_wfdlType.Time
                    li = Me.FixedDatePicker.Value
                    lh = TimeSerial(Hour(Me.FixedTimePicker.Value), Minute(Me.FixedTimePicker.Value), Second(Me.FixedTimePicker.Value))
                    ' The date comes from FixedDatePicker and the time of day from FixedTimePicker, added
                    ' as OLE dates. TimeSerial gives a day-zero date whose OA value is just the
                    ' day fraction. For example, 45000.0 (midnight) plus 0.5 (12:00:00) gives
                    ' 45000.5, which is noon that day. Any time part on FixedDatePicker.Value is added
                    ' as well.
                    If DateTime.FromOADate(li.ToOADate + lh.ToOADate) <= Now Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34992"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.FixedDatePicker.Focus()
                        Return False
                    End If
                ' The period count follows the same rules as the receipt count above, including
                ' rounding, so "0.4" is rejected and "2.6" counts as 3.
                Case CESEnum_wfdlType.Year
                    If PubFunc.ClearSpecChar(Me.PeriodNumBox.Text) = "" Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34995"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.PeriodNumBox.Focus()
                        Return False
                    End If
                    If Not IsNumeric(PubFunc.ClearSpecChar(Me.PeriodNumBox.Text)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34994"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.PeriodNumBox.Focus()
                        Return False
                    End If
                    If Math.Abs(CDbl(PubFunc.ClearSpecChar(Me.PeriodNumBox.Text))) > Integer.MaxValue OrElse CInt(PubFunc.ClearSpecChar(Me.PeriodNumBox.Text)) <= 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34987"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.PeriodNumBox.Focus()
                        Return False
                    End If
                    If IsNothing(Me.PeriodUnitCombo.ItemData) Or Me.PeriodUnitCombo.ItemData < 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34993"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.PeriodUnitCombo.Focus()
                        Return False
                    End If
                    ' Only the Second and Minute units need an extra selection, cboDlDay and
                    ' cboDlWk respectively. Every other unit passes once the count and unit are
                    ' valid.
                    Select Case Me.PeriodUnitCombo.ItemData
                        Case CESEnum_wftimeUnit.Second
                            If IsNothing(Me.cboDlDay.ItemData) Or Me.cboDlDay.ItemData < 0 Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34991"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                                Me.cboDlDay.Focus()
                                Return False
                            End If
                        Case CESEnum_wftimeUnit.Minute
                            If IsNothing(Me.cboDlWk.ItemData) Or Me.cboDlWk.ItemData < 0 Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34991"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                                Me.cboDlWk.Focus()
                                Return False
                            End If
                    End Select
            End Select
            ' Timeout fields are checked only when chkRemind is ticked. RemindTimePanel is enabled
            ' on load by the same box.
            If Me.chkRemind.Checked = True Then
                ' The reminder count goes through the same empty, numeric, range and positive
                ' checks as the deadline counts, and then needs a RemindUnitCombo selection.
                If PubFunc.ClearSpecChar(Me.RemindNumBox.Text) = "" Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34990"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.DeadlineTab       '改变Tab焦点
                    Me.RemindNumBox.Focus()
                    Return False
                End If
                If Not IsNumeric(PubFunc.ClearSpecChar(Me.RemindNumBox.Text)) Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34994"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                    Me.RemindNumBox.Focus()
                    Return False
                End If
                If Math.Abs(CDbl(PubFunc.ClearSpecChar(Me.RemindNumBox.Text))) > Integer.MaxValue OrElse CInt(PubFunc.ClearSpecChar(Me.RemindNumBox.Text)) <= 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34987"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                    Me.RemindNumBox.Focus()
                    Return False
                End If
                If IsNothing(Me.RemindUnitCombo.ItemData) Or Me.RemindUnitCombo.ItemData < 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34989"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                    Me.RemindUnitCombo.Focus()
                    Return False
                End If
                ' The second timeout value is checked only when RemindRepeatRadio is selected.
                If Me.RemindRepeatRadio.Checked Then
                    If PubFunc.ClearSpecChar(Me.RepeatNumBox.Text) = "" Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34988"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.RepeatNumBox.Focus()
                        Return False
                    End If
                    If Not IsNumeric(PubFunc.ClearSpecChar(Me.RepeatNumBox.Text)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34994"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.RepeatNumBox.Focus()
                        Return False
                    End If
                    If Math.Abs(CDbl(PubFunc.ClearSpecChar(Me.RepeatNumBox.Text))) > Integer.MaxValue OrElse CInt(PubFunc.ClearSpecChar(Me.RepeatNumBox.Text)) <= 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34987"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.RepeatNumBox.Focus()
                        Return False
                    End If
                    If IsNothing(Me.RepeatUnitCombo.ItemData) Or Me.RepeatUnitCombo.ItemData < 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34989"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab        '改变Tab焦点
                        Me.RepeatUnitCombo.Focus()
                        Return False
                    End If
                End If

                '检查是否有效性日期结束小于有效性日期开始
                If Me.chkRmdTime.Checked Then
                    If CDate(Me.dtRemindTime0.Value).CompareTo(CDate(Me.dtRemindTime1.Value)) > 0 Then
                        ErrorControl.EchoMsg((DpiScaler.LocalizeText("R5750")), True, DpiScaler.LocalizeText("R14"))    '有效性日期结束值不能小于开始值!
                        Me.MainTabControl.SelectedTab = Me.DeadlineTab       '改变Tab焦点
                        Me.dtRemindTime0.Focus()
                        Return False
                    End If
                End If
            End If
        End If

        '发起式任务必须填至少一个转填字段值
        If _currentTask.TType = CESEnum_wfTaskType.Start Then
            Dim lb As Boolean = False
            For i As Integer = 0 To grdTrans.RowCount - 1
                If grdTrans.Text(i, 1) <> "0" AndAlso grdTrans.Text(i, 1) <> "" Then
                    lb = True

                End If
            Next
            If Not lb Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R60403", vbTab + "转填字段不能为空"), True, DpiScaler.LocalizeText("R14"))
                Return False
            End If
        End If

        '会签式任务不允许暂存
        If Me.TogetherRadio.Checked And Me.chkTempSave.Checked Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R24580", "会签式任务不允许暂存"), True, DpiScaler.LocalizeText("R14"))
            Return False
        End If

        '系统参数控制数据更新前检查日期字段并且设置的最大值是否为固定值
        If _isModified Then
            If Me.grdFlds.RowCount > 0 Then
                For i As Integer = 0 To Me.grdFlds.RowCount - 1
                    If Me.grdFlds.Text(i, GridColumn.BaseType) = 1 AndAlso (Not String.IsNullOrEmpty(Me.grdFlds.Text(i, GridColumn.AutoCommit)) AndAlso Not IsNumeric(Me.grdFlds.Text(i, GridColumn.AutoCommit))) Then
                        ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27531"), Me.grdFlds.Text(i, GridColumn.FldAlias), DpiScaler.LocalizeText("R27532")), True, DpiScaler.LocalizeText("R14"))
                        Return False
                    End If
                Next
            End If
        End If
        ' Reached only after every applicable check has passed.
        Return True
    End Function

    ''' <summary>
    ''' 取消
    ''' </summary>
    Private Sub OnCancelClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' DialogResult is set before Close, so a caller that showed the dialog modally reads
        ' Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' 插入系统变量
    ''' </summary>
    Private Sub OnInsertTextClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelPrompt.Click
        ' Inserts the chosen system variable at the caret in txtSavePrompt. For example, with text
        ' "abcd", SelectionStart 2 and strMsg "X", Left gives "ab" and Mid gives "cd", producing
        ' "abXcd". Any selected text is kept after the insert, not replaced.
        Dim n As New SystemVariableDialog()
        Dim strMsg As String = ""
        Dim intSel As Integer

        n.ShowAndSelect(strMsg)
        ' An empty result, such as when nothing is chosen, leaves the prompt unchanged.
        If strMsg = "" Then
            Exit Sub
        Else
            intSel = Me.txtSavePrompt.SelectionStart
            Me.txtSavePrompt.Text = Strings.Left(Me.txtSavePrompt.Text, intSel) & strMsg & Mid(Me.txtSavePrompt.Text, intSel + 1)
        End If
        n = Nothing
    End Sub

    ''' <summary>
    ''' 激活窗体
    ''' </summary>
    Private Sub ConnectRepository(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reconnects the repository each time the form is activated, on top of the connection made
        ' in OnFormLoad, so it is renewed whenever the dialog regains focus.
        Me._workflowRepo.Connect(SessionContext.ConnState, "", "")
    End Sub

    ''' <summary>
    ''' 窗体装载
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InitializeOptions must run before LoadTaskData, because it fills the combos and grids
        ' that the loaders write into.
        Try
            '定义变量、初始化值
            Me._workflowRepo.Connect(SessionContext.ConnState, "", "")

            '初始化任务类型
            Me.InitializeOptions()

            Dim svFldsTmp As String = DpiScaler.LocalizeText("R34985")
            ' _delimitedNames holds the localized resource text split on commas, one entry per
            ' comma-separated part.
            Me._delimitedNames = Split(svFldsTmp, ",")

            '初始化控件的值
            If Not Me._defaultNoticeEnabled Then
                Me.LoadTaskData()
            Else
                Me.txtTaskName.Text = Me._currentTask.TName
            End If

            '初始化数据库中其他任务的名称列表
            Me.LoadForm()

            Me.MainTabControl.SelectedIndex = 0

            '设置超时字段可用
            If Me.chkRemind.Checked = True Then
                Me.RemindTimePanel.Enabled = True
            Else
                Me.RemindTimePanel.Enabled = False
            End If

            ' The six default-notice handlers are attached here at load rather than through
            ' Handles clauses, once for each Load event.
            AddHandler cmdDefault1.Click, AddressOf Me.OnDefaultNoticeClick1
            AddHandler cmdDefault2.Click, AddressOf Me.OnDefaultNoticeClick2
            AddHandler cmdDefault3.Click, AddressOf Me.OnDefaultNoticeClick3
            AddHandler cmdDefault4.Click, AddressOf Me.OnDefaultNoticeClick4
            AddHandler cmdDefault5.Click, AddressOf Me.OnDefaultNoticeClick5
            AddHandler cmdDefault6.Click, AddressOf Me.OnDefaultNoticeClick6

        Catch ex As Exception
            ' Any exception during load is reported through Err.Number and Err.Description, and
            ' the form stays open with whatever had loaded.
            ErrorControl.EchoError(Err.Number, Err.Description, "", True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 初始化控件的值
    ''' </summary>
    Private Sub LoadTaskData()
        '初始化控件的值
        Me.BindTaskToControls()
        ' BindTaskToControls runs first for every mode. Mode 2 then loads authorization, the
        ' linked workflow and the transfer grid. Other modes load the deadline, and mode 0 also
        ' loads authorization.
        If Me._editMode = 2 Then
            Me.LoadAuth()                '初始化授权
            Me.LoadLinkedWorkflow()
            Me.FillDataTransferGrid()    '初始化替换字段
        Else
            Me.LoadDeadLine()
            If Me._editMode = 0 Then
                Me.LoadAuth()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies each of _currentTask's data transfers into grdTrans. Column 1 gets
    ''' "DtNameFrom.RtfNameFrom", for example "T.F", column 7 gets the source field id and column 6
    ''' gets True when IfIndex is non-zero. Rows must already exist in grdTrans.
    ''' </summary>
    Private Sub FillDataTransferGrid()
        Dim i As Integer
        Dim j As Integer
        Dim lji As CESType_wftDataTran

        For i = 0 To Me._currentTask.DataTrans.Count - 1
            lji = Me._currentTask.DataTrans(i)
            ' Rows are matched on column 5 against the target field id. A target with no row is
            ' skipped, and later transfer entries are still shown.
            j = Me.grdTrans.FindRow(5, lji.RtfIdTo, 0)
            If j < 0 Then Continue For
            Me.grdTrans.Text(j, 1) = lji.DtNameFrom & "." & lji.RtfNameFrom
            '出现多条相同的记录，FROM表字段和TO表字段相同，导致之前转填字段设置丢失，现在不管是有没有设置都增加一列将其ID
            Me.grdTrans.Text(j, 7) = lji.RtfIdFrom
            Me.grdTrans.Text(j, 6) = (lji.IfIndex <> 0)
        Next
    End Sub

    ''' <summary>
    ''' 初始化任务类型
    ''' </summary>
    Private Sub InitializeOptions()
        ' Mode 2 offers only the Start type and loads the field grid used for transfers. Other
        ' modes offer Exec and View and load the field and rule grids, and mode 0 also fills the
        ' choice lists.
        If Me._editMode = 2 Then
            Me.cboTaskType.AddItem(CESEnum_wfTaskType.Start, DpiScaler.LocalizeText("R35052"), True)    '发起任务
            Me.FillChoiceLists()
            Me.LoadRtFieldGrid()
        Else
            Me.cboTaskType.AddItem(CESEnum_wfTaskType.Exec, DpiScaler.LocalizeText("R35050"), True)     '执行任务
            Me.cboTaskType.AddItem(CESEnum_wfTaskType.View, DpiScaler.LocalizeText("R35051"), True)     '查看任务
            Me.InitializeComboItems()
            If Me._editMode = 0 Then
                Me.FillChoiceLists()
            End If
            Me.LoadFieldGrid()
            Me.LoadRuleGrids()
        End If
        Me.uo_EffectSearchBox.Grid = Me.grdFlds
        Me.uo_EffectSearchBox.HideResult()

        ' _editMode is stored straight into cboTaskType.ItemData, so its values must line up with
        ' the CESEnum_wfTaskType values added just above; mode 2 is the one that adds only the
        ' Start item.
        Me.cboTaskType.ItemData = Me._editMode

        ' A separate cTmpRepo reads the record for _rtId. chkPrintRead is enabled only when its
        ' UseWfPrintRead property is true and the mode is not 2.
        Dim lcTmpRepo As New cTmpRepo
        lcTmpRepo.Connect(SessionContext.ConnState, "", "")

        Dim lcObj As cTmp = lcTmpRepo.GetOne(_rtId, CESEnum_KeyName.esById, False, False)
        chkPrintRead.Enabled = lcObj.Prop.UseWfPrintRead AndAlso Not _editMode = 2
    End Sub


    ''' <summary>
    ''' Copies _currentTask's properties into the controls. When IfReadOnly is set, the caption and
    ''' prompt boxes are cleared, yet chkSaveCaption and chkSavePrompt still reflect whether the
    ''' stored values are non-empty. chkTempSave is the inverse of NoTempSave. If ReturnType is
    ''' neither Back nor Goto, both return radios are unchecked.
    ''' </summary>
    Private Sub BindTaskToControls()
        With Me._currentTask
            Me.txtTaskName.Text = .TName                                   '任务名称
            Me.chkReadOnly.Checked = .IfReadOnly                        '保持窗体数据只读
            Me.chkSendBack.Checked = .CanReturn                         '可退回任务
            Me.rdoSender.Checked = (.ReturnType = CESEnum_wfTaskReturnType.Back)        '退回类型
            Me.rdoStarter.Checked = (.ReturnType = CESEnum_wfTaskReturnType.Goto)

            Me.txtSaveCaption.Text = IIf(.IfReadOnly = True, "", .SaveCaption)    '按纽标题
            Me.txtSavePrompt.Text = ConvertMaskPlaceholders(IIf(.IfReadOnly = True, "", .SavePrompt), True)    '交互占位符

            Me.chkSaveCaption.Checked = (.SaveCaption <> "") '提供按纽
            Me.chkSavePrompt.Checked = (.SavePrompt <> "") '提供交互

            Me.chkQuickOpen.Checked = .QuickOpen
            Me.chkCommitByData.Checked = .CommitByData
            Me.chkCommitByDataExecRuleQry.Checked = .CommitByDataExecRuleQry                       '执行查询规则
            Me.chkLogout.Checked = .LogoutAfterCommit

            Me.chkSaveRetData.Checked = .SaveRetData         '保存返回数据
            Me.chkBackData.Checked = .BackData            '返回数据
            Me.chkTempSave.Checked = Not .NoTempSave      '可以暂存
            Me.chkPrint.Checked = .PrtEnabled
            Me.chkPrintRead.Checked = .PrtReadEnabled      '是否可以打印阅读
            Me.chkBatchDealWi.Checked = .CanBatchDealWi
            Me.chkSubmitByMail.Checked = .SubmitByMail       '是否可邮件转发

            Me.chkOtherVisible.Checked = .OtherVisible
            Me.txtPrintTimes.Value = .PrintTimes          '可打印次数
            Me.chkTodoUserCanDel.Checked = .TodoUserCanDel  '任务执行人可删除任务
            Me.chkSenderIsSelfAutoCommit.Checked = .SenderIsSelfAutoCommit
        End With
    End Sub

End Class
End Namespace
