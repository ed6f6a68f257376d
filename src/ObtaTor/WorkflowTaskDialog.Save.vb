' Collects the settings of a workflow task dialog into _currentTask when OK is pressed, then
' closes the dialog with an OK result. SaveTask validates the input and copies the single-value
' options. It calls SaveAuth unless the task is a deal flow, then branches on task type.
' Outside-interface tasks save data-transfer mappings; all other types save joint conditions,
' field rights, routing rules, notices and a deadline. Each helper rebuilds one collection of the
' task from a grid or checkboxes. Option Compare Text makes every string comparison here
' case-insensitive, so a cell reading "false" counts the same as "False".
Option Compare Text

Imports ObtaTor.PubFunc
Imports ObtaTor.StringTable
Imports ObtaTor.ErrorControl

Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
    Inherits BaseDialogForm

    ''' <summary>
    ''' Flow id that SaveTask copies into the task's RtId.
    ''' </summary>
    Dim _rtId As String  '流程id
    ''' <summary>
    ''' Four variable names, read at indices 0 to 3 and paired in that order with vLastMask,
    ''' vCurMask, vNextMask and vNextUser. It must hold at least four entries before
    ''' ConvertMaskPlaceholders runs.
    ''' </summary>
    Private _delimitedNames() As String '流程关键字 ,old
    ''' <summary>
    ''' Maps between the flow's variable names and the fixed tokens in both directions. The default
    ''' direction replaces each {name} with its token: with a hypothetical first name Prev, "Go
    ''' {Prev}" becomes "Go {vLastMask}". Restore first passes every LF-separated line to
    ''' AppItemToList with a CRLF separator, then turns the tokens back into {name}. Replace runs
    ''' with text comparison and no count, so every occurrence is swapped whatever its case. An
    ''' empty source returns an empty string at once.
    ''' </summary>
    Private Function ConvertMaskPlaceholders(source As String, Optional restore As Boolean = False) As String
        '转换模板变量名，当显示到窗口时，要将变量名转换成字段名。否则，处理逻辑过于复杂，兼容无模板操作流程
        Dim result As String = ""
        If source = mNullString Then Return result
        If restore = True Then
            Dim i As Integer, lines() As String
            lines = Split(source, vbLf)
            For i = 0 To UBound(lines)
                AppItemToList(lines(i), result, vbCrLf, True)
            Next
            '还原为标准的转换字符串
            result = Replace(result, "{vLastMask}", "{" & _delimitedNames(0) & "}", , , 1)
            result = Replace(result, "{vCurMask}", "{" & _delimitedNames(1) & "}", , , 1)
            result = Replace(result, "{vNextMask}", "{" & _delimitedNames(2) & "}", , , 1)
            result = Replace(result, "{vNextUser}", "{" & _delimitedNames(3) & "}", , , 1)
        Else
            result = source
            result = Replace(result, "{" & _delimitedNames(0) & "}", "{vLastMask}", , , 1)
            result = Replace(result, "{" & _delimitedNames(1) & "}", "{vCurMask}", , , 1)
            result = Replace(result, "{" & _delimitedNames(2) & "}", "{vNextMask}", , , 1)
            result = Replace(result, "{" & _delimitedNames(3) & "}", "{vNextUser}", , , 1)
        End If
        ConvertMaskPlaceholders = result
    End Function
    ''' <summary>
    ''' Handles the OK button. Nothing is written to the task when ValidateInput fails. Any runtime
    ''' error jumps to EventErr, is shown through EchoError and leaves the dialog open. Whatever was
    ''' already assigned to _currentTask before the error is kept.
    ''' </summary>
    Private Sub SaveTask(sender As System.Object, e As System.EventArgs) Handles CmdOk.Click
        On Error GoTo EventErr

        If Not ValidateInput() Then Exit Sub

        With _currentTask
            .TName = ClearSpecChar(txtTaskName.Text)
            .TType = cboTaskType.ItemData
            .RtId = _rtId
            ' ReturnType is set only when the send-back box is both enabled and checked. If
            ' neither radio button is selected in that case, the previous ReturnType stays.
            If chkSendBack.Enabled AndAlso chkSendBack.Checked Then
                If rdoSender.Checked Then
                    .ReturnType = CESEnum_wfTaskReturnType.Application
                ElseIf rdoStarter.Checked Then
                    .ReturnType = CESEnum_wfTaskReturnType.AuthorCheckApp
                End If
            Else
                .ReturnType = CESEnum_wfTaskReturnType.WithoutReturnProcess
            End If
            .IfReadOnly = chkReadOnly.Enabled And chkReadOnly.Checked
            ' A read-only task stores no save caption or prompt; otherwise each is kept only when
            ' its checkbox is ticked.
            .SaveCaption = IIf(.IfReadOnly, mNullString, IIf(chkSaveCaption.Checked, txtSaveCaption.Text, mNullString))
            ' IIf evaluates all its arguments, so ConvertMaskPlaceholders runs on the prompt even
            ' when the result is discarded. This means _delimitedNames must be filled for every
            ' save. The stored prompt holds the v-tokens, not the variable names.
            .SavePrompt = IIf(.IfReadOnly, mNullString, IIf(chkSavePrompt.Checked, ConvertMaskPlaceholders(txtSavePrompt.Text), mNullString))
            .CommitByData = chkCommitByData.Enabled And chkCommitByData.Checked
            .CommitByDataExecRuleQry = chkCommitByDataExecRuleQry.Enabled AndAlso chkCommitByDataExecRuleQry.Checked
            .LogoutAfterCommit = Not .IfReadOnly And chkLogout.Checked
            ' CanReturn is read here, after ReturnType has been assigned above.
            .SaveRetData = .CanReturn And chkSaveRetData.Checked
            .BackData = chkBackData.Enabled And chkBackData.Checked
            .NoTempSave = Not chkTempSave.Checked
            .PrtEnabled = chkPrint.Checked
            .PrtReadEnabled = chkPrintRead.Checked
            .CanBatchDealWi = chkBatchDealWi.Checked
            .SubmitByMail = chkSubmitByMail.Checked
            .OtherVisible = chkOtherVisible.Checked
            .PrintTimes = txtPrintTimes.Value
            .TodoUserCanDel = chkTodoUserCanDel.Checked
            .SenderIsSelfAutoCommit = chkSenderIsSelfAutoCommit.Checked
            .TDesc = mNullString
            ' Both lists are cleared here for two reasons. SaveDataTrans clears only when its grid
            ' has rows, and SaveJointConds only adds. Without this, an empty transfer grid would
            ' keep old mappings, and a second OK after an error would duplicate joint conditions.
            .DataTrans.Clear()
            .JointConds.Clear() ' 缺省合并条件是空


            '数据模板
            If .TType <> CESEnum_wfTaskType.Deal_Flow Then
                SaveAuth()
            End If


            '数据合并方式
            If AnyOneRadio.Checked Then
                .Flag = CESEnum_wftaskCoManner.AppMerge
            ElseIf TogetherRadio.Checked Then
                .Flag = CESEnum_wftaskCoManner.LastAppMerge
            ElseIf InTurnRadio.Checked Then
                .Flag = CESEnum_wftaskCoManner.AppMergeAndLastAppMerge
            End If


            ' Outside-interface tasks store only the data transfers and the target process and
            ' task. Their fields, rules, notices and deadline are left as they were.
            If .TType = CESEnum_wfTaskType.Outside_Infr Then  '外部接口流程
                '转换内容参数（流程数据传递说明）
                '数据传递
                SaveDataTrans()
                ' CInt fails when the tag is empty or not numeric, which sends control to
                ' EventErr.
                .PIdNew = CInt(txtTransProc.Tag)
                .TIdNew = cboTransTask.ItemData
                .QuickOpen = chkQuickOpen.Checked  '快速打开
            Else  '工作流、办理流
                '报送JointCond 主表不需要，子表保存到DtName字段
                SaveJointConds()

                '任务(子表字段)（显示方式）
                SaveFields()

                '流转条件
                SaveRules()
                '通知JointCond 
                SaveNotices()
                SaveDeadLine()
            End If
        End With


        ' Only a save that got through every step reaches this point, so the caller sees OK only
        ' then.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
EventExit:
        Exit Sub
EventErr:
        EchoError(Err.Number, Err.Description, "", True, 0)
        ' Resume clears the error state and leaves through the single exit point.
        Resume EventExit
    End Sub

    ''' <summary>
    ''' Rebuilds the notice list from scratch. Each ticked box adds one notice whose type is fixed
    ''' by its box: SubmitNotice, CommitedNotice, RejectNotice, Att_Fld_Change, Body_Fld_Change and
    ''' Dtl_Row_Change, in that order. Text is trimmed before ExpandPlaceholders, and with no box
    ''' ticked the list ends up empty.
    ''' </summary>
    Private Sub SaveNotices()
        Dim notice As CESType_wftNotice
        '通知-------------------------------------------------
        _currentTask.Notices.Clear()
        If chkIfMsg1.Checked Then
            notice = New CESType_wftNotice
            With notice
                .NoticeType = CESEnum_wftNoticeType.SubmitNotice '办理时通知
                .NoticeSpec = ExpandPlaceholders(Trim(txtMessage1.Text), True)
                .NoticeTitle = ExpandPlaceholders(Trim(txtTitle1.Text), True)
            End With
            _currentTask.Notices.Add(notice)
        End If
        If chkIfMsg2.Checked Then
            notice = New CESType_wftNotice
            With notice
                .NoticeType = CESEnum_wftNoticeType.CommitedNotice '提交完成通知
                .NoticeSpec = ExpandPlaceholders(Trim(txtMessage2.Text), True)
                .NoticeTitle = ExpandPlaceholders(Trim(txtTitle2.Text), True)
            End With
            _currentTask.Notices.Add(notice)
        End If
        If chkIfMsg3.Checked Then  '拒发通知
            notice = New CESType_wftNotice
            With notice
                .NoticeType = CESEnum_wftNoticeType.RejectNotice
                .NoticeSpec = ExpandPlaceholders(Trim(txtMessage3.Text), True)
                .NoticeTitle = ExpandPlaceholders(Trim(txtTitle3.Text), True)
            End With
            _currentTask.Notices.Add(notice)
        End If
        If chkIfMsg4.Checked Then
            notice = New CESType_wftNotice
            With notice
                ' The three change notices store an empty title; only the message box text goes
                ' into NoticeSpec.
                .NoticeType = CESEnum_wftNoticeType.Att_Fld_Change  '附件字段变更通知spec=fldidlist and field checked, title=msg content
                .NoticeSpec = ExpandPlaceholders(Trim(txtMessage4.Text), True)
                .NoticeTitle = mNullString
            End With
            _currentTask.Notices.Add(notice)
        End If
        If chkIfMsg5.Checked Then
            notice = New CESType_wftNotice
            With notice
                .NoticeType = CESEnum_wftNoticeType.Body_Fld_Change  '主表字段变更通知spec=fldidlist and field checked, title=msg content
                .NoticeSpec = ExpandPlaceholders(Trim(txtMessage5.Text), True)
                .NoticeTitle = mNullString
            End With
            _currentTask.Notices.Add(notice)
        End If
        If chkIfMsg6.Checked Then
            notice = New CESType_wftNotice
            With notice
                .NoticeType = CESEnum_wftNoticeType.Dtl_Row_Change  '子表行变更通知spec=fldidlist and field checked, title=msg content
                .NoticeSpec = ExpandPlaceholders(Trim(txtMessage6.Text), True)
                .NoticeTitle = mNullString
            End With
            _currentTask.Notices.Add(notice)
        End If
    End Sub

    ''' <summary>
    ''' The fields of detail tables (not the main table) this task may edit, so a joint after it
    ''' knows which rows the task sends.
    ''' </summary>
    Private Sub SaveJointConds()
        Dim i As Integer, fld As CESType_wftFld
        For i = 0 To grdFlds.RowCount - 1
            ' CInt throws on an empty FldId cell, which ends the save through SaveTask's error
            ' handler.
            fld = _workflowFields.ItemById(CInt(grdFlds.Text(i, GridColumn.FldId)))
            ' A row is skipped when its id is unknown to _workflowFields, when the field is itself
            ' a table, or when its CanEdit cell is empty or "False". Every other row adds one
            ' condition, so five editable plain fields yield five conditions.
            If fld Is Nothing OrElse fld.Style = CESEnum_TabStyle.ST_Table OrElse grdFlds.Text(i, GridColumn.CanEdit) = mNullString OrElse grdFlds.Text(i, GridColumn.CanEdit) = "False" Then Continue For
            _currentTask.JointConds.Add(New CESType_wftJointCond With {.RtfId = fld.RtfId, .RtfName = fld.RtfName, .DtName = fld.DtName})
        Next
    End Sub

    Private Sub SaveRules()
        '流转条件(without readonly workflow type)-----------------------------------------------------------------------------
        Dim i As Integer, rule As CESType_wftRule

        ' Rules are always cleared, so a read-only task is saved with no routing rules.
        _currentTask.Rules.Clear()
        rule = Nothing
        ' IfReadOnly is assigned in SaveTask before this runs; moving this call earlier would read
        ' a stale value.
        If Not _currentTask.IfReadOnly Then
            If grdRuleRead.RowCount > 0 Then
                ' Checked read-grid rows are added before checked write-grid rows. In both grids,
                ' column 2 holds the rule id.
                For i = 0 To ((grdRuleRead.RowCount - 1))
                    If grdRuleRead.Checked(i) Then
                        rule = New CESType_wftRule
                        rule.RuleId = grdRuleRead.Text(i, 2)
                        _currentTask.Rules.Add(rule)
                    End If
                Next
            End If
            '允许任意办理者办理
            If grdRuleWrite.RowCount > 0 Then
                For i = 0 To ((grdRuleWrite.RowCount - 1))
                    If grdRuleWrite.Checked(i) Then
                        rule = New CESType_wftRule
                        rule.RuleId = grdRuleWrite.Text(i, 2)
                        _currentTask.Rules.Add(rule)
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns each grid row whose column 1 is not empty into one transfer entry. The local
    ''' collection is replaced by the task's own DataTrans, so entries land directly on the task.
    ''' With an empty grid nothing is touched, and the Clear in SaveTask leaves the list empty.
    ''' </summary>
    Private Sub SaveDataTrans()
        Dim i As Integer, tran As CESType_wftDataTran, trans As New cWftDataTrans

        If grdTrans.RowCount > 0 Then
            trans = _currentTask.DataTrans
            trans.Clear()
            For i = 0 To ((grdTrans.RowCount - 1))
                If grdTrans.Text(i, 1) <> mNullString Then
                    tran = New CESType_wftDataTran
                    With tran
                        .RtfNameFrom = grdTrans.Text(i, 1)
                        ' The source id comes from column 7 while the target id is in column 5, so
                        ' grid column order differs from field order.
                        .RtfIdFrom = grdTrans.Text(i, 7)
                        .DtName = grdTrans.Text(i, 3)
                        .RtfNameTo = grdTrans.Text(i, 4)
                        .RtfIdTo = grdTrans.Text(i, 5)
                        ' Reads the cell value at ColumnIndex(6) and stores 1 when it is true,
                        ' otherwise 0.
                        .IfIndex = IIf(grdTrans.Rows(i).Cells(grdTrans.ColumnIndex(6)).Value, 1, 0)
                    End With
                    trans.Add(tran)
                End If
            Next
        End If

        trans = Nothing
    End Sub

    ''' <summary>
    ''' Updates or creates one field entry per grid row, keyed by RtfId. Fields missing from the
    ''' grid stay in Flds untouched. When called with checkReadOnly True, the argument is
    ''' overwritten with whether any field whose style is not Not_Na was made editable. SaveTask
    ''' passes nothing, so the check is off there.
    ''' </summary>
    Private Sub SaveFields(Optional ByRef checkReadOnly As Boolean = False)
        '备注：流转方式（不考虑创建流程时不选定模板的情况）     add at 20170320
        '可编辑、隐藏等仅处理在模板中的字段，判断方式关联到tab表的：模板字段type必须是复选框
        '也就是说，只有分页模板，复选字段才能具有隐藏字段的特性，其他的style时，checked不管任何值，都有效
        '   与之相对的是流转条件时，属性只支持分页模板
        '2.不管是何种分页方式，值相等时，起作用，且是不能相等时的反向。本来反向只作用在布尔条件下，即：非时，
        Dim i As Integer, RtfId As Integer, field As CESType_wftFld, fld As WorkflowFields
        Dim ifReadOnly As Boolean

        If grdFlds.RowCount > 0 Then
            For i = 0 To (grdFlds.RowCount - 1)
                RtfId = grdFlds.Text(i, GridColumn.FldId)
                '每个字段只能有一行，因为其对应rtfid
                If _currentTask.Flds.ContainsId(RtfId) Then
                    field = _currentTask.Flds.ItemById(RtfId)
                Else
                    field = New CESType_wftFld
                    field.RtfId = RtfId
                    _currentTask.Flds.Add(field)
                End If

                field = _currentTask.Flds.ItemById(grdFlds.Text(i, GridColumn.FldId))
                '可编辑 隐藏 删基础数据 自动收集子表数据
                field.Editable = IIf(grdFlds.Text(i, GridColumn.CanEdit) = mNullString Or grdFlds.Text(i, GridColumn.CanEdit) = "False", 0, 1)
                field.Hidden = IIf(grdFlds.Text(i, GridColumn.Hidden) = mNullString Or grdFlds.Text(i, GridColumn.Hidden) = "False", 0, 1)
                field.DelData = IIf(grdFlds.Text(i, GridColumn.DelData) = mNullString Or grdFlds.Text(i, GridColumn.DelData) = "False", 0, 1)
                field.ClearAtBack = IIf(grdFlds.Text(i, GridColumn.ClearAtBack) = mNullString Or grdFlds.Text(i, GridColumn.ClearAtBack) = "False", 0, 1)
                ' AutoCommitData takes the cell text as it is, without the 0/1 mapping used above.
                field.AutoCommitData = grdFlds.Text(i, GridColumn.AutoCommit)
                '条件下需要只读
                If checkReadOnly Then
                    ' ifReadOnly is only ever set, never reset, so one editable field with a style
                    ' other than Not_Na makes the result True.
                    If field.Style <> CESEnum_TabStyle.Not_Na And field.Editable Then
                        ifReadOnly = True
                    End If
                End If
            Next
        End If

        ' Only a True argument is overwritten, so a False argument stays False.
        If checkReadOnly Then
            checkReadOnly = ifReadOnly
        End If

        fld = Nothing
    End Sub

    ''' <summary>
    ''' Writes the authorization settings into the task's own Auth object and rebuilds its scope
    ''' list. When the type is NoAuth, only AuthType, ExceptCom and LogicAnd are stored, the scopes
    ''' end empty and the roles are cleared.
    ''' </summary>
    Private Sub SaveAuth()
        Dim i As Integer, ifAllValid As Boolean
        Dim rs As cWftRoles, scopes As cWftAuthScopes
        Dim au As New cWftAuth, scope As CESType_wftAuthScope = Nothing


        ' Both new collections are discarded once au and scopes point at the task's own objects
        ' below.
        rs = New cWftRoles
        scopes = New cWftAuthScopes

        au = _currentTask.Auth
        With au
            .AuthType = CType(cboAuthType.ItemData, CESEnum_wfAuthType)
            .ExceptCom = chkExceptCom.CheckState
            .LogicAnd = chkAuthAnd.Checked
        End With
        scopes = au.Scopes
        scopes.Clear()

        ifAllValid = False ' get data of dialog form
        If au.AuthType <> CESEnum_wfAuthType.NoAuth Then
            ' The loop index becomes ScopeType and is then matched against the scope-type enum. A
            ' checkbox therefore applies only when its index equals the value of the scope type
            ' handled for it.
            For i = 0 To 3
                ' relation restarts empty for each scope, and only the actor scope fills it.
                Dim relation As String = "", selected As Boolean
                Select Case i
                    Case 0
                        selected = RoleAuthCheckBox.Checked
                    Case 1
                        selected = ActorAuthCheckBox.Checked
                    Case 2
                        selected = FieldAuthCheckBox.Checked
                    Case 3
                        selected = UserAuthCheckBox.Checked
                End Select
                If selected Then
                    scope = New CESType_wftAuthScope
                    With scope
                        .ScopeType = i
                        Select Case .ScopeType
                            Case CESEnum_wfScopeType.RoleInGroup
                                .RoleDisp = txtRoleNames.Text
                                ifAllValid = True
                            Case CESEnum_wfScopeType.DefinedActors
                                .ActorType = cboActorType.ItemData
                                ' Builds a comma list of ticked relation indexes; with self and
                                ' department head ticked, relation becomes "0,2".
                                For r = 0 To 3 '处理关系系数
                                    Dim related As Boolean
                                    Select Case r
                                        Case 0
                                            related = SelfRelationCheckBox.Checked
                                        Case 1
                                            related = SameDeptRelationCheckBox.Checked
                                        Case 2
                                            related = DeptHeadRelationCheckBox.Checked
                                        Case 3
                                            related = SuperDeptRelationCheckBox.Checked
                                    End Select
                                    If related Then relation = relation & IIf(relation = mNullString, "", ",") & r
                                Next
                                .RoleDisp = mNullString
                            Case CESEnum_wfScopeType.RtfMeans
                                ' An empty txtFlds stores the single combo id. Otherwise the
                                ' built field-id list is stored.
                                If txtFlds.Text = mNullString Then
                                    .RtfIds = cboFlds.ItemData
                                Else
                                    .RtfIds = BuildSelectedFieldIds()
                                End If
                                ' The field scope always resets ActorType to 0 and stores the
                                ' meaning chosen in CboMean.
                                .RtfMeaning = CboMean.ItemData
                                .RoleDisp = mNullString
                                .ActorType = 0
                            Case CESEnum_wfScopeType.Users
                                ' With no user selected, UserIds keeps the new scope's default.
                                If Not String.IsNullOrEmpty(_selectedField) Then .UserIds = _selectedField '指定人员登录名
                        End Select
                        .Relation = relation
                    End With
                    scopes.Add(scope)
                End If
            Next
        End If

        ' ifAllValid turns True only for the role scope, so the task's roles survive only when
        ' RoleInGroup is selected.
        If Not ifAllValid Then au.Roles.Clear()
        au = Nothing
    End Sub

End Class
End Namespace
