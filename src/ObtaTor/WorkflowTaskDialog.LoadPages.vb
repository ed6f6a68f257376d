' Copies a workflow task's settings between _currentTask and the dialog's controls, as part of
' WorkflowTaskDialog. LoadAuth, LoadDeadLine and LoadLinkedWorkflow move the task's authority
' scopes, deadline and reminder, and linked workflow into controls, and SaveDeadLine writes the
' deadline and reminder back. OnTaskTypeChanged rebuilds the tab pages and enables, disables or
' resets options from _editMode and cboTaskType, and calls FillChoiceLists to refill the authority
' and meaning lists. LoadFieldGrid and LoadRtFieldGrid both fill cboFlds and set _workflowFields,
' from the task's own fields and from the fields found by RtId respectively. Option Compare Text
' makes string = and <> comparisons here case-insensitive.
Option Compare Text
Imports ESCOMM
Imports ESBASE
Imports ControlLibrary

Namespace ObtaTor
Partial Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    ''' <summary>
    ''' Sets the auth type and its two flags first, then walks auth.Scopes, letting each scope tick
    ''' its checkbox and fill its own inputs. Afterwards it runs the auth-type handler and picks the
    ''' cooperation radio from _currentTask.Flag.
    ''' </summary>
    Private Sub LoadAuth()
        Dim i As Integer

        Dim cfgRs As MetroFramework.Controls.MetroRadioButton
        Dim auth As cWftAuth
        Dim aScope As CESType_wftAuthScope
        Dim aCond As String = ""
        Dim uParas() As String

        Dim i1 As Integer

        ' The new cWftAuth is replaced at once by _currentTask.Auth, so the controls are read from
        ' the task's own object.
        auth = New cWftAuth
        auth = _currentTask.Auth

        With auth
            cboAuthType.ItemData = .AuthType
            chkExceptCom.Checked = .ExceptCom
            chkAuthAnd.Checked = .LogicAnd
        End With

        ' WfAuth_None skips only the scope loop. The jump still reaches WfAFound, so the handler
        ' call and the Flag radio run for this task too.
        If auth.AuthType = CESEnum_wfAuthType.WfAuth_None Then
            GoTo WfAFound
        End If
        ' A scope type not listed below changes no control. If two scopes share a type, they write
        ' to the same controls and the later one's values stay.
        For i = 0 To auth.Scopes.Count - 1
            aScope = auth.Scopes.Item(i)
            With aScope
                Select Case .ScopeType
                    Case CESEnum_wfScopeType.WfScope_Roles
                        RoleAuthCheckBox.Checked = True
                        txtRoleNames.Text = .RoleDisp
                    Case CESEnum_wfScopeType.WfScope_Stations
                        ActorAuthCheckBox.Checked = True
                        cboActorType.ItemData = .ActorType

                        ' Each digit 0 to 3 found anywhere in Relation ticks one box. Characters
                        ' are matched, not tokens, so "13" ticks SameDeptRelationCheckBox and
                        ' SuperDeptRelationCheckBox, and "10" also ticks SelfRelationCheckBox.
                        For i1 = 0 To 3
                            Select Case i1
                                Case 0
                                    ' The integer i1 is passed to InStr as a string, so digit i1
                                    ' is searched for in Relation.
                                    SelfRelationCheckBox.Checked = (InStr(1, .Relation, i1, CompareMethod.Text) > 0)
                                Case 1
                                    SameDeptRelationCheckBox.Checked = (InStr(1, .Relation, i1, CompareMethod.Text) > 0)
                                Case 2
                                    DeptHeadRelationCheckBox.Checked = (InStr(1, .Relation, i1, CompareMethod.Text) > 0)
                                Case 3
                                    SuperDeptRelationCheckBox.Checked = (InStr(1, .Relation, i1, CompareMethod.Text) > 0)
                            End Select
                        Next
                    Case CESEnum_wfScopeType.WfScope_Rtfld
                        FieldAuthCheckBox.Checked = True

                        If .RtfIds <> "" Then
                            ' A single id without a comma is shown as a selection in
                            ' cboFlds. A list such as "12,15" is shown as comma-joined
                            ' "DtName.RtfName" text in txtFlds.
                            If InStr(1, .RtfIds, ",", CompareMethod.Text) = 0 Then
                                txtFlds.Visible = False
                                cboFlds.Visible = True
                                cboFlds.ItemData = .RtfIds
                            Else
                                cboFlds.Visible = False
                                txtFlds.Visible = True
                                ' Each id is looked up in _currentTask.Flds by ItemById, and
                                ' AppItemToList appends "DtName.RtfName" to aCond with "," between
                                ' items. For "12,15" this gives one caption per id, in the order
                                ' the ids are listed.
                                uParas = Split(.RtfIds, ",", , CompareMethod.Text)
                                For i1 = 0 To UBound(uParas)
                                    ObtaTor.PubFunc.AppItemToList(_currentTask.Flds.ItemById(uParas(i1)).DtName & "." & _currentTask.Flds.ItemById(uParas(i1)).RtfName, aCond, ",", False)
                                Next
                                txtFlds.Text = aCond
                            End If
                        End If
                        CboMean.ItemData = .RtfMeaning
                    Case CESEnum_wfScopeType.WfScope_Users
                        UserAuthCheckBox.Checked = True
                        If Not String.IsNullOrEmpty(.UserIds) Then
                            Dim uRepo As ESUserRepo
                            Dim uRs As ESUsers
                            Dim uList As String

                            ' Names for the ids come from the user repository over
                            ' SessionContext.ConnState. txtUserName shows the comma-joined names
                            ' in the order GetList returns them, while _selectedField keeps the
                            ' raw UserIds string.
                            uRepo = New ESUserRepo
                            uRepo.Connect(SessionContext.ConnState, "", "")
                            uRs = uRepo.GetList("", 0, -1, "", False, .UserIds, False, 0, False, True)

                            uList = ""
                            For i1 = 0 To uRs.Count - 1
                                ObtaTor.PubFunc.AppItemToList(uRs(i1).Name, uList, ",", False)
                            Next
                            _selectedField = .UserIds

                            txtUserName.Text = uList
                        End If
                End Select
            End With
        Next

WfAFound:
        ' The handler is called by hand with cboAuthType as sender, so the controls that depend on
        ' the auth type follow the value just loaded.
        Call OnAuthTypeChanged(cboAuthType, New System.EventArgs)
        cfgRs = Nothing
        ' Any Flag value outside the three known manners falls back to AnyOneRadio, the same as
        ' WftCom_All.
        With _currentTask
            ' Only the radio buttons are set from Flag here. FillChoiceLists later checks these
            ' same radios and picks AnyOneRadio if none is checked.
            Select Case .Flag
                Case CESEnum_wftaskCoManner.WftCom_All
                    AnyOneRadio.Checked = True
                    cfgRs = AnyOneRadio
                Case CESEnum_wftaskCoManner.WftCom_One
                    TogetherRadio.Checked = True
                    cfgRs = TogetherRadio
                Case CESEnum_wftaskCoManner.WftCom_Circle
                    InTurnRadio.Checked = True
                    cfgRs = InTurnRadio
                Case Else
                    AnyOneRadio.Checked = True
                    cfgRs = AnyOneRadio
            End Select
            auth = Nothing
        End With
    End Sub
    ''' <summary>
    ''' Uses two Select blocks on IfDeadLine. The first picks the deadline radio; the second fills
    ''' only that type's inputs, so inputs of the other types keep whatever they held. An IfDeadLine
    ''' outside the five cases changes no radio.
    ''' </summary>
    Private Sub LoadDeadLine()
        Dim aDl As CESType_wftDeadLine

        aDl = _currentTask.DLType
        With aDl

            Select Case .IfDeadLine
                Case CESEnum_wfdlType.WfdlType_NoM
                    NoDeadlineRadio.Checked = True
                Case CESEnum_wfdlType.WfdlType_TmFromR
                    AfterReceiptRadio.Checked = True
                Case CESEnum_wfdlType.WfdlType_Tm
                    FixedTimeRadio.Checked = True
                Case CESEnum_wfdlType.WfdlType_Field
                    FieldDeadlineRadio.Checked = True
                Case CESEnum_wfdlType.WfdlType_TmFromTm
                    PeriodRadio.Checked = True
            End Select

            Select Case .IfDeadLine
                Case CESEnum_wfdlType.WfdlType_TmFromR
                    AfterReceiptUnitCombo.ItemData = .TdUnit
                    AfterReceiptNumBox.Text = .TdNum
                Case CESEnum_wfdlType.WfdlType_Tm
                    ' Both pickers receive the whole DlTime. SaveDeadLine rebuilds DlTime from the
                    ' date part of FixedDatePicker and the time part of FixedTimePicker.
                    FixedDatePicker.Value = .DlTime
                    FixedTimePicker.Value = .DlTime
                Case CESEnum_wfdlType.WfdlType_TmFromTm
                    PeriodUnitCombo.ItemData = .TdUnit

                    PeriodNumBox.Text = .TdNum
                    PeriodTimePicker.Value = .DlTime
                    ' Only month and week units have a day selector. For other units, cboDlDay and
                    ' cboDlWk keep their current values.
                    Select Case .TdUnit
                        Case CESEnum_wftimeUnit.Wftu_Month
                            cboDlDay.ItemData = .DlDay
                        Case CESEnum_wftimeUnit.Wftu_Week
                            cboDlWk.ItemData = .DlWk
                    End Select
                Case CESEnum_wfdlType.WfdlType_Field
                    cboDlFld.ItemData = .DlRtfId
            End Select

            ' chkRemind is ticked for any IfRemind above zero, and the once or repeat radio is
            ' then chosen from the exact manner.
            chkRemind.Checked = (.IfRemind > 0)
            If .IfRemind = CESEnum_wfrmdManner.Reminded Then
                RemindOnceRadio.Checked = True
            ElseIf .IfRemind = CESEnum_wfrmdManner.RepeatReminded Then
                RemindRepeatRadio.Checked = True
            End If

            ' Reminder and repeat units and counts are loaded even when reminding is off, so
            ' SaveDeadLine, which also writes them every time, keeps them unchanged.
            RemindUnitCombo.ItemData = .RmdUnit
            RemindNumBox.Text = .RmdNum

            RepeatUnitCombo.ItemData = .ReUnit
            RepeatNumBox.Text = .ReNum

            ' The reminder time window is read only when a reminder exists. If IfRmdTime is False,
            ' the pickers keep their values and only chkRmdTime is cleared.
            If .IfRemind <> CESEnum_wfrmdManner.NoReminded Then
                If .IfRmdTime Then
                    dtRemindTime0.Value = .RmdStartTime
                    dtRemindTime1.Value = .RmdEndTime
                End If
                chkRmdTime.Checked = .IfRmdTime
            End If

            chkAutoSubmit.Checked = .AutoCommit
            chkAutoSubmitExecRuleQry.Checked = .AutoCommitExecRuleQry
        End With
    End Sub
    ''' <summary>
    ''' Writes the deadline and reminder back into the task, the reverse of LoadDeadLine.
    ''' </summary>
    Private Sub SaveDeadLine()
        With _currentTask.DLType
            ' The radios are tested in this order and the first checked one wins. If none is
            ' checked, WfdlType_NoM is stored. Fields that belong to other deadline types keep
            ' their stored values.
            If AfterReceiptRadio.Checked Then
                .IfDeadLine = CESEnum_wfdlType.WfdlType_TmFromR
                ' Val reads a leading number and returns 0 when there is none, so "12abc" stores
                ' 12 and an empty box stores 0.
                .TdUnit = AfterReceiptUnitCombo.ItemData : .TdNum = Val(AfterReceiptNumBox.Text)
            ElseIf FixedTimeRadio.Checked Then
                .IfDeadLine = CESEnum_wfdlType.WfdlType_Tm
                ' Adding the TimeOfDay TimeSpan to the picked Date gives a single DateTime that
                ' holds one picker's date and the other picker's time.
                .DlTime = FixedDatePicker.Value.Date + FixedTimePicker.Value.TimeOfDay
            ElseIf PeriodRadio.Checked Then
                .IfDeadLine = CESEnum_wfdlType.WfdlType_TmFromTm
                .TdUnit = PeriodUnitCombo.ItemData : .TdNum = Val(PeriodNumBox.Text) : .DlTime = PeriodTimePicker.Value
                ' Both DlDay and DlWk are stored whatever the unit, while LoadDeadLine shows only
                ' the one that matches TdUnit.
                .DlDay = cboDlDay.ItemData : .DlWk = cboDlWk.ItemData
            ElseIf FieldDeadlineRadio.Checked Then
                .IfDeadLine = CESEnum_wfdlType.WfdlType_Field
                .DlRtfId = cboDlFld.ItemData
            Else
                .IfDeadLine = CESEnum_wfdlType.WfdlType_NoM
            End If
            ' Nested IIf: chkRemind unchecked gives NoReminded; checked with RemindRepeatRadio
            ' gives RepeatReminded; otherwise Reminded. IIf returns Object, and the result is
            ' converted on assignment.
            .IfRemind = IIf(Not chkRemind.Checked, CESEnum_wfrmdManner.NoReminded, IIf(RemindRepeatRadio.Checked, CESEnum_wfrmdManner.RepeatReminded, CESEnum_wfrmdManner.Reminded))
            .RmdUnit = RemindUnitCombo.ItemData : .RmdNum = Val(RemindNumBox.Text)
            .ReUnit = RepeatUnitCombo.ItemData : .ReNum = Val(RepeatNumBox.Text)
            ' IfRmdTime can be True only with a reminder set, the same rule LoadDeadLine uses when
            ' it reads the window back.
            .IfRmdTime = .IfRemind <> CESEnum_wfrmdManner.NoReminded AndAlso chkRmdTime.Checked
            If .IfRmdTime Then
                .RmdStartTime = dtRemindTime0.Value
                .RmdEndTime = dtRemindTime1.Value
            End If
            .AutoCommit = chkAutoSubmit.Checked
            .AutoCommitExecRuleQry = chkAutoSubmitExecRuleQry.Checked
        End With
    End Sub
    ''' <summary>
    ''' Shows the workflow the task is linked to. PIdNew 0 leaves the transfer controls as they are.
    ''' </summary>
    Private Sub LoadLinkedWorkflow()
        Dim aPId As Integer
        Dim aP As cWorkflow

        aPId = _currentTask.PIdNew
        If aPId = 0 Then
            Exit Sub
        End If

        ' txtTransProc shows the workflow name, and its Tag keeps the numeric id next to it.
        aP = _workflowRepo.GetOne(aPId, True)
        txtTransProc.Text = aP.PName
        txtTransProc.Tag = aPId

        Call LoadTasks(aPId)
        ' aPId is reused here for TIdNew, a task id within that workflow, and is set only after
        ' LoadTasks has run for the workflow id.
        aPId = _currentTask.TIdNew
        cboTransTask.ItemData = aPId
    End Sub
    ''' <summary>
    ''' The mode decides which tabs exist and which options may be edited. _editMode 2 enables
    ''' frTrans, btnSelectProc and cboTransTask, and mode item 1 counts as past.
    ''' </summary>
    Private Sub OnTaskTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTaskType.SelectedIndexChanged
        Dim enableR As Boolean
        Dim past As Boolean
        ' For example, with _editMode 2 and type item 1, the pages become TaskTab, TransferTab and
        ' OtherTab. With another mode and another item, they are TaskTab, ExecutorTab,
        ' DeadlineTab, FieldsTab, RulesTab, NoticeTab, PromptTab and OtherTab.
        enableR = (_editMode = 2)
        past = (cboTaskType.ItemData = 1)

        frTrans.Visible = enableR
        btnSelectProc.Enabled = enableR
        cboTransTask.Enabled = enableR

        ' Pages are cleared and re-added on every change so the tab order stays fixed: General,
        ' Advanced, the four history/log pages, Settings, Preview, OtherTab.
        MainTabControl.TabPages.Clear()
        MainTabControl.TabPages.Add(TaskTab)

        ' chkOtherVisible and chkTodoUserCanDel take turns: in each branch one is enabled and
        ' loaded from the task, and the other is disabled and unchecked.
        If Not past Then
            MainTabControl.TabPages.Add(ExecutorTab)
            chkOtherVisible.Enabled = True
            chkOtherVisible.Checked = _currentTask.OtherVisible

            chkTodoUserCanDel.Enabled = False
            chkTodoUserCanDel.Checked = False
        Else
            chkOtherVisible.Enabled = False
            chkOtherVisible.Checked = False

            chkTodoUserCanDel.Enabled = True
            chkTodoUserCanDel.Checked = _currentTask.TodoUserCanDel
        End If


        If Not enableR Then
            MainTabControl.TabPages.Add(DeadlineTab)
            MainTabControl.TabPages.Add(FieldsTab)
            MainTabControl.TabPages.Add(RulesTab)
            MainTabControl.TabPages.Add(NoticeTab)
        End If
        If enableR Then MainTabControl.TabPages.Add(TransferTab)

        If Not enableR Then
            MainTabControl.TabPages.Add(PromptTab)
        End If
        MainTabControl.TabPages.Add(OtherTab)

        TogetherRadio.Visible = Not enableR '回传后，超时处理为整体完成的
        ' Both operands are Booleans, so And is a logical AND here: chkReadOnly is enabled only
        ' when the mode is not 2 and the type is not past.
        chkReadOnly.Enabled = Not enableR And Not past
        chkSendBack.Enabled = Not enableR
        ' chkBackData follows chkReadOnly, so this line must come after chkReadOnly is
        ' enabled or disabled.
        chkBackData.Enabled = chkReadOnly.Enabled

        chkCommitByData.Enabled = Not enableR
        chkTempSave.Enabled = Not enableR

        chkPrint.Enabled = Not enableR
        chkPrintRead.Enabled = Not enableR

        chkBatchDealWi.Enabled = Not enableR
        chkSenderIsSelfAutoCommit.Enabled = Not enableR

        ' The checkboxes that were just disabled are reset here, so their Checked state does not
        ' carry over from an earlier mode or task type.
        If Not chkReadOnly.Enabled Then chkReadOnly.Checked = False
        If Not chkBackData.Enabled Then chkBackData.Checked = False

        If Not chkSendBack.Enabled Then chkSendBack.Checked = False

        ' In past mode chkSaveRetData is cleared but stays enabled.
        If past Then chkSaveRetData.Checked = False

        If Not chkCommitByData.Enabled Then chkCommitByData.Checked = False

        ' When it is disabled, chkTempSave is forced on rather than off.
        If Not chkTempSave.Enabled Then chkTempSave.Checked = True

        If Not chkPrint.Enabled Then chkPrint.Checked = False
        If Not chkPrintRead.Enabled Then chkPrintRead.Checked = False
        If Not chkBatchDealWi.Enabled Then chkBatchDealWi.Checked = False

        ' UpdateTabPages is called with chkReadOnly as sender only after every checkbox above has
        ' its final Enabled and Checked state.
        Call UpdateTabPages(chkReadOnly, New System.EventArgs)
        ' The choice lists are refilled only when ExecutorTab was added (not past) and the mode is
        ' not 2.
        If Not past And Not enableR Then Call FillChoiceLists()
    End Sub
    ''' <summary>
    ''' Refills the authority, actor and meaning lists and sets their defaults, then makes sure a
    ''' cooperation radio is checked.
    ''' </summary>
    Private Sub FillChoiceLists()
        Dim i As Integer

        ' Each caption's resource id is its base number plus the item key. For example,
        ' cboAuthType key 2 reads "R35048" and cboActorType key 1 reads "R34999". The defaults are
        ' auth type 1 and actor type 0.
        cboAuthType.Clear()
        For i = 0 To 2
            cboAuthType.AddItem(i, DpiScaler.LocalizeText("R" & (35046 + i)), True)
        Next
        cboAuthType.ItemData = 1

        cboActorType.Clear()
        For i = 0 To 2
            cboActorType.AddItem(i, DpiScaler.LocalizeText("R" & (34997 + i)), True)
        Next
        cboActorType.ItemData = 0

        ' Keys 0 to 4 come from R35056 to R35060, and keys 5 and 6 have their own ids with
        ' fallback text. SelectedIndex -1 leaves no meaning selected.
        CboMean.Clear()
        For i = 0 To 4
            CboMean.AddItem(i, DpiScaler.LocalizeText("R" & (35056 + i)), True)
        Next
        CboMean.AddItem(5, DpiScaler.LocalizeText("R34936", "机构编码"), True)
        CboMean.AddItem(6, DpiScaler.LocalizeText("R34937", "机构全称"), True)
        CboMean.SelectedIndex = -1

        cmdFlds.Enabled = False

        ' In mode 2 TogetherRadio is hidden, so only 7 or 5 count as a valid choice; otherwise 7 is
        ' chosen.
        If _editMode = 2 Then
            If Not (AnyOneRadio.Checked Or InTurnRadio.Checked) Then
                AnyOneRadio.Checked = True
            End If
        Else
            If Not (AnyOneRadio.Checked Or TogetherRadio.Checked Or InTurnRadio.Checked) Then
                AnyOneRadio.Checked = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills grdFlds with one row per task field and fills cboTab, cboFlds and cboDlFld from the
    ''' same loop. If no table name is produced, it shows a message and closes the dialog.
    ''' </summary>
    Private Sub LoadFieldGrid()
        Dim i As Integer
        Dim colRs As CESType_wftFld
        Dim aStr As String = ""
        Dim newStr As String
        Dim tStr As String
        Dim aRows As Integer
        Dim rsGrid As ControlLibrary.MyGrid

        ' With _defaultNoticeEnabled, InitWftFlds rebuilds _currentTask.Flds first. In both
        ' branches, _workflowFields then points to the task's own collection.
        If _defaultNoticeEnabled Then
            _workflowRepo.InitWftFlds(_currentTask)
            _workflowFields = _currentTask.Flds
        Else
            _workflowFields = _currentTask.Flds
        End If

        cboTab.Clear()
        cboCol.Clear()
        ' cboCol keys use the same captions as grid columns 3 to 6 (key k matches column k + 3),
        ' so a key chosen in cboCol names one grid column.
        For i = 0 To 1
            cboCol.AddItem(i, DpiScaler.LocalizeText("R" & (35077 + i)), True)
        Next
        cboCol.AddItem(2, DpiScaler.LocalizeText("R34975"), True) ' 两种情况使用该选项，手动处理或提交。
        ' Option 3 is offered only when chkSaveRetData is enabled and checked.
        If chkSaveRetData.Enabled Then
            If chkSaveRetData.Checked Then cboCol.AddItem(3, DpiScaler.LocalizeText("R60400"), True) ' 拒绝时清空
        End If

        cboCol.SelectedIndex = 0

        ' Eleven columns are added, and the SetRow arguments below must follow this order. The
        ' zero-width columns (rtfId, the autocommit text, baseType, TabName, FldName) hold values
        ' for later reads without showing them.
        With grdFlds
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35079"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("rtfId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35080"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35077"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35078"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R34975"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' This column has width 0 unless chkSaveRetData is both enabled and checked. That is
            ' the same condition that adds option 3 to cboCol, so the list and the column
            ' appear together.
            .AddCol(DpiScaler.LocalizeText("R60400", "退回时清空"), IIf(chkSaveRetData.Enabled AndAlso chkSaveRetData.Checked, 100, 0), ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35081", "自动提交填充内容"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Txt, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("baseType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabName", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("FldName", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            rsGrid = grdFlds
        End With

        ' With no fields, RowCount is left unset and cboTab stays empty, which leads to the close
        ' branch at the end.
        aRows = _workflowFields.Count
        If aRows > 0 Then
            rsGrid.RowCount = aRows
            For i = 0 To aRows - 1
                colRs = _workflowFields.Item(i)
                With colRs
                    ' Captions add an alias in brackets when there is one. For example, DtName
                    ' "Orders" with TabAlias "O" gives "Orders(O)", and an empty alias gives just
                    ' "Orders".
                    tStr = IIf(String.IsNullOrEmpty(.TabAlias), .DtName, .DtName & "(" & .TabAlias & ")")
                    newStr = IIf(String.IsNullOrEmpty(.FldAlias), .RtfName, .RtfName & "(" & .FldAlias & ")")
                    rsGrid.SetRow(i, tStr, .RtfId, newStr,
                                  .Editable,
                                  .Hidden,
                                  .DelData,
                                  .ClearAtBack,
                                   .AutoCommitData, CInt(.BaseType), .DtName, .RtfName)
                    ' A table is added to cboTab only when it differs from the previous row's
                    ' table, so runs of rows from one table give one entry. A table that appears
                    ' again after another table gets a second entry. The comparison ignores case.
                    If tStr <> aStr Then
                        cboTab.AddItem(tStr, "", True)
                        aStr = tStr
                    End If

                    ' Virtual fields get read-only cells in columns 6 and 7. They are also never
                    ' offered in cboFlds or cboDlFld.
                    If .IsVirtual Then
                        rsGrid.CellReadonly(i, GridColumn.DelData) = True
                        rsGrid.CellReadonly(i, GridColumn.ClearAtBack) = True
                    Else
                        cboFlds.AddItem(.RtfId, tStr & "." & newStr, True)
                        ' Only integer fields of one-to-N relation tables can serve as deadline
                        ' fields. And evaluates both conditions here.
                        If .Style = CESEnum_TabStyle.Style_OneNRelation And .BaseType = CESEnum_BaseType.Base_Integer Then
                            cboDlFld.AddItem(.RtfId, newStr, True)
                        End If
                    End If
                End With
            Next
        End If
        grdFlds.AutoResizeColumns()
        rsGrid = Nothing

        ' With no deadline-field candidate, the field deadline option and its list are disabled.
        ' Otherwise the first candidate is preselected.
        If cboDlFld.Items.Count = 0 Then
            FieldDeadlineRadio.Enabled = False
            cboDlFld.Enabled = False
        Else
            cboDlFld.SelectedIndex = 0
        End If

        ' An empty cboTab means no field rows. The user is told and the dialog closes, and Exit
        ' Sub stops any further work on it.
        If cboTab.Items.Count > 0 Then
            cboTab.SelectedIndex = 0
        Else
            Call ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R60401"), True, DpiScaler.LocalizeText("R14"))
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds grdTrans with seven columns and fills cboFlds from the fields found by
    ''' _currentTask.RtId, not from _currentTask.Flds. It also replaces _workflowFields and loads
    ''' _rtTables for the same RtId.
    ''' </summary>
    Private Sub LoadRtFieldGrid()
        Dim i As Integer
        Dim colRs As CESType_wftFld
        ' nItems is a two-row table: row 0 holds ids and row 1 holds captions, with one column per
        ' field.
        Dim nItems(1, 1) As String
        Dim nCount As Integer
        Dim rtFlds As WorkflowFields

        Dim tStr As String
        Dim newStr As String
        Dim rtTabRepo As ESRtTableRepo

        With grdTrans
            .RowCount = 0
            .ClearCols()

            .AddCol(DpiScaler.LocalizeText("R35082"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_HLk, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35083"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35084"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("Id", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35085"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fromRtfId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
        End With

        rtFlds = New WorkflowFields
        '. 初始化执行候选列表
        _workflowRepo.InitWftFlds(_currentTask.RtId, 0, rtFlds)
        ' _workflowFields now refers to this RtId-based collection rather than to the task's
        ' fields, which affects any later code that reads it.
        _workflowFields = rtFlds

        rtTabRepo = New ESRtTableRepo
        rtTabRepo.Connect(SessionContext.ConnState, "", "")
        _rtTables = rtTabRepo.GetRtTablesOnRt(_currentTask.RtId, False)

        ' For example, three fields resize nItems to (1, 2), and nItems(0, 2) holds the third
        ' field's RtfId.
        nCount = rtFlds.Count
        If nCount > 0 Then
            ReDim nItems(1, nCount - 1)
            For i = 0 To nCount - 1
                colRs = rtFlds.Item(i)
                With colRs
                    tStr = IIf(String.IsNullOrEmpty(.TabAlias), .DtName, .DtName & "(" & .TabAlias & ")")
                    newStr = IIf(String.IsNullOrEmpty(.FldAlias), .RtfName, .RtfName & "(" & .FldAlias & ")")

                    nItems(0, i) = .RtfId
                    nItems(1, i) = tStr & "." & newStr
                End With
            Next
        End If

        ' Ids and "table.field" captions are handed to cboFlds together in one AddRange call.
        cboFlds.AddRange(nItems)
        rtFlds = Nothing
    End Sub
End Class
End Namespace
