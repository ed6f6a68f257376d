' Keeps the workflow task dialog's controls consistent as the user changes authorization type,
' signer type, reminder, save, auto-submit and send-back options. Check-box and combo handlers
' feed shared refresh routines: OnAuthTypeChanged and OnUserAuthStateChanged call
' UpdateEnabledStates, and UpdateTabPages calls UpdateRadioStates after it changes
' chkSendBack.Enabled. Send-back also decides which optional pages MainTabControl holds; each is
' inserted after its nearest present neighbour so the tab order stays fixed. Task choices come
' from _workflowRepo as a delimited string; picking one stores its runtime id on _currentTask and
' loads its data transforms. Option Compare Text makes the string "=" tests here case-insensitive.
Option Compare Text
Namespace ObtaTor
Partial Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    Friend WithEvents SettingsTab2 As System.Windows.Forms.TabPage
    Friend WithEvents ContentPanel2 As System.Windows.Forms.Panel
    Private WithEvents TitleLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents TransProcLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents UserAuthCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents RemindTimeToLabel As System.Windows.Forms.Label
    Private WithEvents UnitLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents TestSenderLabel As System.Windows.Forms.Label
    Friend WithEvents TestCreaterLabel As System.Windows.Forms.Label
    Friend WithEvents TestComLabel As System.Windows.Forms.Label
    Friend WithEvents InputValLabel As System.Windows.Forms.Label

    Private Sub OnAuthTypeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboAuthType.SelectedIndexChanged
        '特权身份
        RoleAuthCheckBox.Enabled = Not (cboAuthType.ItemData = CESEnum_wfAuthType.Buzhouren)
        ActorAuthCheckBox.Enabled = Not (cboAuthType.ItemData = CESEnum_wfAuthType.Buzhouren)
        FieldAuthCheckBox.Enabled = Not (cboAuthType.ItemData = CESEnum_wfAuthType.Buzhouren)
        UserAuthCheckBox.Enabled = Not (cboAuthType.ItemData = CESEnum_wfAuthType.Buzhouren)
        chkAuthAnd.Enabled = Not (cboAuthType.ItemData = CESEnum_wfAuthType.Buzhouren)
        grpTest.Enabled = Not (cboAuthType.ItemData = CESEnum_wfAuthType.Buzhouren)

        ' This must run after the Enabled assignments above, because UpdateEnabledStates ANDs each
        ' check box's Enabled into its dependent controls and would otherwise use the old state.
        Me.UpdateEnabledStates()
    End Sub

    Private Sub OnPeriodUnitChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PeriodUnitCombo.SelectedIndexChanged
        '签字人类型和签字模式

        Dim bIdx As Integer, bSignMode As Integer
        ' With AfterReceiptUnitCombo as sender, sign mode 0 is used and neither extra combo is shown.
        ' Otherwise PeriodUnitCombo.ItemData picks the signer type: 4 shows cboDlDay, 3 shows
        ' cboDlWk, and any other value leaves both hidden.
        If sender.Equals(AfterReceiptUnitCombo) Then '签字方式
            bSignMode = 0
            bIdx = AfterReceiptUnitCombo.SelectedIndex
        Else
            bIdx = PeriodUnitCombo.ItemData
            bSignMode = 1
        End If
        ' Both combos are hidden first, so at most one is visible after any change and leaving
        ' value 3 or 4 hides the combo that was shown.
        cboDlDay.Visible = False : cboDlWk.Visible = False
        If bSignMode = 1 Then '签字人类型
            If bIdx = 4 Then
                cboDlDay.Visible = True : cboDlDay.BringToFront()
            End If
            If bIdx = 3 Then
                cboDlWk.Visible = True : cboDlWk.BringToFront()
            End If
        End If
    End Sub

    ''' <summary>
    ''' GetAllTasks returns entries joined by "|", each as "id:text". For "5:Review|7:Approve" the
    ''' combo gets two items with data 5 and 7. An empty result adds one blank item with data -1;
    ''' Split then yields a single empty element, which the loop skips.
    ''' </summary>
    Private Sub LoadTasks(ByRef lTaskType As Integer)
        Dim szText As String
        cboTransTask.Clear()
        Dim sLine As String = _workflowRepo.GetAllTasks(lTaskType)
        If sLine = "" Then
            cboTransTask.AddItem(-1, " ", True)
        End If
        Dim asLine() As String = Split(sLine, "|")
        Dim i As Integer, lNum As Integer, sOneLine As String, lTaskId As Integer
        lNum = UBound(asLine)
        For i = 0 To lNum
            sOneLine = asLine(i)
            If sOneLine = "" Then Continue For

            ' Only the first two ":" fields are read, so "5:a:b" adds an item with data 5 and text
            ' "a". The id string is converted to Integer implicitly.
            lTaskId = Split(sOneLine, ":")(0)
            szText = Split(sOneLine, ":")(1)
            cboTransTask.AddItem(lTaskId, szText, True)
        Next
        ' ItemData is set to -1, the same data the blank item gets when the task list is empty.
        cboTransTask.ItemData = -1
    End Sub

    ''' <summary>
    ''' An empty runtime id leaves _currentTask and the transforms unchanged. Otherwise the id is
    ''' stored in RtIdNew before LoadDataTransforms is called with it.
    ''' </summary>
    Private Sub ApplyTaskSelection(ByVal sender As Object, ByVal e As EventArgs) Handles cboTransTask.SelectedIndexChanged
        If cboTransTask.Text = "" Then Return
        Dim szRtId As String = _workflowRepo.GetTaskRtId(cboTransTask.ItemData)
        If szRtId = "" Then Return
        _currentTask.RtIdNew = szRtId
        Me.LoadDataTransforms(szRtId)
    End Sub

    Private Sub OnUserAuthStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UserAuthCheckBox.CheckStateChanged
        Me.UpdateEnabledStates()
    End Sub

    ''' <summary>
    ''' Each group's lead control is enabled only when its check box is both enabled and not
    ''' unchecked. The other controls in the group copy the lead control's Enabled, so they must be
    ''' assigned after it.
    ''' </summary>
    Private Sub UpdateEnabledStates()
        cmdSelectJob.Enabled = (RoleAuthCheckBox.CheckState <> CheckState.Unchecked) And RoleAuthCheckBox.Enabled
        txtRoleNames.Enabled = cmdSelectJob.Enabled

        '监督签字 
        cboActorType.Enabled = (ActorAuthCheckBox.CheckState <> CheckState.Unchecked) And ActorAuthCheckBox.Enabled
        SelfRelationCheckBox.Enabled = cboActorType.Enabled
        SameDeptRelationCheckBox.Enabled = cboActorType.Enabled
        DeptHeadRelationCheckBox.Enabled = cboActorType.Enabled
        SuperDeptRelationCheckBox.Enabled = cboActorType.Enabled

        '过程巡查
        CboMean.Enabled = (FieldAuthCheckBox.CheckState <> CheckState.Unchecked) And FieldAuthCheckBox.Enabled
        cboFlds.Enabled = CboMean.Enabled
        MeanLabel.Enabled = CboMean.Enabled
        DateLabel.Enabled = CboMean.Enabled
        cmdFlds.Enabled = CboMean.Enabled

        'iesign
        btnSelectUser.Enabled = (Me.UserAuthCheckBox.Checked AndAlso Me.UserAuthCheckBox.Enabled)

        txtUserName.Enabled = btnSelectUser.Enabled
    End Sub

    ''' <summary>
    ''' _isModified is a field written by both check-box handlers. It is recomputed only when a
    ''' check state changes; setting chkAutoSubmit.Enabled elsewhere, as UpdateTabPages does, does
    ''' not refresh column 7 by itself.
    ''' </summary>
    Private Sub OnAutoSubmitStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAutoSubmit.CheckStateChanged
        '状态表
        _isModified = ((chkAutoSubmit.Enabled AndAlso chkAutoSubmit.Checked) OrElse (chkSenderIsSelfAutoCommit.Enabled AndAlso chkSenderIsSelfAutoCommit.Checked))
        ' Column 7 is shown at width 120 when chkAutoSubmit or chkSenderIsSelfAutoCommit is both enabled
        ' and checked. Otherwise it is collapsed to width 0 and hidden.
        grdFlds.Columns(7).Width = CInt(IIf(_isModified, 120, 0))
        grdFlds.Columns(7).Visible = _isModified
    End Sub

    Private Sub OnSenderIsSelfAutoCommitChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSenderIsSelfAutoCommit.CheckStateChanged
        ' Same rule as OnAutoSubmitStateChanged; keep the two in step.
        _isModified = ((chkAutoSubmit.Enabled AndAlso chkAutoSubmit.Checked) OrElse (chkSenderIsSelfAutoCommit.Enabled AndAlso chkSenderIsSelfAutoCommit.Checked))
        grdFlds.Columns(7).Width = CInt(IIf(_isModified, 120, 0))
        grdFlds.Columns(7).Visible = _isModified
    End Sub

    Private Sub UpdateTabPages(ByVal sender As Object, ByVal e As EventArgs) Handles chkReadOnly.CheckedChanged
        ' chkSendBack is disabled in edit mode 2 or when chkReadOnly is enabled and checked.
        chkSendBack.Enabled = (_editMode <> 2) And Not (chkReadOnly.Enabled And chkReadOnly.Checked)

        ' chkSendBack being enabled already rules out chkReadOnly being enabled and checked, so
        ' chkBackData is enabled only when chkReadOnly is enabled but unchecked and the edit mode
        ' is not 2.
        chkBackData.Enabled = chkSendBack.Enabled And chkReadOnly.Enabled

        '如果 保密员联合制发！
        If chkReadOnly.Checked Then
            ' Checking chkReadOnly forces AnyOneRadio. Unchecking it leaves the radio choice
            ' as it was.
            AnyOneRadio.Checked = True
        End If

        ' Missing pages are inserted after their nearest present neighbour: FieldsTab after
        ' DeadlineTab, else ExecutorTab, else TaskTab. With TaskTab at 0 and DeadlineTab at 1,
        ' FieldsTab goes to index 2 and RulesTab to 3.
        If chkSendBack.Enabled Then
            '要设置审批流顺序
            If Not MainTabControl.TabPages.Contains(FieldsTab) Then
                If MainTabControl.TabPages.Contains(DeadlineTab) Then
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(DeadlineTab) + 1, FieldsTab)
                ElseIf MainTabControl.TabPages.Contains(ExecutorTab) Then
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(ExecutorTab) + 1, FieldsTab)
                Else
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(TaskTab) + 1, FieldsTab)
                End If
            End If

            ' FieldsTab is always present at this point, so RulesTab is inserted directly after it.
            If Not MainTabControl.TabPages.Contains(RulesTab) Then
                MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(FieldsTab) + 1, RulesTab)
            End If

            ' RulesTab is also present here, so PromptTab falls back to sitting after it when
            ' TransferTab is absent.
            If Not MainTabControl.TabPages.Contains(PromptTab) Then
                If MainTabControl.TabPages.Contains(TransferTab) Then
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(TransferTab) + 1, PromptTab)
                Else
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(RulesTab) + 1, PromptTab)
                End If
            End If
        Else


            ' FieldsTab is removed only in edit mode 2. When chkReadOnly alone disables
            ' chkSendBack, FieldsTab stays and only RulesTab and PromptTab go.
            If _editMode = 2 Then
                MainTabControl.TabPages.Remove(FieldsTab)
            End If
            MainTabControl.TabPages.Remove(RulesTab)
            MainTabControl.TabPages.Remove(PromptTab)
        End If
        ' This reads FieldsTab's presence, so it has to follow the insert and remove steps above.
        chkAutoSubmit.Enabled = MainTabControl.TabPages.Contains(FieldsTab) And Not NoDeadlineRadio.Checked
        chkCommitByData.Enabled = chkSendBack.Enabled
        ' chkTempSave depends only on chkReadOnly's check state and the edit mode, not on whether
        ' chkReadOnly is enabled.
        chkTempSave.Enabled = (Not chkReadOnly.Checked) And (_editMode <> 2)
        ' Changing chkSendBack.Enabled raises no CheckedChanged, so the radio states are
        ' refreshed by a direct call.
        Me.UpdateRadioStates(chkSendBack, New EventArgs)
    End Sub

    Private Sub OnRemindChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRemind.CheckStateChanged
        ' RemindNumBox follows chkRemind, and the unit combos then copy its Enabled value.
        ' UpdateRepeatUnitEnabled is called only after these assignments.
        Me.RemindNumBox.Enabled = Me.chkRemind.Checked
        RemindUnitCombo.Enabled = Me.RemindNumBox.Enabled
        RemindUnitCombo.Enabled = Me.RemindNumBox.Enabled
        RepeatUnitCombo.Enabled = Me.RemindNumBox.Enabled
        UpdateRepeatUnitEnabled()
    End Sub

    Private Sub OnSaveCaptionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSaveCaption.CheckStateChanged
        txtSaveCaption.Enabled = Me.chkSaveCaption.Checked
    End Sub

    Private Sub OnSavePromptChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSavePrompt.CheckStateChanged
        cmdSelPrompt.Enabled = Me.chkSavePrompt.Checked
        txtSavePrompt.Enabled = Me.chkSavePrompt.Checked
    End Sub

    ''' <summary>
    ''' UpdateTabPages calls this directly with chkSendBack as sender, and neither argument is read.
    ''' For example, with send-back enabled and checked and cboTaskType data 1, chkSaveRetData and
    ''' rdoStarter end up disabled and rdoSender checked.
    ''' </summary>
    Private Sub UpdateRadioStates(ByVal sender As Object, ByVal e As EventArgs) Handles chkSendBack.CheckedChanged
        chkSaveRetData.Enabled = (chkSendBack.Enabled And chkSendBack.Checked) And (cboTaskType.ItemData <> 1)
        ' Unchecking chkSendBack also clears chkSaveRetData, not only disables it.
        If Not chkSendBack.Checked Then chkSaveRetData.Checked = False

        rdoSender.Enabled = chkSendBack.Enabled AndAlso chkSendBack.Checked
        rdoStarter.Enabled = chkSendBack.Enabled AndAlso chkSendBack.Checked AndAlso cboTaskType.ItemData <> 1
        ' cboTaskType data 1 disables rdoStarter and chkSaveRetData, and forces
        ' rdoSender when that button is enabled.
        If cboTaskType.ItemData = 1 AndAlso rdoSender.Enabled Then
            rdoSender.Checked = True
        End If

        ' This runs after the cboTaskType rule and sets rdoSender even when that button is
        ' disabled.
        If chkSendBack.Checked AndAlso _currentTask.ReturnType = CESEnum_wfTaskReturnType.HuiqianBack Then
            rdoSender.Checked = True
        End If


    End Sub

    Private Sub OnNoOp(ByVal sender As Object, ByVal e As EventArgs) Handles BrowseButton.Click
    End Sub

    ''' <summary>
    ''' The helper receives the current roles and fills szText. Only when it returns True are the
    ''' roles written back to _currentTask.Auth and txtRoleNames updated; on False the text box
    ''' keeps its old value.
    ''' </summary>
    Private Sub EditRoles(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelectJob.Click
        Dim bsRoles As cWftRoles
        Dim szText As String = ""
        bsRoles = _currentTask.Auth.Roles
        If ReportDialogHelpers.SelectWorkflowRoles(bsRoles, szText) Then
            _currentTask.Auth.Roles = bsRoles
            txtRoleNames.Text = szText
        End If
        bsRoles = Nothing
    End Sub

End Class
End Namespace
