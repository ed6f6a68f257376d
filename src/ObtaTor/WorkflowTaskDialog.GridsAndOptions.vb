' Loads a workflow task's validation rules and data transforms into grids, fills the unit, weekday
' and day-of-month combo boxes, and keeps the enabled state of the deadline, reminder, authority
' and message controls in step through CheckedChanged handlers. ShowForTask stores the task, its
' RtId and the caller's flags in fields before ShowDialog, and LoadRuleGrids reads _currentTask
' and _rtId from there. A floating txtData editor over grdFlds is placed on cell entry, writes
' back on every keystroke and is validated by base type before arrow keys leave it. Option Compare
' Text makes every string "=" here case-insensitive, including the field-name match in
' BuildSelectedFieldIds.
Option Compare Text

Imports ObtaTor.PubFunc

Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    ''' <summary>
    ''' Receives the RtName argument of ShowForTask.
    ''' </summary>
    Dim _contextName As String
    ''' <summary>
    ''' Receives the task's TType in ShowForTask.
    ''' </summary>
    Dim _editMode As Integer
    ''' <summary>
    ''' Receives the insertMode argument of ShowForTask.
    ''' </summary>
    Dim _defaultNoticeEnabled As Boolean
    ''' <summary>
    ''' While False, ShowEditorForCell returns early, so the txtData overlay never appears.
    ''' </summary>
    Dim _isModified As Boolean

    ''' <summary>
    ''' Rebuilds both rule grids (check box, name, zero-width RuleId, operand text), loads every
    ''' rule for _rtId, and then ticks the rows that match the current task's saved rules. If the
    ''' repository returns Nothing, the error is shown and both grids stay empty, so no saved rule
    ''' is ticked.
    ''' </summary>
    Private Sub LoadRuleGrids()
        Dim jj As Integer, ii As Integer
        Dim oTmpRule As CESType_wftRule
        Dim oTmpRules As New cWftRules

        With grdRuleRead
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35086"), 250, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '规则名称
            .AddCol("RuleId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35087"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '规则表达式
            ' Setting RowCount to 0 clears rows from an earlier call, so a reload doesn't
            ' duplicate them.
            .RowCount = 0
            .ChkMultiSelect = True
        End With

        With grdRuleWrite
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35086"), 250, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '规则名称
            .AddCol("RuleId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35087"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '规则表达式
            .RowCount = 0
            .ChkMultiSelect = True
        End With

        oTmpRules = _workflowRepo.GetAllRules(_rtId, True)

        If oTmpRules Is Nothing Then
            ' The error number and text come from the repository object, not from Err.
            ErrorControl.EchoError(_workflowRepo.ErrNumber, _workflowRepo.ErrDescription, "", True, 0)
            Exit Sub
        End If

        For ii = 0 To oTmpRules.Count - 1
            oTmpRule = oTmpRules.Item(ii)
            ' Gen and NewPolicy rules go to grdRuleRead with offset 0. Every other rule type goes to
            ' grdRuleWrite with offset 8, so the two grids read their operand text from different
            ' resource ranges.
            If oTmpRule.RuleType = Enum_RuleType.Gen Or oTmpRule.RuleType = Enum_RuleType.NewPolicy Then
                grdRuleRead.RowCount += 1
                ' Rows are appended by growing RowCount by one and then filling the new last
                ' index. SetRow passes the check state first, so RuleId lands in grid column 2.
                grdRuleRead.SetRow(grdRuleRead.RowCount - 1, False, oTmpRule.RuleName, oTmpRule.RuleId, FormatRuleOperands(oTmpRule.RuleOp, 0))
            Else
                grdRuleWrite.RowCount += 1
                grdRuleWrite.SetRow(grdRuleWrite.RowCount - 1, False, oTmpRule.RuleName, oTmpRule.RuleId, FormatRuleOperands(oTmpRule.RuleOp, 8))
            End If
        Next

        ' Resizing runs once, after all rows are in, so widths fit the longest name and operand
        ' text.
        grdRuleRead.AutoResizeColumns()
        grdRuleWrite.AutoResizeColumns()

        ' The task's saved rules are matched by RuleId, grdRuleRead first. A rule found in neither
        ' grid is skipped without notice.
        oTmpRules = _currentTask.Rules

        For jj = 0 To oTmpRules.Count - 1
            oTmpRule = oTmpRules.Item(jj)
            ' Column 2 is the hidden RuleId column filled by SetRow above, so matching is by id,
            ' not by the displayed name.
            ii = grdRuleRead.FindRow(2, oTmpRule.RuleId, 0)    '找到该校验规则,设置选择为true
            If ii > -1 Then
                grdRuleRead.Checked(ii) = True
            Else
                ii = grdRuleWrite.FindRow(2, oTmpRule.RuleId, 0)    '找到该校验规则,设置选择为true
                If ii > -1 Then
                    grdRuleWrite.Checked(ii) = True
                End If
            End If
        Next

        oTmpRules = Nothing

    End Sub

    ''' <summary>
    ''' Maps each comma-separated operand code to localized text. The resource key is "R" plus
    ''' 36303, plus offset, plus the code, because the arithmetic runs before the "&amp;" join. For
    ''' example, ruleOp "1,3" with offset 8 gives keys R36312 and R36314, joined as "text1,text3".
    ''' An empty code counts as 0. A non-numeric code makes CDbl throw, and this function has no
    ''' handler for it.
    ''' </summary>
    Private Function FormatRuleOperands(ByRef ruleOp As String, Optional offset As Integer = 0) As String

        Dim parts() As String, ii As Integer

        Dim fmt As String = ""

        parts = Split(ruleOp, ",")

        For ii = 0 To UBound(parts)
            fmt = fmt & "," & DpiScaler.LocalizeText("R" & (36303 + offset) + CDbl(IIf(parts(ii) = "", 0, parts(ii))))
        Next

        ' Drops the leading comma that the first pass of the loop adds.
        If Len(fmt) > 0 Then fmt = Mid(fmt, 2)

        Return fmt

    End Function

    ''' <summary>
    ''' Fills grdTrans with one row per data transform for RtId. Each row holds a blank cell, an
    ''' arrow marker, the transform name, the target field name, the target id, a 0, and the source
    ''' id.
    ''' </summary>
    Private Sub LoadDataTransforms(ByRef RtId As String)
        Dim jj As Integer, ii As Integer
        Dim oTmpDt As New cWftDataTrans
        Dim oTmpDts As CESType_wftDataTran

        oTmpDt = _workflowRepo.GetDtFlds(RtId)

        ' RowCount is set before the loop so that SetRow can write each row by index. A count of 0
        ' leaves the grid empty and skips the loop.
        grdTrans.RowCount = oTmpDt.Count

        If oTmpDt.Count > 0 Then
            With grdTrans
                For ii = 0 To oTmpDt.Count - 1
                    oTmpDts = oTmpDt.Item(ii)
                    .SetRow(ii, "", "-->", oTmpDts.DtName, oTmpDts.RtfNameTo, oTmpDts.RtfIdTo, 0, oTmpDts.RtfIdFrom)
                Next
            End With
        End If

        oTmpDt = Nothing

    End Sub

    ''' <summary>
    ''' Fills the combo boxes with localized entries. The item data is the resource number minus
    ''' 35061, so a unit keeps the same value in every combo: R35063 is 2 in the unit combos and
    ''' also 2 in PeriodUnitCombo, which gets only the last three units (2 to 4).
    ''' </summary>
    Private Sub InitializeComboItems()
        Dim ii As Integer
        For ii = 35061 To 35065
            AfterReceiptUnitCombo.AddItem(ii - 35061, DpiScaler.LocalizeText("R" & ii), True)
            RemindUnitCombo.AddItem(ii - 35061, DpiScaler.LocalizeText("R" & ii), True)
            RepeatUnitCombo.AddItem(ii - 35061, DpiScaler.LocalizeText("R" & ii), True)
        Next

        ' Selects the first unit entry (data 0) by default.
        AfterReceiptUnitCombo.ItemData = 0    '文本
        '时间段
        For ii = 35063 To 35065
            PeriodUnitCombo.AddItem(ii - 35061, DpiScaler.LocalizeText("R" & ii), True)
        Next
        ' Data 2 is the first entry PeriodUnitCombo holds.
        PeriodUnitCombo.ItemData = 2    '文本

        ' A blank entry with data -1 comes before the seven weekday entries (0 to 6), so "no
        ' weekday" can be chosen.
        cboDlWk.AddItem(-1, " ", True)
        For ii = 35066 To 35072
            cboDlWk.AddItem(ii - 35066, DpiScaler.LocalizeText("R" & ii), True)
        Next

        ' Days 1 to 3 have their own resource text. Days 4 to 31 are built as the number followed
        ' by the suffix text of R35076.
        cboDlDay.AddItem(1, DpiScaler.LocalizeText("R35073"), True)
        cboDlDay.AddItem(2, DpiScaler.LocalizeText("R35074"), True)
        cboDlDay.AddItem(3, DpiScaler.LocalizeText("R35075"), True)
        For ii = 4 To 31
            cboDlDay.AddItem(ii, ii & DpiScaler.LocalizeText("R35076"), True) '号
        Next

        FixedDatePicker.Value = Now
        ' The two remind-time pickers get midnight and the last second of one fixed day.
        dtRemindTime0.Value = #12/31/1899#
        dtRemindTime1.Value = #12/31/1899 11:59:59 PM#

    End Sub

    ''' <summary>
    ''' Shows txtData over the current grdFlds cell on cell entry. The overlay is kept only if the
    ''' grid has rows, _isModified is True, the row isn't 0, the row's CanEdit cell is True, and the
    ''' cell is in the AutoCommit column. Any error inside is reported with the dialog caption.
    ''' </summary>
    Private Sub ShowEditorForCell(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdFlds.CellEnter
        Dim Row As Integer, lngRow As Integer
        Dim lngTop As Integer, lngLeft As Integer
        Dim oTop As Integer, oLeft As Integer
        Dim CurrCol As Integer

        On Error GoTo ErrExit

        ' Hiding comes first, so moving to any cell that fails a check below leaves no stale
        ' editor on screen.
        txtData.Visible = False

        If grdFlds.RowCount = 0 Then Exit Sub
        If Not _isModified Then Exit Sub
        Row = grdFlds.CurrentRowIndex
        CurrCol = grdFlds.CurrentCell.ColumnIndex

        If Row = 0 Then Exit Sub
        If grdFlds.Text(Row, GridColumn.CanEdit) = False Then Exit Sub

        oTop = grdFlds.Top : oLeft = grdFlds.Left

        ' The editor is shown over the cell only in the auto-commit column (8).
        If CurrCol = grdFlds.ColumnIndex(GridColumn.AutoCommit) Then  '普通编辑框
            txtData.Text = grdFlds.Text(Row, GridColumn.AutoCommit)
            ' The cell rectangle is relative to the grid, so the grid's own Top and Left are added
            ' to place txtData in the parent's coordinates.
            txtData.Top = grdFlds.Top + grdFlds.GetCellDisplayRectangle(CurrCol, Row, False).Top
            txtData.Left = grdFlds.Left + grdFlds.GetCellDisplayRectangle(CurrCol, Row, False).Left
            txtData.Visible = True : txtData.BringToFront()
        End If

        Exit Sub

ErrExit:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)

    End Sub

    ''' <summary>
    ''' Runs only when NoDeadlineRadio becomes checked, and then re-applies each deadline option's
    ''' controls from its own radio. UpdateRemindEnabled handles the same event.
    ''' </summary>
    Private Sub UpdateDeadlineControls(sender As Object, e As EventArgs) Handles NoDeadlineRadio.CheckedChanged

        If sender.Checked Then
            ' chkAutoSubmit is enabled only when FieldsTab is present and the no-template option is
            ' off. Its check state follows the same option.
            chkAutoSubmit.Enabled = MainTabControl.TabPages.Contains(FieldsTab) And (Not NoDeadlineRadio.Checked)
            AfterReceiptNumBox.Enabled = AfterReceiptRadio.Checked
            AfterReceiptUnitCombo.Enabled = AfterReceiptRadio.Checked  '容器
            FixedDatePicker.Enabled = FixedTimeRadio.Checked
            FixedTimePicker.Enabled = FixedTimeRadio.Checked
            PeriodNumBox.Enabled = PeriodRadio.Checked
            PeriodUnitCombo.Enabled = PeriodRadio.Checked   '值
            cboDlWk.Enabled = PeriodRadio.Checked    '容器(用于时间)
            cboDlDay.Enabled = PeriodRadio.Checked    '重复周期
            PeriodTimePicker.Enabled = PeriodRadio.Checked
            ' This branch runs only while NoDeadlineRadio is checked, so chkAutoSubmit ends up
            ' disabled (line above) and unchecked here.
            chkAutoSubmit.CheckState = IIf(NoDeadlineRadio.Checked = False, CheckState.Checked, CheckState.Unchecked) '"启用模板" 设置未设置时启动模板为选择态
        End If

    End Sub

    Private Sub HandleNoOp(sender As Object, e As EventArgs) Handles rdoSelectTask.CheckedChanged

    End Sub

    ''' <summary>
    ''' Acts only when RemindOnceRadio becomes checked, not when it is cleared.
    ''' </summary>
    Private Sub OnRemindOnceChanged(sender As Object, e As EventArgs) Handles RemindOnceRadio.CheckedChanged
        If sender.Checked Then
            UpdateRepeatUnitEnabled()
        End If
    End Sub

    ''' <summary>
    ''' The second assignment overwrites the first, so RepeatUnitCombo ends up with the same enabled
    ''' state as RepeatNumBox.
    ''' </summary>
    Private Sub UpdateRepeatUnitEnabled()

        RepeatUnitCombo.Enabled = RemindRepeatRadio.Checked And RemindRepeatRadio.Enabled
        RepeatUnitCombo.Enabled = RepeatNumBox.Enabled

    End Sub


    ''' <summary>
    ''' Stores the task and flags in fields, shows the dialog modally, and on OK assigns
    ''' _currentTask back to the caller's ByRef variable. On any other result the caller's variable
    ''' isn't reassigned. _currentTask is cleared afterwards, so the dialog holds no task between
    ''' calls.
    ''' </summary>
    Public Function ShowForTask(ByRef oTask As cWfTask, insertMode As Boolean, RtName As String) As DialogResult

        _currentTask = oTask
        _rtId = oTask.RtId
        _editMode = oTask.TType
        _contextName = RtName
        _defaultNoticeEnabled = insertMode

        ShowForTask = ShowDialog()

        If ShowForTask = Windows.Forms.DialogResult.OK Then
            oTask = _currentTask
        End If

        _currentTask = Nothing

    End Function

    Private Sub CommitEditorText(sender As Object, e As EventArgs) Handles txtData.TextChanged
        ' Each keystroke writes straight into the AutoCommit cell of the current row, so the grid
        ' matches the editor text without a separate commit step.
        grdFlds.Text(grdFlds.CurrentRowIndex, GridColumn.AutoCommit) = txtData.Text
    End Sub

    ''' <summary>
    ''' Left, Up and Down run validation directly, with a fresh CancelEventArgs. If the text is
    ''' rejected, focus stays in txtData. Otherwise the grid takes focus and its current cell moves,
    ''' which raises CellEnter and so re-runs ShowEditorForCell for the new cell. Other keys are
    ''' left to the text box.
    ''' </summary>
    Private Sub HandleEditorKeyDown(sender As Object, e As KeyEventArgs) Handles txtData.KeyDown

        Dim bCancel As New System.ComponentModel.CancelEventArgs
        Dim r As Integer = grdFlds.CurrentRowIndex, c As Integer = grdFlds.CurrentCell.ColumnIndex
        Select Case e.KeyCode

            Case Keys.Left '左
                ValidateEditorInput(txtData, bCancel)
                If bCancel.Cancel Then Exit Sub
                grdFlds.Focus()
                grdFlds.CurrentCell = grdFlds.Rows(r).Cells(c - 1)

            Case Keys.Up '上
                ValidateEditorInput(txtData, bCancel)
                If bCancel.Cancel Then Exit Sub
                grdFlds.Focus()
                ' Up on the first row and Down on the last row still move focus to the grid, but
                ' the cell stays where it is.
                If r > 0 Then
                    grdFlds.CurrentCell = grdFlds.Rows(r - 1).Cells(c)
                End If

            Case Keys.Down '下
                ValidateEditorInput(txtData, bCancel)
                If bCancel.Cancel Then Exit Sub
                grdFlds.Focus()
                If r < grdFlds.RowCount - 1 Then
                    grdFlds.CurrentCell = grdFlds.Rows(r + 1).Cells(c)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Checks txtData against the current row's BaseType: type 1 must pass IsNumeric and type 3
    ''' must pass IsDate, while other types and empty text are accepted. For example, "12a" in a
    ''' type 1 row shows a message and sets Cancel. Rtn starts from e.Cancel, so an earlier cancel
    ''' is kept.
    ''' </summary>
    Private Sub ValidateEditorInput(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtData.Validating
        Dim Rtn As Boolean = e.Cancel
        Dim RowName As String, nDataType As Integer

        On Error GoTo ErrExit

        If txtData.Text = "" Then Exit Sub

        RowName = grdFlds.Text(grdFlds.CurrentRowIndex, GridColumn.FldAlias)
        ' If the BaseType cell can't convert to Integer, control jumps to ErrExit, which reports
        ' the error and cancels, keeping focus in the editor.
        nDataType = grdFlds.Text(grdFlds.CurrentRowIndex, GridColumn.BaseType)

        Select Case nDataType
            Case 1  '数字型

                If Not IsNumeric(txtData.Text) Then
                    ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27531"), RowName, DpiScaler.LocalizeText("R27532")), True, DpiScaler.LocalizeText("R14"))
                    Rtn = True
                End If

            Case 3   '时间

                If Not IsDate(txtData.Text) Then
                    ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27531"), RowName, DpiScaler.LocalizeText("R27533")), True, DpiScaler.LocalizeText("R14"))
                    Rtn = True
                End If

        End Select

        e.Cancel = Rtn
        Exit Sub

ErrExit:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Rtn = True
        e.Cancel = Rtn
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck of NoDeadlineRadio, unlike UpdateDeadlineControls, which acts
    ''' only on check.
    ''' </summary>
    Private Sub UpdateRemindEnabled(sender As Object, e As EventArgs) Handles NoDeadlineRadio.CheckedChanged

        ' Several radio handlers write chkAutoSubmit.Enabled, so the handler that runs last
        ' decides its state.
        chkAutoSubmit.Enabled = Not (NoDeadlineRadio.Checked)  '不使用模板

        If NoDeadlineRadio.Checked Then
            ' Clearing chkRemind raises its own handler, which disables and clears all
            ' controls that depend on it.
            chkRemind.Checked = False
            chkRemind.Enabled = False
        Else
            ' Re-enabling doesn't restore the tick that was cleared above, so chkRemind stays
            ' unchecked until the user sets it again.
            chkRemind.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs when AfterReceiptRadio is checked and also when it is cleared, so its number box and
    ''' unit combo are disabled as soon as another option is picked.
    ''' </summary>
    Private Sub OnAfterReceiptChanged(sender As Object, e As EventArgs) Handles AfterReceiptRadio.CheckedChanged

        AfterReceiptNumBox.Enabled = (AfterReceiptRadio.Checked)
        AfterReceiptUnitCombo.Enabled = (AfterReceiptRadio.Checked)
        chkAutoSubmit.Enabled = AfterReceiptRadio.Checked   '选择'固定时间(相对)' 时使用'
    End Sub

    ''' <summary>
    ''' Same pattern for the fixed date and time pickers.
    ''' </summary>
    Private Sub OnFixedTimeChanged(sender As Object, e As EventArgs) Handles FixedTimeRadio.CheckedChanged

        FixedDatePicker.Enabled = FixedTimeRadio.Checked
        FixedTimePicker.Enabled = FixedTimeRadio.Checked
        chkAutoSubmit.Enabled = FixedTimeRadio.Checked   '选择'每天(绝对)' 时使用'

    End Sub

    ''' <summary>
    ''' Same pattern for the five period controls.
    ''' </summary>
    Private Sub OnPeriodChanged(sender As Object, e As EventArgs) Handles PeriodRadio.CheckedChanged

        PeriodNumBox.Enabled = PeriodRadio.Checked
        PeriodUnitCombo.Enabled = PeriodRadio.Checked   '值
        cboDlWk.Enabled = PeriodRadio.Checked    '容器(用于时间)
        cboDlDay.Enabled = PeriodRadio.Checked    '重复周期
        PeriodTimePicker.Enabled = PeriodRadio.Checked
        chkAutoSubmit.Enabled = PeriodRadio.Checked   '选择'每月开始(相对)' 时使用'

    End Sub

    ''' <summary>
    ''' Enables the reminder controls from chkRemind. RemindTimePanel and chkRmdTime follow
    ''' chkRemind directly.
    ''' </summary>
    Private Sub UpdateDependentControls(sender As Object, e As EventArgs) Handles chkRemind.CheckedChanged

        RemindNumBox.Enabled = chkRemind.Checked
        RemindUnitCombo.Enabled = chkRemind.Checked
        RemindOnceRadio.Enabled = chkRemind.Checked
        RemindRepeatRadio.Enabled = chkRemind.Checked
        ' The date text and its combo need both the parent box and RemindRepeatRadio checked.
        RepeatNumBox.Enabled = (chkRemind.Checked And RemindRepeatRadio.Checked)     '手工指定下一次任务日期
        RepeatUnitCombo.Enabled = (chkRemind.Checked And RemindRepeatRadio.Checked)

        chkRmdTime.Enabled = (chkRemind.Checked)  '允许手工指定下一实例
        ' Unchecking clears these boxes. Their own handlers then disable panelMessage2 and drop the mark
        ' from the N2 label.
        If Not chkRemind.Checked Then chkRmdTime.Checked = False

        RemindTimePanel.Enabled = (chkRemind.Checked)  '该实例自动算下次日期
        If Not chkRemind.Checked Then chkIfMsg2.Checked = False

    End Sub

    ''' <summary>
    ''' Follows the radio alone. UpdateDependentControls adds the chkRemind condition when the
    ''' parent box changes.
    ''' </summary>
    Private Sub OnRemindRepeatChanged(sender As Object, e As EventArgs) Handles RemindRepeatRadio.CheckedChanged

        RepeatNumBox.Enabled = RemindRepeatRadio.Checked
        RepeatUnitCombo.Enabled = RemindRepeatRadio.Checked   '每月开始(相对)

    End Sub

    ''' <summary>
    ''' Needs the box to be both checked and enabled, so a checked box that is disabled keeps the
    ''' button off. The text box then copies the button's state.
    ''' </summary>
    Private Sub OnRoleAuthChanged(sender As Object, e As EventArgs) Handles RoleAuthCheckBox.CheckedChanged

        cmdSelectJob.Enabled = RoleAuthCheckBox.Checked And RoleAuthCheckBox.Enabled
        txtRoleNames.Enabled = (cmdSelectJob.Enabled)

    End Sub

    ''' <summary>
    ''' The same rule as OnRoleAuthChanged: the four relation boxes copy cboActorType.Enabled, so
    ''' they change together.
    ''' </summary>
    Private Sub OnActorAuthChanged(sender As Object, e As EventArgs) Handles ActorAuthCheckBox.CheckedChanged

        cboActorType.Enabled = ActorAuthCheckBox.Checked And ActorAuthCheckBox.Enabled
        SelfRelationCheckBox.Enabled = cboActorType.Enabled
        SameDeptRelationCheckBox.Enabled = (cboActorType.Enabled)
        DeptHeadRelationCheckBox.Enabled = (cboActorType.Enabled)
        SuperDeptRelationCheckBox.Enabled = (cboActorType.Enabled)

    End Sub

    ''' <summary>
    ''' The field controls copy CboMean.Enabled. txtInputVal uses the same expression directly, so
    ''' all five match.
    ''' </summary>
    Private Sub OnFieldAuthChanged(sender As Object, e As EventArgs) Handles FieldAuthCheckBox.CheckedChanged

        CboMean.Enabled = FieldAuthCheckBox.Checked And FieldAuthCheckBox.Enabled
        cboFlds.Enabled = CboMean.Enabled
        txtFlds.Enabled = (CboMean.Enabled)
        cmdFlds.Enabled = (CboMean.Enabled)
        txtInputVal.Enabled = FieldAuthCheckBox.Checked And FieldAuthCheckBox.Enabled

    End Sub

    ''' <summary>
    ''' txtSavePrompt copies the button, so both follow chkSavePrompt.
    ''' </summary>
    Private Sub UpdateCheckedDetail(sender As Object, e As EventArgs) Handles chkSavePrompt.CheckedChanged

        cmdSelPrompt.Enabled = chkSavePrompt.Checked
        txtSavePrompt.Enabled = cmdSelPrompt.Enabled

    End Sub

    ''' <summary>
    ''' cboDlFld and chkAutoSubmit follow FieldDeadlineRadio in both directions.
    ''' </summary>
    Private Sub OnFieldDeadlineChanged(sender As Object, e As EventArgs) Handles FieldDeadlineRadio.CheckedChanged

        If FieldDeadlineRadio.Checked Then
            cboDlFld.Enabled = True
            chkAutoSubmit.Enabled = True
        Else
            cboDlFld.Enabled = False
            chkAutoSubmit.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Builds the current selection as ids, opens the field picker with it, and on OK shows the
    ''' returned ids. Several ids ("5,7", UBound 1) fill txtFlds with "DtName.RtfName" names. One id
    ''' ("5", UBound 0) goes into cboFlds. An empty result resets cboFlds to 0. Cancel leaves both
    ''' controls as they were.
    ''' </summary>
    Private Sub SelectFields(sender As Object, e As EventArgs) Handles cmdFlds.Click
        Dim Flds() As String

        Dim fieldsForm As New frmDgn_SelectFields
        Dim ii As Integer
        Dim oFlds As String = "", rGetV As String = ""

        ' Existing choices are read from whichever control is visible: txtFlds holds several
        ' names, cboFlds holds a single id.
        If txtFlds.Visible = True Then
            rGetV = BuildSelectedFieldIds()
        ElseIf cboFlds.Visible = True Then
            ' ItemData becomes the single id string passed to the picker.
            rGetV = cboFlds.ItemData
        End If

        If fieldsForm.ShowAndReturn(_workflowFields, rGetV) = Windows.Forms.DialogResult.OK Then
            If rGetV <> "" Then    '处理以前已有的项目
                Flds = Split(rGetV, ",")
                If UBound(Flds) <> 0 Then
                    cboFlds.Visible = False
                    txtFlds.Visible = True

                    For ii = 0 To UBound(Flds)
                        AppItemToList(_workflowFields.ItemById(Flds(ii)).DtName & "." & _workflowFields.ItemById(Flds(ii)).RtfName, oFlds, ",", False)
                    Next
                    txtFlds.Text = oFlds
                Else
                    txtFlds.Visible = False
                    txtFlds.Text = ""
                    cboFlds.Visible = True
                    cboFlds.ItemData = rGetV
                End If
            Else
                txtFlds.Text = "" : txtFlds.Visible = False : cboFlds.Visible = True : cboFlds.ItemData = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the "DtName.RtfName" list in txtFlds back into comma-separated field ids. A name
    ''' with no match in _workflowFields is dropped.
    ''' </summary>
    Private Function BuildSelectedFieldIds() As String
        Dim mDt() As String, aryFlds() As String
        Dim ii As Integer, jj As Integer
        Dim DtName As String
        Dim oFldStr As String = ""

        On Error GoTo ErrExit

        If txtFlds.Text = "" Then Return ""

        aryFlds = Split(txtFlds.Text, ",")
        For ii = 0 To UBound(aryFlds)
            ' An entry without a "." has no mDt(1). The error handler then shows the error, and
            ' the function returns Nothing instead of a partial list.
            mDt = Split(aryFlds(ii), ".")
            For jj = 0 To _workflowFields.Count - 1
                ' The match is case-insensitive under Option Compare Text, and the first field
                ' that matches both parts wins.
                If mDt(0) = _workflowFields.Item(jj).DtName AndAlso mDt(1) = _workflowFields.Item(jj).RtfName Then '定位找到
                    AppItemToList(_workflowFields.Item(jj).RtfId, oFldStr, ",", False)
                    Exit For
                End If
            Next
        Next

        Return oFldStr

ErrExit:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Function

    ''' <summary>
    ''' Enables panelMessage1 and rebuilds the N1 tree label from _authTypes(1), adding " √" while
    ''' checked. Because the text is rebuilt each time, the mark never doubles, and a missing N1
    ''' node is skipped.
    ''' </summary>
    Private Sub RefreshNodeOneLabel(sender As Object, e As EventArgs) Handles chkIfMsg1.CheckedChanged
        panelMessage1.Enabled = chkIfMsg1.Checked

        If Not tv.Nodes("N1") Is Nothing Then
            tv.Nodes("N1").Text = _authTypes(1) & IIf(chkIfMsg1.Checked, " √", "")
        End If

    End Sub

    ''' <summary>
    ''' The same pattern for index 2: panelMessage2 and node N2.
    ''' </summary>
    Private Sub RefreshNodeTwoLabel(sender As Object, e As EventArgs) Handles chkIfMsg2.CheckedChanged
        panelMessage2.Enabled = chkIfMsg2.Checked

        If Not tv.Nodes("N2") Is Nothing Then
            tv.Nodes("N2").Text = _authTypes(2) & IIf(chkIfMsg2.Checked, " √", "")
        End If
    End Sub


    ''' <summary>
    ''' The same pattern for index 3: panelMessage3 and node N3.
    ''' </summary>
    Private Sub RefreshNodeThreeLabel(sender As Object, e As EventArgs) Handles chkIfMsg3.CheckedChanged
        panelMessage3.Enabled = chkIfMsg3.Checked

        If Not tv.Nodes("N3") Is Nothing Then
            tv.Nodes("N3").Text = _authTypes(3) & IIf(chkIfMsg3.Checked, " √", "")
        End If

    End Sub

    ''' <summary>
    ''' The same pattern for index 4: panelMessage4 and node N4.
    ''' </summary>
    Private Sub RefreshNodeFourLabel(sender As Object, e As EventArgs) Handles chkIfMsg4.CheckedChanged
        panelMessage4.Enabled = chkIfMsg4.Checked

        If Not tv.Nodes("N4") Is Nothing Then
            tv.Nodes("N4").Text = _authTypes(4) & IIf(chkIfMsg4.Checked, " √", "")
        End If
    End Sub

    ''' <summary>
    ''' The same pattern for index 5: panelMessage5 and node N5.
    ''' </summary>
    Private Sub RefreshNodeFiveLabel(sender As Object, e As EventArgs) Handles chkIfMsg5.CheckedChanged
        panelMessage5.Enabled = chkIfMsg5.Checked

        If Not tv.Nodes("N5") Is Nothing Then
            tv.Nodes("N5").Text = _authTypes(5) & IIf(chkIfMsg5.Checked, " √", "")
        End If
    End Sub


End Class

End Namespace
