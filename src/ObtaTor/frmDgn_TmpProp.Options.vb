' Event handlers for the template-properties dialog that keep dependent controls consistent and
' copy each choice into the edited template (_template) or its option set (_templateProps).
' Checkbox and radio handlers cascade: clearing one control clears or disables the controls that
' depend on it, and those controls' own handlers then record the change. The authorisation grid
' handlers set _isDirty, and the copy-authorisation action reads that flag to store pending grid
' edits before copying. Lock-rule descriptions are rendered by pruning the table list against the
' rule and its join XML, then passing everything to cRuleQry for display. Field ids chosen for
' automatic fill are turned into readable names through _rtTables.
Option Compare Text

Imports System.Xml
Imports ControlLibrary


Namespace ObtaTor
Partial Public Class frmDgn_TmpProp
    Inherits BaseDialogForm

    ''' <summary>
    ''' Fill-cycle codes, which InitFillCycleList lists in declaration order. CycleNo (0) is the
    ''' default selection.
    ''' </summary>
    Public Enum CESEnum_FillCycle
        CycleNo = 0 '不是周期性数据
        CycleYear = 1
        CycleSemiYear = 2
        CycleQuarter = 3
        CycleMonth = 4

        CycleSemiMonth = 5
        CycleTenDay = 6

        CycleWeek = 7
        CycleDay = 8
        CycleWorkShift = 9
    End Enum
    ''' <summary>
    ''' Template being edited. Handlers write QryOnly, the lock expressions, MbEnable and
    ''' Prop.ProtectType straight into it.
    ''' </summary>
    Dim _template As New cTmp
    Dim _templateRepo As New cTmpRepo

    Dim _fieldDisplayNames As New Dictionary(Of String, String)
    Dim _currentName As String = DpiScaler.LocalizeText("52990")
    Dim _currentPath As String = DpiScaler.LocalizeText("52991")

    ''' <summary>
    ''' Option set for the template. Handlers store some flags as 1/0 integers and others as
    ''' Booleans, depending on the option.
    ''' </summary>
    Dim _templateProps As New cTmpProp

    Dim _deleteValues As New System.Collections.Generic.Dictionary(Of String, String)
    ''' <summary>
    ''' Path of the chosen logo. It is set only after LoadAsync starts without throwing, and
    ''' OnClearImageClick resets it to empty.
    ''' </summary>
    Dim _imagePath As String
    ''' <summary>
    ''' Tables that the fill-field picker and ResolveFillAliases walk. Only tables whose Style is
    ''' simple contribute fields.
    ''' </summary>
    Dim _rtTables As ESRtTables

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Adds the ten cycle codes with their localized captions, then selects item 0 (CycleNo).
    ''' </summary>
    Private Sub InitFillCycleList()

        cboCycle.AddItem(CESEnum_FillCycle.CycleNo, DpiScaler.LocalizeText("20"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleYear, DpiScaler.LocalizeText("21"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleSemiYear, DpiScaler.LocalizeText("22"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleQuarter, DpiScaler.LocalizeText("23"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleMonth, DpiScaler.LocalizeText("24"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleSemiMonth, DpiScaler.LocalizeText("25"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleTenDay, DpiScaler.LocalizeText("26"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleWeek, DpiScaler.LocalizeText("27"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleDay, DpiScaler.LocalizeText("28"), True)
        cboCycle.AddItem(CESEnum_FillCycle.CycleWorkShift, DpiScaler.LocalizeText("29"), True)

        cboCycle.SelectedItem = cboCycle.Items(0)
    End Sub

    Private Sub OnFormLoad(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.Init()
    End Sub

    ''' <summary>
    ''' Both tabs are removed first. When the option is off they are re-added at the end, and
    ''' _queryTab moves behind them, so the tail order is lock, hidden, query. In query-only mode
    ''' both tabs stay off.
    ''' </summary>
    Private Sub OnQryOnlyChanged(sender As Object, e As System.EventArgs) Handles rboQryOnly.CheckedChanged
        MainTabControl.TabPages.Remove(_lockExpTab)
        MainTabControl.TabPages.Remove(tpgHid)
        If Not rboQryOnly.Checked Then
            MainTabControl.TabPages.Remove(_queryTab)
            MainTabControl.TabPages.Add(_lockExpTab)
            MainTabControl.TabPages.Add(tpgHid)
            MainTabControl.TabPages.Add(_queryTab)

            ' Clearing rboSaveToLocal runs OnQrySaveLocalChanged, which records 0 for QrySaveLocal
            ' and clears the close-prompt box as well.
            rboSaveToLocal.Checked = False
            chkQryClosePromptSave.Checked = False
        End If
        _template.QryOnly = IIf(rboQryOnly.Checked, 1, 0)

        ' Save-local shows only in query-only mode. The close prompt shows only when save-local is
        ' also checked.
        rboSaveToLocal.Visible = rboQryOnly.Checked
        chkQryClosePromptSave.Visible = rboSaveToLocal.Checked
    End Sub

    Private Sub OnQrySaveLocalChanged(sender As Object, e As System.EventArgs) Handles rboSaveToLocal.CheckedChanged
        _templateProps.QrySaveLocal = IIf(rboSaveToLocal.Checked, 1, 0)
        If Not rboSaveToLocal.Checked Then
            chkQryClosePromptSave.Checked = False
        End If
        chkQryClosePromptSave.Visible = rboSaveToLocal.Checked
    End Sub

    Private Sub OnQryClosePromptChanged(sender As Object, e As System.EventArgs) Handles chkQryClosePromptSave.CheckedChanged
        _templateProps.QryClosePromptSave = IIf(chkQryClosePromptSave.Checked, 1, 0)
    End Sub

    ''' <summary>
    ''' Bound to the grid's clear action. It resets the department cells of the row to the same
    ''' localized placeholder that the popup writes, and marks the ACL dirty. colIndex is not used.
    ''' </summary>
    Private Sub ClearRowText(rowIndex As Int32, colIndex As Int32) Handles GrdAuth.popClear
        GrdAuth.Text(rowIndex, AuthColumn.DeptIds) = ""
        GrdAuth.Text(rowIndex, AuthColumn.DeptNames) = DpiScaler.LocalizeText(52977)
        _isDirty = True
    End Sub

    Private Sub OnDeptPopupClick(sender As Object, e As ControlLibrary.BtnPopupEventArgs) Handles GrdAuth.popup
        If GrdAuth.Text(e.RowIndex, AuthColumn.AuthType) = "1" Then
            '1这个角色是设计者，不模改，所以不能编辑它的模板实例的权限
            Exit Sub
        End If
        Dim pickedDepts = ""
        Dim deptParts() As String

        ' When the picker returns True, the row is reset to the placeholder before the result is
        ' read, so an empty pick leaves the row cleared. A False result changes nothing.
        If SelectionDialogs.SelectDept(GrdAuth.Text(e.RowIndex, AuthColumn.DeptIds), pickedDepts, True, "", False, False, False, False) Then
            GrdAuth.Text(e.RowIndex, AuthColumn.DeptIds) = ""
            GrdAuth.Text(e.RowIndex, AuthColumn.DeptNames) = DpiScaler.LocalizeText(52977)
            _isDirty = True
        Else
            Exit Sub
        End If

        ' The picker result is read as ids, then "|", then names. For example, "3,7|Sales,HR" puts
        ' "3,7" in DeptIds and "Sales,HR" in DeptNames.
        If pickedDepts.Length > 0 Then
            deptParts = pickedDepts.Split("|")

            GrdAuth.Text(e.RowIndex, AuthColumn.DeptIds) = deptParts(0).ToString
            GrdAuth.Text(e.RowIndex, AuthColumn.DeptNames) = deptParts(1).ToString
            _isDirty = True
        End If

    End Sub

    ''' <summary>
    ''' Toggles CAX binding. It enables both groups, clears the document-type boxes, sets the
    ''' document-match radios, and forces the prompt and close options.
    ''' </summary>
    Private Sub OnIsCAXChanged(sender As System.Object, e As System.EventArgs) Handles rboIsCAX.CheckedChanged
        _bindDocTypeGroup.Enabled = rboIsCAX.Checked
        _docMatchGroup.Enabled = rboIsCAX.Checked

        Dim i As Integer
        ' i runs from 1 to Count-1 while the index visited is Count-i, so the controls are walked
        ' from the last one down to index 1, and index 0 is never touched. With 4 controls, i=1
        ' checks column 1 against control 3. Unauthorised boxes are unchecked and disabled, and
        ' this handler never re-enables them.
        For i = 1 To _bindDocTypeGroup.Controls.Count - 1
            If Not IsColumnAuthorized(i) Then
                CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - i), CheckBox).Checked = False
                CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - i), CheckBox).Enabled = False
            End If
        Next
        For i = 1 To _bindDocTypeGroup.Controls.Count - 1
            CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - i), CheckBox).Checked = False
        Next

        ' Controls(1) of the match group is selected when binding is on. Turning binding off
        ' clears both radios at indexes 0 and 1.
        If rboIsCAX.Checked Then
            CType(_docMatchGroup.Controls(1), RadioButton).Checked = True
        Else
            CType(_docMatchGroup.Controls(1), RadioButton).Checked = False
            CType(_docMatchGroup.Controls(0), RadioButton).Checked = False
        End If

        ' Binding forces PromptNext off and disabled, and CloseAfterSave on. Clearing
        ' chkPromptNext also disables and clears chkPromptNextSilent through its handler.
        If rboIsCAX.Checked Then
            chkPromptNext.Enabled = False
            chkPromptNext.Checked = False
            chkAftSvAutoClose.Checked = True
        Else
            ' Turning binding off re-enables the options but leaves chkAftSvAutoClose checked.
            chkPromptNext.Enabled = True
            chkAftSvAutoClose.Enabled = True
        End If
    End Sub


    Private Sub OnProtectTypeClick(sender As System.Object, e As System.EventArgs) Handles btnProtect.Click
        '这个是添加的时候预先设置模板的范围。

        Dim frm As New frmDgn_TmpProtect
        Dim protectType As CESEnum_ProtectType
        ' On OK, the returned type selects one of three radios. Any other value leaves the radios
        ' as they were but is still stored in Prop.ProtectType.
        If frm.ShowAndReturn(_currentTemplateId, protectType) = Windows.Forms.DialogResult.OK Then
            Select Case protectType
                Case CESEnum_ProtectType.Protect_Value
                    rboProSome.Checked = True
                Case CESEnum_ProtectType.Protect_OrgRange
                    rboProAll.Checked = True
                Case CESEnum_ProtectType.Protect_Unlimited
                    rboNoPro.Checked = True
            End Select
            _template.Prop.ProtectType = protectType
        End If
    End Sub

    ''' <summary>
    ''' The silent option is usable only with PromptNext. Clearing it here runs its own handler,
    ''' which writes PromptNextSilent False.
    ''' </summary>
    Private Sub OnPromptNextChanged(sender As System.Object, e As System.EventArgs) Handles chkPromptNext.CheckedChanged
        _templateProps.PromptNext = chkPromptNext.Checked
        If chkPromptNext.Checked Then
            chkPromptNextSilent.Enabled = True
        Else
            chkPromptNextSilent.Enabled = False
            chkPromptNextSilent.Checked = False
        End If
    End Sub

    Private Sub OnCloseAfterSaveChanged(sender As System.Object, e As System.EventArgs) Handles chkAftSvAutoClose.CheckedChanged
        _templateProps.CloseAfterSave = chkAftSvAutoClose.Checked
    End Sub

    ''' <summary>
    ''' Column indexes of GrdAuth, starting at AuthTypeDesc = 1 and rising by one per member, so
    ''' DeptIds = 4, Fill = 6 and AuthType = 34. Handlers pass these straight to GrdAuth.Text and
    ''' compare them with RealColumnIndex, so inserting a member shifts every later column.
    ''' </summary>
    Private Enum AuthColumn
        AuthTypeDesc = 1
        RoleName
        DeptScope
        DeptIds
        DeptNames
        Fill
        Create
        Update
        Delete
        Read
        Print
        CanLock
        CanUnlock
        SaveLocal
        Export
        ExportList
        InitData
        DeleteDetails
        initPic
        CanWatchWfProc

        RelaDoc
        ReadScope
        PartInProc
        FillBySub
        FillBySuper
        FldsEditable
        FldsHidden

        AuthId
        RoleId
        SelfUpd
        ByFlds

        ExpSpec
        ExpDesc
        AuthType
        ExpDts
        ExpJoinCond

        BatchUpd
    End Enum
    ''' <summary>
    ''' Tab identifiers numbered from General = 0 to Advanced = 9 in declaration order.
    ''' </summary>
    Private Enum SettingTab
        General
        CAXProp
        Auth
        Fill
        Web

        LockExp
        HidExp
        Digest

        Old
        Advanced
    End Enum


    ''' <summary>
    ''' Compares the real column index, not the displayed one. The edited value is copied because it
    ''' already reflects the click that raised this event. Fill drives Create, Update, Delete and
    ''' SaveLocal, and Read drives Export and ExportList.
    ''' </summary>
    Private Sub OnCellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrdAuth.CellContentClick
        If GrdAuth.RealColumnIndex(e.ColumnIndex) = AuthColumn.Fill Then
            GrdAuth.Text(e.RowIndex, AuthColumn.Create) = GrdAuth.EditedFormattedValue(e.RowIndex, AuthColumn.Fill)
            GrdAuth.Text(e.RowIndex, AuthColumn.Update) = GrdAuth.EditedFormattedValue(e.RowIndex, AuthColumn.Fill)
            GrdAuth.Text(e.RowIndex, AuthColumn.Delete) = GrdAuth.EditedFormattedValue(e.RowIndex, AuthColumn.Fill)
            GrdAuth.Text(e.RowIndex, AuthColumn.SaveLocal) = GrdAuth.EditedFormattedValue(e.RowIndex, AuthColumn.Fill)
        End If
        If GrdAuth.RealColumnIndex(e.ColumnIndex) = AuthColumn.Read Then
            GrdAuth.Text(e.RowIndex, AuthColumn.Export) = GrdAuth.EditedFormattedValue(e.RowIndex, AuthColumn.Read)
            GrdAuth.Text(e.RowIndex, AuthColumn.ExportList) = GrdAuth.EditedFormattedValue(e.RowIndex, AuthColumn.Read)
        End If
    End Sub

    Private Sub OnNoPromptAfterSaveChanged(sender As System.Object, e As System.EventArgs) Handles chkNoPrompSave.CheckedChanged
        '这个有可能在打印前，因为打印后，没有解析出RULE，没法使用OnAftSave的RULE。

        _templateProps.NoPromptAfterSave = IIf(chkNoPrompSave.Checked, 1, 0)
    End Sub

    Private Sub OnNumKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNum.KeyPress
        ' At 50 characters after trimming, every key except Backspace is dropped.
        If Trim(txtNum.Text).Length >= 50 And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same 50-character cap as txtNum. Because the text is trimmed, leading and trailing spaces do
    ''' not count toward it. The check runs on typed keys only.
    ''' </summary>
    Private Sub OnNameKeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        If Trim(txtName.Text).Length >= 50 And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub

    Private Sub OnMakeThumbnailChanged(sender As System.Object, e As System.EventArgs) Handles ChkMakeThumbnail.CheckedChanged
        _templateProps.MakeThumbnail = IIf(ChkMakeThumbnail.Checked, 1, 0)
        ' Unchecking cascades. Disabling chkThumbShowInGrid clears it, and its own handler then disables and
        ' clears chkMouseEnterShowPic.
        chkThumbShowInGrid.Enabled = ChkMakeThumbnail.Checked
        If Not chkThumbShowInGrid.Enabled Then
            chkThumbShowInGrid.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Final link of the thumbnail chain. Showing the picture on mouse-over requires showing
    ''' thumbnails in the grid.
    ''' </summary>
    Private Sub OnThumbShowInGridChanged(sender As System.Object, e As System.EventArgs) Handles chkThumbShowInGrid.CheckedChanged
        chkMouseEnterShowPic.Enabled = chkThumbShowInGrid.Checked
        If Not chkMouseEnterShowPic.Enabled Then
            chkMouseEnterShowPic.Checked = False
        End If
    End Sub

    Private Sub OnIgnoreFileChanged(sender As System.Object, e As System.EventArgs) Handles chkIgnoreFile.CheckedChanged
        _templateProps.IgnoreFile = IIf(chkIgnoreFile.Checked, 1, 0)
    End Sub


    ''' <summary>
    ''' The dialog works on the template's lock-delete text, table list and join condition. On a
    ''' True result only the lock-delete description (mode 1) is re-rendered.
    ''' </summary>
    Private Sub OnLockDeleteExpClick(sender As System.Object, e As System.EventArgs) Handles cmdLockDeleteExp.Click
        Dim lepExpText As String = txtLockDeleteExp.Text
        If CMControl.ShowExpDialog(_template.LockDeleteExpText, False, Enum_ExpDataType.Rule, Enum_esExpUseFor.EXP4LockDeleteTmp, Enum_ExpDataType.Rule, _template.LockDeleteDts, _currentTemplateId, "模板锁定条件", True, 0, "", "", _template.LockDeleteJoinCond, True) Then
            RefreshLockDescs(1)
        End If
    End Sub

    Private Sub OnLockDeleteEnabledChanged(sender As System.Object, e As System.EventArgs) Handles ChkLockDeleteExp.CheckedChanged
        ' The editor box and its button follow the checkbox. Unchecking also wipes the stored rule
        ' so no hidden expression remains.
        txtLockDeleteExp.Enabled = ChkLockDeleteExp.Checked
        cmdLockDeleteExp.Enabled = ChkLockDeleteExp.Checked

        If Not ChkLockDeleteExp.Checked Then
            '不需要判断“不为空”，可以反复执行。没有现象。
            txtLockDeleteExp.Text = ""
            _template.LockDeleteDts = ""
            _template.LockDeleteJoinCond = ""
            _template.LockDeleteExpText = ""
        End If

        _template.IfLockDeleteByExp = ChkLockDeleteExp.Checked
    End Sub


    ''' <summary>
    ''' When grid edits are pending, the user must confirm. The ACL is then rebuilt and stored
    ''' before copying, and cancelling abandons the whole action. A failed store is raised with the
    ''' repository's number and description and ends up in the Catch below.
    ''' </summary>
    Private Sub OnCopyAuthToOtherClick(sender As System.Object, e As System.EventArgs) Handles btnCpyAuthToOther.Click
        Try
            If _isDirty Then
                If ErrorControl.EchoMsg(DpiScaler.LocalizeText("R59102"), MessageBoxButtons.OKCancel, DpiScaler.LocalizeText("R14")) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If

                RebuildAcl()
                If Not _templateRepo.UpdateAcl(_template) Then
                    Err.Raise(_templateRepo.ErrNumber, , _templateRepo.ErrDescription)
                End If

                _isDirty = False
            End If

            Dim targetTmps As New TemplateList
            ' Authorisation admins and users listed in DesignAllUserIds may copy to every
            ' template. Other users get only the templates looked up for their user id.
            If SessionContext.User.IsAuthAdmin OrElse PubFunc.ItemExists(SessionContext.User.Id, SessionContext.AclRule.DesignAllUserIds, ",") Then
                '允许抄所有的
                targetTmps = TemplateService.GetTemplates(False, 0)
            Else
                targetTmps = TemplateService.GetTemplates(SessionContext.ConnState.loginInfo.userId, True, False, False, False, False, False)
            End If

            '不显示自己
            targetTmps.Remove(_currentTemplateId)

            ' When removing the current template leaves nothing, the user gets a message and no
            ' dialog opens.
            If targetTmps.Count = 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText(52966))
                Exit Sub
            End If


            Dim lepSelSrcTmps As String = ""
            Dim lepDstTmps As String = ""


            ' Authorisation is copied to the destination list that the selection dialog returns.
            ' The source list it also returns is not used.
            If CMControl.ShowForm_SelectTmpToFill(targetTmps, "", lepSelSrcTmps, lepDstTmps, True) Then

                _templateRepo.CopyAuth(_template, lepDstTmps)

                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R59103"))

            End If

        Catch ex As Exception
            ' Err is filled from the caught exception, so both a raised store failure and any
            ' other exception are reported here.
            ErrorControl.EchoError(Err.Number, Err.Description, "", True, 0)
        End Try

    End Sub

    Private Sub OnProtectOnOpenChanged(sender As System.Object, e As System.EventArgs) Handles chkProOnOpen.CheckedChanged
        _templateProps.ProtectOnOpen = IIf(chkProOnOpen.Checked, 1, 0)
    End Sub

    Private Sub OnDisableEventChanged(sender As System.Object, e As System.EventArgs) Handles chkDisableExlEventWhenGetFinger.CheckedChanged
        _templateProps.DisableExlEventWhenGetFinger = IIf(chkDisableExlEventWhenGetFinger.Checked, 1, 0)
    End Sub

    ''' <summary>
    ''' Removes from the comma list dts each table that the rule does not use. An entry survives
    ''' when it occurs anywhere in ruleText, or when it equals the part before the first "." of any
    ''' join node's left or right attribute. The loop walks a copy made by Split, so removals from
    ''' dts do not upset it. Under Option Compare Text, InStr and &lt;&gt; ignore case.
    ''' </summary>
    Private Sub PruneDtsList(ruleText As String, joinCond As String, ByRef dts As String)
        Dim xmlDoc As XmlDocument = New XmlDocument
        Dim root As XmlElement
        ' The join XML is parsed only when it is non-empty. Without it, any entry not found in the
        ' rule text is removed directly.
        If joinCond <> "" Then
            xmlDoc.LoadXml(joinCond)
            root = xmlDoc.DocumentElement
        End If


        Dim result As String = ""

        If Not String.IsNullOrEmpty(dts) Then
            Dim dtsItems() As String = dts.Split(",")

            Dim idx As Integer
            For idx = 0 To dtsItems.Length - 1
                If InStr(ruleText, dtsItems(idx)) <= 0 Then
                    If joinCond <> "" Then
                        Dim flgExist As Boolean = False
                        For Each node As XmlElement In root.ChildNodes
                            ' For example, with dts "T1,T2,T3", a rule containing "T1.amt" and a
                            ' node left="T2.id" right="T1.id", T3 is removed and dts becomes
                            ' "T1,T2".
                            If node.GetAttribute("left").Split(".")(0) <> dtsItems(idx) AndAlso node.GetAttribute("right").Split(".")(0) <> dtsItems(idx) Then
                                Continue For
                            Else
                                flgExist = True
                                Exit For
                            End If
                        Next
                        If Not flgExist Then
                            PubFunc.RemoveItemFromList(dtsItems(idx), dts, ",")
                        End If
                    Else
                        PubFunc.RemoveItemFromList(dtsItems(idx), dts, ",")
                    End If

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Mode 0 renders the lock rule, 1 the lock-delete rule, and -1 (the default) both. Any other
    ''' value does nothing.
    ''' </summary>
    Private Sub RefreshLockDescs(Optional mode As Integer = -1)
        Select Case mode
            Case 0
                ' Template properties passed ByRef are copied back after the call, so the pruning
                ' also updates the template's Dts value.
                RenderRuleDesc(_template.LockExpText, _template.LockJoinCond, _template.LockDts, txtLockExp)
                Exit Sub
            Case 1
                RenderRuleDesc(_template.LockDeleteExpText, _template.LockDeleteJoinCond, _template.LockDeleteDts, txtLockDeleteExp)
                Exit Sub
            Case -1
                RenderRuleDesc(_template.LockExpText, _template.LockJoinCond, _template.LockDts, txtLockExp)
                RenderRuleDesc(_template.LockDeleteExpText, _template.LockDeleteJoinCond, _template.LockDeleteDts, txtLockDeleteExp)
                Exit Sub
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' An empty rule clears the box and leaves dts untouched. Otherwise dts is pruned first, so
    ''' cRuleQry describes only the tables the rule or join uses, and the resulting description is
    ''' drawn into the box.
    ''' </summary>
    Private Sub RenderRuleDesc(ruleText As String, joinCond As String, ByRef dts As String, ByRef box As RichTextBox)
        If String.IsNullOrEmpty(ruleText) Then
            box.Text = ""
            Exit Sub
        End If

        PruneDtsList(ruleText, joinCond, dts)

        Dim rule As cRuleQry = New cRuleQry

        rule.JoinCond = joinCond
        rule.Dts = dts
        rule.FilterCond = ruleText

        rule.MakeDescLockExp()

        RuleFormulaHelper.RenderRichText(box, rule.RuleDesc)
    End Sub
    ''' <summary>
    ''' Same steps as RenderRuleDesc, with the output always going to txtHidExp.
    ''' </summary>
    Private Sub RenderUrmDesc(ruleText As String, joinCond As String, ByRef dts As String)
        If String.IsNullOrEmpty(ruleText) Then
            txtHidExp.Text = ""
            Exit Sub
        End If

        PruneDtsList(ruleText, joinCond, dts)

        Dim rule As cRuleQry = New cRuleQry

        rule.JoinCond = joinCond
        rule.Dts = dts
        rule.FilterCond = ruleText

        rule.MakeDescLockExp()

        RuleFormulaHelper.RenderRichText(txtHidExp, rule.RuleDesc)

    End Sub

    ''' <summary>
    ''' The check runs only on unchecking, when both types might now be off. Its result is not used,
    ''' so the box stays unchecked after the warning.
    ''' </summary>
    Private Sub OnFileTypeExcelChecked(sender As System.Object, e As System.EventArgs) Handles chkExcel.CheckedChanged
        If Not chkExcel.Checked Then
            ValidateFileTypes()
        End If
    End Sub

    Private Sub OnFileTypePdfChecked(sender As System.Object, e As System.EventArgs) Handles chkPdf.CheckedChanged
        If Not chkPdf.Checked Then
            ValidateFileTypes()
        End If
    End Sub

    ''' <summary>
    ''' Returns True when Excel, PDF or both are selected. When neither is selected, it shows a
    ''' message and returns False.
    ''' </summary>
    Private Function ValidateFileTypes() As Boolean
        If Not chkExcel.Checked AndAlso Not chkPdf.Checked Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R61604", "请至少选择一种文件类型。"))
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' The interval and unit controls are usable only while timed save is on. Their stored values
    ''' are kept when it is switched off.
    ''' </summary>
    Private Sub OnTimingSaveChanged(sender As System.Object, e As System.EventArgs) Handles chkTimingSave.CheckedChanged
        txtInterval.Enabled = chkTimingSave.Checked
        cboInterval.Enabled = chkTimingSave.Checked

        _templateProps.TimingSave = chkTimingSave.Checked
    End Sub

    Private Sub OnTimingIntervalChanged(sender As System.Object, e As System.EventArgs) Handles txtInterval.ValueChanged
        ' Convert.ToInt32 rounds a fractional value to the nearest whole number before storing it.
        _templateProps.TimingSaveInterval = Convert.ToInt32(txtInterval.Value)
    End Sub

    Private Sub OnTimingUnitChanged(sender As Object, e As System.EventArgs) Handles cboInterval.SelectedIndexChanged
        _templateProps.TimingSaveIntervalUnit = cboInterval.ItemData
    End Sub

    Private Sub OnPromptNextSilentChanged(sender As System.Object, e As System.EventArgs) Handles chkPromptNextSilent.CheckedChanged
        _templateProps.PromptNextSilent = chkPromptNextSilent.Checked
    End Sub

    ''' <summary>
    ''' Column i counts as authorised when i is an item of the comma list caxAvailable. With "1,3",
    ''' columns 1 and 3 pass and column 2 does not.
    ''' </summary>
    Private Function IsColumnAuthorized(index As Integer) As Boolean
        Return PubFunc.ItemExists(index, SessionContext.ConnState.clientInfo.caxAvailable, ",")
    End Function


    Private Sub OnSelectImageClick(sender As System.Object, e As System.EventArgs) Handles btnSelFile.Click
        Dim lepFilePath As String
        Dim lepFilter As String = "ico,jpg,bmp,gif,jpeg,png,emf,wmf,jfif,dib,rle,bmz,gfa,emz,wmz,pcz,pct,pict,cdr,cgm,eps,wpg,pcd,pcx,mix,tif,tiff,fpx"
        ' Turns the extension list into a pattern by replacing each comma. For example,
        ' "ico,jpg,bmp" becomes "ico;*.jpg;*.bmp".
        lepFilter = Replace(lepFilter, ",", ";*.")
        lepFilePath = ""
        lepFilePath = ModFolder.SelectFileDlg(lepFilter, lepFilePath)

        ' An empty path means the dialog was cancelled.
        If String.IsNullOrEmpty(lepFilePath) Then
            Exit Sub
        End If
        ' This is checked before the Try, so it leaves the handler.
        If PubFunc.IsForbiddonUploadFile(lepFilePath) Then
            ErrorControl.EchoMsg("forbidden file")
            Exit Sub
        End If

        Try
            ' Exceptions thrown while starting the load are discarded. In that case _imagePath
            ' keeps its previous value.
            picLogo.LoadAsync(lepFilePath)
            _imagePath = lepFilePath
        Catch ex As Exception

        End Try

    End Sub

    Private Sub OnClearImageClick(sender As System.Object, e As System.EventArgs) Handles btnClearLogo.Click
        _imagePath = ""
        picLogo.Image = Nothing
    End Sub

    ''' <summary>
    ''' Creates an empty ESWaterMarking first, so the dialog always receives an instance. Nothing is
    ''' done with the dialog's result here.
    ''' </summary>
    Private Sub OnWaterMarkClick(sender As System.Object, e As System.EventArgs) Handles btnWaterMarkingSetting.Click
        If _template.Prop.ESWaterMarking Is Nothing Then
            _template.Prop.ESWaterMarking = New ESWaterMarking
        End If

        Dim waterMarkForm As New frmDgn_WaterMarkingSetting
        If waterMarkForm.ShowAndReturn(_template.Prop.ESWaterMarking, _currentTemplateId, False) = Windows.Forms.DialogResult.OK Then

        End If
    End Sub

    Private Sub OnWaterMarkingChanged(sender As System.Object, e As System.EventArgs) Handles optCustomWaterMarking.Click, optSysWaterMarking.Click, optNoWaterMarking.Click
        ' The watermark button is usable only while optCustomWaterMarking is selected.
        btnWaterMarkingSetting.Enabled = optCustomWaterMarking.Checked

    End Sub

    ''' <summary>
    ''' Unchecking drops the stored field ids and their display text, and disables the picker.
    ''' Checking only re-enables the picker.
    ''' </summary>
    Private Sub OnAutoSaveFillToggled(sender As System.Object, e As System.EventArgs) Handles chkAutoSaveFillRtf.CheckedChanged
        If Not chkAutoSaveFillRtf.Checked Then
            _templateProps.AutoSaveFillRtfIds = ""
            txtAutoSaveFillRtfIds.Text = ""
            btnAutoSaveFillRtf.Enabled = False
        Else
            btnAutoSaveFillRtf.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a map from "tableId.fieldId" to "table.field" display text, using each alias when it
    ''' is set and the name otherwise. Dictionary.Add throws on a repeated key, so each pair across
    ''' the simple tables must be unique.
    ''' </summary>
    Private Sub OnPickFillFieldsClick(sender As System.Object, e As System.EventArgs) Handles btnAutoSaveFillRtf.Click
        Dim fieldNames As New System.Collections.Generic.Dictionary(Of String, String)

        Dim tablex As ESRtTable
        Dim fieldx As ESRtField
        For Each tablex In _rtTables
            If tablex.Style = CESEnum_TabStyle.simple Then
                For Each fieldx In tablex.Fields
                    fieldNames.Add(tablex.Id & "." & fieldx.Id, IIf(String.IsNullOrEmpty(tablex.Alias), tablex.Name, tablex.Alias) & "." & IIf(String.IsNullOrEmpty(fieldx.Alias), fieldx.Name, fieldx.Alias))
                Next
            End If
        Next

        Dim pickForm As New frmPub_ComboToGrid

        ' The picker calls CheckFillRows after its grid loads, which pre-checks the ids already
        ' stored.
        AddHandler pickForm.AfterGridLoad, AddressOf CheckFillRows
        Dim lepIds As String = ""

        '选择要写回的Rtf格式的字段
        If pickForm.ShowAndReturn(DpiScaler.LocalizeText("R59919", "选择字段"), "", fieldNames, lepIds, True) = Windows.Forms.DialogResult.OK Then
            ' An empty selection keeps the previously stored ids.
            If String.IsNullOrEmpty(lepIds) Then
                Exit Sub
            End If

            _templateProps.AutoSaveFillRtfIds = lepIds
            txtAutoSaveFillRtfIds.Text = ResolveFillAliases(lepIds)
        End If

    End Sub


    ''' <summary>
    ''' Column 1 of each picker row holds a field id. Rows whose id is in the stored comma list are
    ''' checked.
    ''' </summary>
    Private Sub CheckFillRows(grid As ControlLibrary.MyGrid)
        Dim i As Integer
        For i = 0 To grid.RowCount - 1
            If PubFunc.ItemExists(grid.Text(i, 1), _templateProps.AutoSaveFillRtfIds, ",") Then
                grid.Checked(i) = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps stored ids to display text by replacing each "tableId.fieldId" with its display form,
    ''' table by table and field by field. For example, with table 5 aliased Order and field 2 named
    ''' Qty, "5.2" becomes "Order.Qty". Ids that match no field pass through unchanged, and empty
    ''' input returns "".
    ''' </summary>
    Private Function ResolveFillAliases(ids As String) As String
        Dim lepTxt As String = ""
        If Len(ids) = 0 Then
            Return lepTxt
        End If

        Dim idText As String
        Dim aliasText As String
        Dim lepNewIds As String = ids

        Dim tablex As ESRtTable
        Dim fieldx As ESRtField
        For Each tablex In _rtTables
            If tablex.Style = CESEnum_TabStyle.simple Then
                For Each fieldx In tablex.Fields
                    '生成：XX.XX
                    idText = tablex.Id & "." & fieldx.Id
                    '生成：显示
                    aliasText = IIf(String.IsNullOrEmpty(tablex.Alias), tablex.Name, tablex.Alias) & "." & IIf(String.IsNullOrEmpty(fieldx.Alias), fieldx.Name, fieldx.Alias)
                    lepNewIds = Replace(lepNewIds, idText, aliasText)
                Next
            End If
        Next

        lepTxt = lepNewIds
        ResolveFillAliases = lepTxt

    End Function

    Private Sub OnMbEnableChanged(sender As System.Object, e As System.EventArgs) Handles chkMbEnable.CheckedChanged
        _template.MbEnable = chkMbEnable.Checked
    End Sub

    ''' <summary>
    ''' Lock-sync is usable only with document sharing. Its checked state is kept when it is
    ''' disabled.
    ''' </summary>
    Private Sub OnEnableShareDocChanged(sender As System.Object, e As System.EventArgs) Handles chkEnableShareDoc.CheckedChanged
        chkLockSyncData.Enabled = chkEnableShareDoc.Checked
    End Sub



    Private Sub OnSpareChanged1(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub OnSpareChanged2(sender As System.Object, e As System.EventArgs)
    End Sub


End Class

End Namespace
