' Lets the user edit one template action: what triggers it, what kind of action it is, and the
' target that kind needs. ShowAndReturn stores the template id and the action, then shows the
' dialog modally. Load fills the lists and restores the stored values, and changing the action
' type swaps which parameter panel is visible. On OK, CheckValid runs first and SaveData then
' writes the choices back into the held action. The template and field pickers update the target
' fields as soon as a choice is confirmed. Option Compare Text makes the string tests below
' case-insensitive.
Option Compare Text
Namespace ObtaTor
Public Class frmDgn_TmpAction
    ''' <summary>
    ''' Scopes the rule, operation-group and field lookups to this template.
    ''' </summary>
    Private tmpId As String         '模板ID
    Private _myAct As TmpAction
    Private shtNames As List(Of String)
    ''' <summary>
    ''' Holds the template picked for a NewRt action, or the action's stored target when the dialog
    ''' opens. CheckValid and SaveData read it back.
    ''' </summary>
    Private destTmpId As String     '目的表单ID

    ''' <summary>
    ''' Use this entry point rather than ShowDialog alone, because Load_UI reads _myAct and tmpId
    ''' and fails if they were never set.
    ''' </summary>
    Public Overloads Function ShowAndReturn(rtId As String, act As TmpAction, sheets As List(Of String)) As DialogResult
        tmpId = rtId
        _myAct = act
        shtNames = sheets
        Return Me.ShowDialog()
    End Function

    Private Sub frmDgn_TmpAction_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Any exception while building the UI is reported, and the dialog still opens.
            Load_UI()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub Load_UI()
        If _myAct.ObjType = CESEnum_TmpActObjType.ImagePicture Then
            Me.Text = DpiScaler.LocalizeText("R70927", "形状/图片附加动作")
            lblObj.Text = DpiScaler.LocalizeText("R70928", "形状/图片名称")
        Else
            Me.Text = DpiScaler.LocalizeText("R70929", "字段单元格附加动作")
        End If
        txtSheetName.Text = _myAct.SheetName
        txtName.Text = _myAct.ObjName

        cboTrigger.Clear()
        cboTrigger.AddItem(CESEnum_TmpActTrigger.Click, DpiScaler.LocalizeText("R70910", "点击"), True)
        ' The trigger list holds only Click, so it can show nothing else.
        cboTrigger.ItemData = _myAct.Trigger

        cboAction.Clear()
        cboAction.AddItem(CESEnum_TmpActType.Jump, DpiScaler.LocalizeText("R70911", "跳转"), True)
        cboAction.AddItem(CESEnum_TmpActType.NewRt, DpiScaler.LocalizeText("R70912", "新建表单"), True)
        cboAction.AddItem(CESEnum_TmpActType.CloseRt, DpiScaler.LocalizeText("R70913", "关闭表单"), True)
        cboAction.AddItem(CESEnum_TmpActType.RuleExec, DpiScaler.LocalizeText("R70914", "执行表间公式"), True)
        cboAction.AddItem(CESEnum_TmpActType.SaveAction, DpiScaler.LocalizeText("R70915", "保存"), True)
        cboAction.AddItem(CESEnum_TmpActType.PrintAction, DpiScaler.LocalizeText("R70916", "打印"), True)
        cboAction.AddItem(CESEnum_TmpActType.OpGroup, DpiScaler.LocalizeText("R70917", "操作组"), True)
        cboAction.ItemData = _myAct.Type

        ' Only the rules and operation groups of this template are offered, keyed by their ids, so
        ' a stored target from another template matches no entry.
        Dim rules As cRules = TemplateService.GetUsrRule(tmpId, "")
        For Each rule As cRuleBase In rules
            cboRule.AddItem(rule.RuleId, rule.RuleName, True)
        Next

        Dim grps As List(Of cTmpOpGroup) = TemplateService.GetTmpOpGroup(tmpId)
        For Each grp As cTmpOpGroup In grps
            cboOpGroup.AddItem(grp.OpGroupId, grp.OpGroupName, True)
        Next


        ' Restores only the parameters of the current type. A Jump whose JumpType is neither Cell
        ' nor Fld leaves both radios unchecked.
        Select Case _myAct.Type
            Case CESEnum_TmpActType.Jump
                If _myAct.JumpType = CESEnum_TmpActJumpType.Cell Then
                    txtRng.Text = _myAct.Target
                    JumpToCellRadio.Checked = True
                ElseIf _myAct.JumpType = CESEnum_TmpActJumpType.Fld Then
                    FieldNameTextBox.Text = _myAct.TargetFieldName
                    TriggerLinkCheck.Checked = _myAct.TriggerLink
                    JumpToFieldRadio.Checked = True
                End If
            Case CESEnum_TmpActType.NewRt
                destTmpId = _myAct.Target
                ' Shows the stored target template's name, while destTmpId keeps its id until the
                ' user picks another.
                txtRtName.Text = TemplateService.GetTmpName(_myAct.Target)
            Case CESEnum_TmpActType.RuleExec
                cboRule.ItemData = _myAct.Target
            Case CESEnum_TmpActType.OpGroup
                cboOpGroup.ItemData = _myAct.Target

        End Select
    End Sub

    Private Sub cboAction_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAction.SelectedIndexChanged
        Try
            '隐藏所有附加参数面板
            For Each ctl As Control In ParamFlowPanel.Controls
                ctl.Visible = False
            Next
            Select Case cboAction.ItemData
                Case CESEnum_TmpActType.Jump
                    ActivePanel.Visible = True
                Case CESEnum_TmpActType.NewRt
                    NewCasePanel.Visible = True
                Case CESEnum_TmpActType.RuleExec
                    RulePanel.Visible = True
                Case CESEnum_TmpActType.OpGroup
                    GroupPanel.Visible = True
            End Select
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub SaveData()
        ' Resets to a plain cell jump with no link, so field-jump settings do not stay on the
        ' action after its type changes.
        _myAct.JumpType = CESEnum_TmpActJumpType.Cell
        _myAct.TriggerLink = False
        _myAct.Type = CInt(cboAction.ItemData)

        Select Case _myAct.Type
            Case CESEnum_TmpActType.Jump
                ' With neither radio checked, the jump stays Cell and Target keeps its old value.
                If JumpToCellRadio.Checked = True Then
                    _myAct.Target = txtRng.Text
                    _myAct.JumpType = CESEnum_TmpActJumpType.Cell
                ElseIf JumpToFieldRadio.Checked = True Then
                    ' The field jump sets no Target here, because btnSelectFld_Click already wrote
                    ' the chosen field id and name into the action.
                    _myAct.TriggerLink = TriggerLinkCheck.Checked
                    _myAct.JumpType = CESEnum_TmpActJumpType.Fld
                End If
            Case CESEnum_TmpActType.NewRt
                _myAct.Target = destTmpId
            Case CESEnum_TmpActType.RuleExec
                _myAct.Target = CType(cboRule.ItemData, String)
            Case CESEnum_TmpActType.OpGroup
                _myAct.Target = CType(cboOpGroup.ItemData, String)
            ' CloseRt, SaveAction and PrintAction take no target, so any earlier one is cleared.
            Case Else
                _myAct.Target = ""
        End Select
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Function CheckValid() As Boolean
        ' Only action types with a parameter are checked. A Jump with neither radio checked
        ' passes.
        Select Case CInt(cboAction.ItemData)
            Case CESEnum_TmpActType.Jump
                If JumpToCellRadio.Checked = True Then
                    If String.IsNullOrEmpty(txtRng.Text) = True Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R70931", "请输入目的单元格"))
                        Return False
                    End If
                ElseIf JumpToFieldRadio.Checked = True Then
                    If String.IsNullOrEmpty(FieldNameTextBox.Text) = True Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R70944", "请输入目的字段"))
                        Return False
                    End If
                End If

            Case CESEnum_TmpActType.NewRt
                If String.IsNullOrEmpty(destTmpId) = True Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R70932", "请选择模板"))
                    Return False
                End If
                ' Writes the target here as well, and SaveData then assigns the same value again.
                _myAct.Target = destTmpId
            Case CESEnum_TmpActType.RuleExec
                If String.IsNullOrEmpty(CType(cboRule.ItemData, String)) = True Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R70933", "请选择表间公式"))
                    Return False
                End If
            Case CESEnum_TmpActType.OpGroup
                If String.IsNullOrEmpty(CType(cboOpGroup.ItemData, String)) = True Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R70934", "请选择操作组"))
                    Return False
                End If
        End Select
        Return True
    End Function

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Try
            ' Validation comes first, so an incomplete action never reaches SaveData and the
            ' dialog stays open.
            If CheckValid() = False Then Return

            SaveData()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub btnCellSelector_Click(sender As Object, e As EventArgs) Handles btnCellSelector.Click
        Try
            ' Hides this dialog, and its owner when the owner is the action-list form, so they do
            ' not cover Excel while a cell is chosen.
            Me.Hide()
            If (Me.Owner IsNot Nothing) AndAlso TypeOf (Me.Owner) Is ExcelUI.frmDgn_TmpActionAll Then
                Me.Owner.Hide()
            End If

            ' Brings the Excel window to the front before the cell selector opens.
            ControlHelper.ActivateWindow(SessionContext.PropSettings.ExcelAppHwnd) '脱离其他程序对话窗口遮盖
            Dim sRng As String = ""
            Dim sFullAddr As String = ""
            Dim sSheetName As String = ""
            ' The selector returns its choice through sRng. An empty result means nothing usable
            ' was chosen.
            ObtaTorEvent.RaiseEventOpenCellSelector(sRng)
            If sRng = "" Then
                Exit Sub '在对应的表格界面中过滤掉整列操作
            End If
            ' Mid from position Len returns the last character. A value such as "Sheet1!" ends in
            ' "!" and is dropped.
            If Mid(sRng, Len(sRng)) = "!" Then Exit Sub '在对应的表格界面中过滤掉整行操作
            sFullAddr = ""
            PrinterForms.ParseRange(sRng, sFullAddr, sSheetName)
            ' Strips absolute markers, so "$B$3" is stored as "B3".
            txtRng.Text = sRng.Replace("$", "")
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        Finally
            ' This runs on the early Exit Sub paths and after errors too, so both windows always
            ' reappear.
            If (Me.Owner IsNot Nothing) AndAlso TypeOf (Me.Owner) Is ExcelUI.frmDgn_TmpActionAll Then
                Me.Owner.Show()
                Me.Owner.Activate()
            End If
            Me.Show()
            Me.Activate()
        End Try
    End Sub

    Private Sub cmdSelectTmp_Click(sender As Object, e As EventArgs) Handles cmdSelectTmp.Click
        Try
            ' The target template for NewRt is chosen from the templates returned for the
            ' logged-in user.
            Dim tmps As TemplateList = TemplateService.GetTmps(SessionContext.ConnState.loginInfo.userId, True, False, False, False, False, False) '获取下属人员可访问的表格
            If tmps.Count = 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText(52966))
                Exit Sub
            End If
            Dim sRecent As String = SessionContext.Esm.GetURecent(SessionContext.ConnState.loginInfo.userId, Enum_URecType.TmpFill)
            Dim sObjId As String = ""
            Dim sObjName As String = ""
            If CMControl.ShowForm_SelectTmpToFill(tmps, sRecent, sObjId, sObjName, False) Then
                ' Records the choice in the user's recent fill list. The name and id are taken
                ' only when the picker reports a confirmed choice.
                SessionContext.Esm.SaveURecent(SessionContext.ConnState.loginInfo.userId, Enum_URecType.TmpFill, sObjId, 10)
                txtRtName.Text = sObjName
                destTmpId = sObjId
            End If
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub rdoJumpToCell_CheckedChanged(sender As Object, e As EventArgs) Handles JumpToCellRadio.CheckedChanged
        ' Both radio handlers show exactly one of the cell and field panels, matching whichever
        ' radio is checked.
        CellPanel.Visible = JumpToCellRadio.Checked
        FieldPanel.Visible = Not JumpToCellRadio.Checked
    End Sub

    Private Sub rdoJumpToField_CheckedChanged(sender As Object, e As EventArgs) Handles JumpToFieldRadio.CheckedChanged
        CellPanel.Visible = Not JumpToFieldRadio.Checked
        FieldPanel.Visible = JumpToFieldRadio.Checked
    End Sub

    Private Sub btnSelectFld_Click(sender As Object, e As EventArgs) Handles SelectFieldButton.Click
        Dim fldId As String = ""
        Dim fldName As String = ""
        ' Fields are listed from this dialog's own template. On confirmation the id and name go
        ' straight into the action, even if the dialog is cancelled later, because SaveData never
        ' sets a field target itself.
        If CMControl.ShowSelFlds(tmpId, "", fldId, fldName, False, False) Then
            FieldNameTextBox.Text = fldName
            _myAct.Target = fldId
            _myAct.TargetFieldName = fldName
        End If
    End Sub
End Class
End Namespace
