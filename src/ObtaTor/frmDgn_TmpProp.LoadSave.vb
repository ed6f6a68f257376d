' Loads one template record into this property dialog, then writes the edited controls back and
' persists them. Init connects _templateRepo, fetches the template by _currentTemplateId and fills
' the controls, handing the export, storage, watermark and sharing group to
' LoadPropertiesToControls. On OK, ValidateInput must pass first; then SaveButtonClick copies
' control state into _template, runs RebuildAcl and SavePropertiesFromControls, and persists
' everything with UpdateProp_CS. _template and _templateProps are read and written throughout.
' Option Compare Text makes every = and <> on strings here case-insensitive, including the
' role-name and user-list checks in validation.
Option Compare Text

Namespace ObtaTor
Partial Public Class frmDgn_TmpProp
    Inherits BaseDialogForm

    ''对象型变量

    ''结构型变量

    Public Sub Init()
        ' Without a feature licence, the feature tab and chkDisableExlEventWhenGetFinger are hidden. The
        ' special print choice below is also omitted.
        If (SessionContext.ConnState.loginInfo.feature <= 0) Then
            ' The tab is removed by reference, so TabPages(0) and the later Contains(_roleTab)
            ' check act on whatever tabs remain.
            MainTabControl.TabPages.Remove(_featureTab)
            chkDisableExlEventWhenGetFinger.Visible = False
        End If
        ' Connect must run before GetOne. If GetOne returns Nothing, the repository error is shown
        ' and Init exits, leaving every control at its designer state.
        _templateRepo.Connect(SessionContext.ConnState, "", "")
        _template = _templateRepo.GetOne(_currentTemplateId, CESEnum_KeyName.esById, False, True)
        If _template Is Nothing Then
            ErrorControl.EchoError(_templateRepo, 0)
            Exit Sub
        End If

        ' The filter carries only the template's RtId, so _rtTables holds the tables belonging to
        ' this template.
        Dim rtTablesCon As New CESType_FilterRtTable
        rtTablesCon.RtId = _template.RtId
        _rtTables = TemplateService.GetRtTables(rtTablesCon)
        ' A query-only template whose tab set no longer contains _roleTab gets a message, and the
        ' dialog is closed.
        If _template.QryOnly Then
            If (Not Me.MainTabControl.TabPages.Contains(_roleTab)) Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R59113", "纯查询模板不可设置此项"))
                Me.Close()
            End If
        End If

        With _template
            _templateProps = .Prop
            txtNum.Text = .RtNo
            txtName.Text = .RtName
            txtSort.Text = .ClassFullName
            ' LoadAsync fetches the image in the background, and only exceptions raised at call
            ' time are swallowed here. _imagePath is set only if that call did not throw, and
            ' SaveButtonClick writes _imagePath back to LogoPath.
            If .HasLogo Then
                Try
                    picLogo.LoadAsync(.LogoPath)
                    Me._imagePath = .LogoPath
                Catch ex As Exception

                End Try
            End If
            lblLstUptTime.Text = .UpdTime.ToString
            lblLstUpt.Text = .UpdUName
            lblCreator.Text = .CreUName
            lblCrtTime.Text = .CreTime.ToString
            rboQryOnly.Checked = .QryOnly
            rboSaveToLocal.Checked = _templateProps.QrySaveLocal
            ' Visibility chains: rboSaveToLocal shows only for query-only templates, and
            ' chkQryClosePromptSave shows only when rboSaveToLocal is checked.
            Me.rboSaveToLocal.Visible = Me.rboQryOnly.Checked
            chkQryClosePromptSave.Checked = _templateProps.QryClosePromptSave
            Me.chkQryClosePromptSave.Visible = Me.rboSaveToLocal.Checked
            ' CAX controls are reset to off and disabled before the branch below, so they stay off
            ' when no CAX data is loaded.
            rboIsCAX.Checked = False
            _bindDocTypeGroup.Enabled = False
            _docMatchGroup.Enabled = False
            _caxProperties = .CaxProp
            ' An empty hcn result clears IsCaxForm on the template itself, so a later save also
            ' stores it as False. The second tab (index 1) is dropped only when more than one tab
            ' exists.
            If EnvironmentInfo.hcn() = "" Then
                '去除相关的菜单
                .IsCaxForm = False
                If MainTabControl.TabCount > 1 Then
                    MainTabControl.TabPages.RemoveAt(1)
                End If
            Else
                If (.IsCaxForm) Then
                    Me.rboIsCAX.Checked = True
                    If _caxProperties.BindDocType <> "" Then
                        ' BindDocType holds 1-based numbers counted from the end of the group's
                        ' control collection. With 5 controls, "1,3" checks Controls(4) and
                        ' Controls(2). SaveButtonClick writes TabIndex+1, so the round trip
                        ' depends on TabIndex matching that reverse position.
                        Dim arrStr As String() = _caxProperties.BindDocType.Split(",")
                        For i As Integer = 0 To arrStr.Length - 1
                            CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - CInt(arrStr(i))), CheckBox).Checked = True
                        Next i
                    End If
                    Dim num As Integer = 0

                    ' i runs from 1 to Count-1, so Count-i visits indexes Count-1 down to 1 and
                    ' Controls(0) is skipped. If every visited box is unauthorised, num equals
                    ' Count-1, and the CAX option is unchecked and disabled.
                    For i As Integer = 1 To _bindDocTypeGroup.Controls.Count - 1
                        If (Not IsColumnAuthorized(i)) Then
                            CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - i), CheckBox).Checked = False
                            CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - i), CheckBox).Enabled = False
                            num += 1
                        End If
                    Next i
                    If num = (_bindDocTypeGroup.Controls.Count - 1) Then
                        Me.rboIsCAX.Checked = False
                        rboIsCAX.Enabled = False
                    End If
                    ' DocMatch also counts from the end. With 3 radios, a DocMatch of 0 checks
                    ' Controls(2).
                    CType(_docMatchGroup.Controls(_docMatchGroup.Controls.Count - 1 - .CaxProp.DocMatch), RadioButton).Checked = True
                End If
            End If
            ' Columns must exist before FillAclRows adds the ACL rows to GrdAuth.
            Call SetupAclGridColumns()
            Call FillAclRows(GrdAuth, .Acl)

            ' Any other ProtectType leaves all three protection radios at their designer state.
            Select Case .Prop.ProtectType
                Case CESEnum_ProtectType.PT_None
                    rboNoPro.Checked = True
                Case CESEnum_ProtectType.PT_WholeBook
                    rboProAll.Checked = True
                Case CESEnum_ProtectType.PT_SomeSheet
                    rboProSome.Checked = True
                Case Else

            End Select
            ' An empty password unchecks chkProCode and disables the text box. A stored password
            ' is placed into txtProCode as plain text.
            If .Prop.ProtectPwd = "" Then
                chkProCode.Checked = False
                txtProCode.Enabled = False
            Else
                chkProCode.Checked = True
                txtProCode.Text = .Prop.ProtectPwd
            End If

            chkOnProSltCell.Checked = .Prop.SelLockedCell
            chkOnProExcelFml.Checked = .Prop.LockFormula
            chkOnProCalculationFml.Checked = .Prop.CalculationFormula
            chkOnProCalculationFmlUpd.Checked = .Prop.CalculationFormulaUpd
            chkOnProChnCell.Checked = .Prop.SetFormat
            chkProOnOpen.Checked = .Prop.ProtectOnOpen
            chkFlActFbnPst.Checked = .Prop.NoPaste
            chkFlActpstCtt.Checked = .Prop.PasteVOnly
            ChkMakeThumbnail.Checked = .Prop.MakeThumbnail
            chkDisableExlEventWhenGetFinger.Checked = .Prop.DisableExlEventWhenGetFinger
            chkThumbShowInGrid.Checked = .Prop.ThumbShowInGrid
            chkMouseEnterShowPic.Checked = .Prop.MouseEnterShowPic
            chkPasteKeepFormula.Checked = .Prop.PasteKeepFormula
            chkShowRelDocMark.Checked = .Prop.ShowRelDocMark

            chkIgnoreFile.Checked = _templateProps.IgnoreFile
            chkPreSvChkDttp.Checked = .Prop.CheckDataType
            chkPreSvChkCell.Checked = .Prop.CheckValid
            chkPreSvSvxls.Checked = .Prop.SaveFile
            chkOnSvPopWin.Checked = .Prop.PopWinOnSave
            chkPromptNext.Checked = _templateProps.PromptNext
            chkPromptNextSilent.Checked = _templateProps.PromptNextSilent
            chkAftSvAutoClose.Checked = _templateProps.CloseAfterSave

            Dim objNoEditCbo As ControlLibrary.MyNoEditCbo

            ' Items are added before ItemData is assigned from TimingSaveIntervalUnit, so the
            ' stored unit can match an existing entry.
            objNoEditCbo = cboInterval
            With objNoEditCbo
                .AddItem(CESEnum_TimeUnit.TimeUnit_sec, DpiScaler.LocalizeText("R59107", "秒"), True)
                .AddItem(CESEnum_TimeUnit.TimeUnit_min, DpiScaler.LocalizeText("R59106", "分钟"), True)
            End With

            chkTimingSave.Checked = .Prop.TimingSave
            txtInterval.Text = .Prop.TimingSaveInterval
            Me.cboInterval.ItemData = .Prop.TimingSaveIntervalUnit

            Me.txtAutoSaveFillRtfIds.Text = ResolveFillAliases(.Prop.AutoSaveFillRtfIds)
            ' The checkbox is derived from the resolved alias text, not from a stored flag. Empty
            ' text means unchecked.
            Me.chkAutoSaveFillRtf.Checked = Not String.IsNullOrEmpty(Me.txtAutoSaveFillRtfIds.Text)
            '提示打印
            objNoEditCbo = cboPntItem
            With objNoEditCbo

                ' Item order sets the indexes: the blank NoPrint item is 0, NormalPrint is 1, and
                ' SpecialPrint is 2, added only with a feature licence.
                .AddItem(CESEnum_PromptPrint.PP_NoPrint, " ", True) '加入一个空选项
                .AddItem(CESEnum_PromptPrint.PP_NormalPrint, (DpiScaler.LocalizeText(52986)), True)
                If SessionContext.ConnState.loginInfo.feature > 0 Then
                    .AddItem(CESEnum_PromptPrint.PP_SpecialPrint, (DpiScaler.LocalizeText(52987)), True)
                End If
            End With
            If .Prop.PromptPrint = CESEnum_PromptPrint.PP_NoPrint Then     '不提示打印
                chkSuccSvPntTip.Checked = False
                cboPntItem.Enabled = False
            Else
                chkSuccSvPntTip.Checked = True
                Dim iSel As Integer = 0
                ' The numeric PromptPrint value is used directly as SelectedIndex. If it is past
                ' the last index, for example 2 when only two items were added, nothing is
                ' selected.
                Integer.TryParse(CInt(.Prop.PromptPrint), iSel)
                If iSel <= (cboPntItem.Items.Count - 1) Then
                    cboPntItem.SelectedIndex = .Prop.PromptPrint
                End If
            End If
            chkFbnPntBfSv.Checked = .Prop.NoSaveNoPrint
            chkSvCpy.Checked = .Prop.LocalUnprotect

            chkNoPrompSave.Checked = _templateProps.NoPromptAfterSave
            chkUseWfPrintRead.Checked = .Prop.UseWfPrintRead   '降维打印
            '最多打印次数
            txtPrintTimes.Value = .Prop.PrintTimes


            chkWebFillable.Checked = .Prop.WebFillable
            chkCanDownload.Checked = .Prop.CanDownload
            chkMbEnable.Checked = .MbEnable
            ' The lock, delete-lock and hide expressions each follow the same rule: empty text
            ' unchecks the box and disables its editor button and text box.
            If .LockExpText = "" Then
                chkLockExp.Checked = False
                btnExp.Enabled = False
                txtLockExp.Enabled = False
            Else
                chkLockExp.Checked = True
                btnExp.Enabled = True
                txtLockExp.Enabled = True
            End If

            If .LockDeleteExpText = "" Then
                ChkLockDeleteExp.Checked = False
                cmdLockDeleteExp.Enabled = False
                txtLockDeleteExp.Enabled = False
            Else
                ChkLockDeleteExp.Checked = True
                cmdLockDeleteExp.Enabled = True
                txtLockDeleteExp.Enabled = True
            End If

            If .HidExpText = "" Then
                chkHidExp.Checked = False
                btnHidExp.Enabled = False
                txtHidExp.Enabled = False
            Else
                chkHidExp.Checked = True
                btnHidExp.Enabled = True
                txtHidExp.Enabled = True
            End If
            ' The hide expression's text, join condition and data sources are passed together to
            ' build its displayed description.
            Call RenderUrmDesc(_template.HidExpText, _template.HidJoinCond, _template.HidDts)

            RefreshLockDescs(-1)
            '索引模式
            If .IndexType = 0 Then
                rboDefault.Checked = True
            Else
                rboCustomer.Checked = True
            End If
            txtFormat.Text = .IndexDesc
            txtFormat.Enabled = (.IndexType = 1)

            ' The node and list loaders run after the template fields are in place.
            LoadSysVarNodes()
            LoadRtTableNodes()
            InitFillCycleList()

            ' A RepType outside 1 to 3 leaves the version-mode radios unchanged.
            Select Case .Prop.RepType
                Case 1 ''最新版为变更次数
                    rboForm.Checked = True
                Case 2 ''最新版为整数版本
                    rboAccount.Checked = True
                Case 3 '原来的'最新版为浮点版本
                    rboStaticReport.Checked = True
                Case Else

            End Select
            ' Only CycleType 0 and 1 select a radio; other values select none.
            Select Case .Prop.CycleType
                Case 0 ''单次模板
                    rboNaturlyMonth.Checked = True
                Case 1 ''多次模板
                    rboAccountMonth.Checked = True
            End Select

            ' Runs last, inside the With block, so it sees the fully loaded _template.
            LoadPropertiesToControls()

        End With
    End Sub

    Private Sub SaveButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' When validation fails, nothing has yet been copied into _template.
        If Not ValidateInput() Then
            Exit Sub
        End If

        ' Copied whether or not chkProCode is checked. Validation only requires it to be
        ' non-empty when the box is checked.
        _templateProps.ProtectPwd = txtProCode.Text   ''隐藏密码
        With _template
            ' For query-only templates, each expression whose box is checked has its flag, data
            ' sources, join condition and text cleared before saving.
            If .QryOnly Then
                If chkLockExp.Checked Then
                    .IfLockByExp = False
                    .LockDts = ""
                    .LockJoinCond = ""
                    .LockExpText = ""
                End If
                If ChkLockDeleteExp.Checked Then
                    .IfLockDeleteByExp = False
                    .LockDeleteDts = ""
                    .LockDeleteJoinCond = ""
                    .LockDeleteExpText = ""
                End If
                If chkHidExp.Checked Then
                    .IfHidByExp = False
                    .HidDts = ""
                    .HidJoinCond = ""
                    .HidExpText = ""
                End If
            End If

            ' The print limit is copied back from txtPrintTimes as its current value.
            .Prop.PrintTimes = txtPrintTimes.Value

            '显示缩略图
            .Prop.ThumbShowInGrid = chkThumbShowInGrid.Enabled AndAlso chkThumbShowInGrid.Checked
            ' Both thumbnail options are stored True only when the control is enabled and checked.
            ' A disabled box saves False even if it shows a tick.
            .Prop.MouseEnterShowPic = chkMouseEnterShowPic.Enabled AndAlso chkMouseEnterShowPic.Checked

            .RtNo = txtNum.Text
            .RtName = txtName.Text
            .LogoPath = Me._imagePath
            ' Only an empty category clears the class fields. Non-empty txtSort text is not
            ' written back here, so the class fields keep their loaded values.
            If Len(txtSort.Text) = 0 Then   '清除空格后仍然无值，则按无分类
                .ClassFullName = ""
                .ClassName = ""
                .ClassId = 0
            End If

            ' ProtectType is read from the stored Prop, not from the radio buttons. When it is
            ' PT_None, the four formula and format flags are forced to False.
            If .Prop.ProtectType = CESEnum_ProtectType.PT_None Then
                .Prop.LockFormula = False
                .Prop.CalculationFormula = False
                .Prop.CalculationFormulaUpd = False
                .Prop.SetFormat = False
            End If
            Dim m_BindCol As String
            If rboIsCAX.Checked Then
                m_BindCol = ""
                .IsCaxForm = True
                ' The loop runs from Count-1 down to 1, skipping index 0. Each checked box adds
                ' "," and its TabIndex+1, and the leading comma is then stripped. With TabIndex 0
                ' and 2 checked and visited in that order, ",1,3" becomes "1,3".
                For i As Integer = _bindDocTypeGroup.Controls.Count - 1 To 1 Step -1
                    If CType(_bindDocTypeGroup.Controls(i), CheckBox).Checked Then
                        m_BindCol += "," & CStr(_bindDocTypeGroup.Controls(i).TabIndex + 1)
                    End If
                Next i
                If m_BindCol.Length > 0 Then
                    m_BindCol = m_BindCol.Substring(1)
                End If
                _caxProperties.BindDocType = m_BindCol
                ' DocMatch takes the TabIndex of a checked radio. If several are checked, the
                ' lowest index wins because it is visited last. If none is checked, DocMatch keeps
                ' its previous value.
                For i As Integer = _docMatchGroup.Controls.Count - 1 To 0 Step -1
                    If CType(_docMatchGroup.Controls(i), RadioButton).Checked Then
                        _caxProperties.DocMatch = _docMatchGroup.Controls(i).TabIndex
                    End If
                Next i

            Else
                ' Turning CAX off resets the binding, the match mode and Op together.
                .IsCaxForm = False
                _caxProperties.BindDocType = ""
                _caxProperties.DocMatch = 0
                _caxProperties.Op = 0
            End If
            ' IndexSpec is derived from txtFormat by ResolveIndexSpec, while IndexDesc keeps the
            ' text as typed.
            .IndexType = IIf(rboDefault.Checked, 0, 1)
            .IndexDesc = txtFormat.Text
            .IndexSpec = ResolveIndexSpec()

        End With
        ' Both run after the With block and before UpdateProp_CS, so the ACL and remaining
        ' properties are part of the same update.
        RebuildAcl()
        SavePropertiesFromControls()

        ' On failure the dialog stays open and _template keeps the edited values, so pressing OK
        ' again resends them.
        If Not _templateRepo.UpdateProp_CS(_template, True, True) Then
            ErrorControl.EchoError(_templateRepo.ErrNumber, _templateRepo.ErrDescription, "", True, 0)
            Exit Sub
        End If
        ' The template name is kept only after a successful save, together with the OK result.
        _currentTemplateCode = _template.RtName
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LoadPropertiesToControls()

        ' WordOnly maps to chkExcel alone and ExcellOnly maps to chkPdf alone.
        ' SavePropertiesFromControls uses the same pairing, so the values round-trip. Any other
        ' value leaves both boxes unchanged.
        Select Case _template.Prop.ExportFileType
            Case CESEnum_ExportFileType.EXT_2FileType
                chkExcel.Checked = True
                chkPdf.Checked = True

            Case CESEnum_ExportFileType.EXT_WordOnly
                chkExcel.Checked = True
                chkPdf.Checked = False

            Case CESEnum_ExportFileType.EXT_ExcellOnly
                chkPdf.Checked = True
                chkExcel.Checked = False
        End Select

        ' InheritNFS wins over SaveFileInNFS. rdoDB means both are off, and saving then
        ' writes both as False.
        If _template.Prop.InheritNFS Then
            rdoInheritNFS.Checked = True
        ElseIf _template.Prop.SaveFileInNFS Then
            rdoNFS.Checked = True
        Else
            rdoDB.Checked = True
        End If

        '帐套外发是否加保护
        chkProOnExport.Checked = _templateProps.ProtectOnExport
        chkProOnExportChg.Checked = _templateProps.ProtectOnExportChg
        '外发是否保留权限控制锚点
        chkAllowSysCol.Checked = _templateProps.AllowSysCol
        '合并主配单
        chkNotMergeLink.Checked = Not _templateProps.MergeLink
        '自定义菜单是否可用
        chkForbiddenCopyNew.Checked = _templateProps.ForbiddenCopyNew
        ' A WaterMarkingUseType outside the three known values selects no option.
        If _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.NoneMark Then
            optNoWaterMarking.Checked = True
        ElseIf _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.UserMark Then
            optCustomWaterMarking.Checked = True
        ElseIf _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.CtlMark Then
            optSysWaterMarking.Checked = True
        End If
        ' The change handler is called directly so its effects apply to the loaded state, not only
        ' after a user click.
        OnWaterMarkingChanged(optCustomWaterMarking, New System.EventArgs())
        '导出EXCEL是否启用
        chkExportSysCol.Checked = _templateProps.ExportSysCol
        chkEnableShareDoc.Checked = _templateProps.EnableShareDoc
        ' chkLockSyncData is usable only while sharing is on. Saving ANDs the two boxes, so
        ' LockSyncData is stored False whenever sharing is off.
        chkLockSyncData.Enabled = chkEnableShareDoc.Checked
        chkLockSyncData.Checked = _templateProps.LockSyncData
        chkRelDocSelfDel.Checked = _template.Prop.RelDocSelfDel
        chkRelDocAdminDel.Checked = _template.Prop.RelDocAdminDel

    End Sub

    Private Sub SavePropertiesFromControls()
        ' Both boxes take precedence over either one alone. With neither checked, ExportFileType
        ' keeps its previous value.
        If chkExcel.Checked AndAlso chkPdf.Checked Then
            _template.Prop.ExportFileType = CESEnum_ExportFileType.EXT_2FileType
        ElseIf chkExcel.Checked Then
            _template.Prop.ExportFileType = CESEnum_ExportFileType.EXT_WordOnly
        ElseIf chkPdf.Checked Then
            _template.Prop.ExportFileType = CESEnum_ExportFileType.EXT_ExcellOnly
        End If
        ' Two flags come from two radios. Choosing rdoDB stores both as False.
        _template.Prop.InheritNFS = rdoInheritNFS.Checked
        _template.Prop.SaveFileInNFS = rdoNFS.Checked

        _template.Prop.ProtectOnExport = chkProOnExport.Checked
        _template.Prop.ProtectOnExportChg = chkProOnExportChg.Checked
        _template.Prop.AllowSysCol = chkAllowSysCol.Checked
        ' MergeLink is stored inverted from chkNotMergeLink, matching the inversion on load.
        _template.Prop.MergeLink = Not chkNotMergeLink.Checked
        _template.Prop.ForbiddenCopyNew = chkForbiddenCopyNew.Checked
        If optNoWaterMarking.Checked Then
            _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.NoneMark
        ElseIf optCustomWaterMarking.Checked Then
            _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.UserMark
        ElseIf optSysWaterMarking.Checked Then
            _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.CtlMark
        End If
        _template.Prop.ExportSysCol = chkExportSysCol.Checked
        _template.Prop.EnableShareDoc = chkEnableShareDoc.Checked
        _template.Prop.LockSyncData = chkEnableShareDoc.Checked AndAlso chkLockSyncData.Checked

        _template.Prop.RelDocSelfDel = chkRelDocSelfDel.Checked
        _template.Prop.RelDocAdminDel = chkRelDocAdminDel.Checked


        ' These two are loaded in Init rather than in LoadPropertiesToControls, but they are saved
        ' here.
        _template.Prop.PasteKeepFormula = chkPasteKeepFormula.Checked
        _template.Prop.ShowRelDocMark = chkShowRelDocMark.Checked
    End Sub

    ''' <summary>
    ''' Closes with Cancel without calling the repository, so no edits are persisted.
    ''' </summary>
    Private Sub CancelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks run in order. The first failure shows a message, often switches to the relevant tab,
    ''' and returns False. Confirming an empty ACL returns True at once, so the later checks are not
    ''' run.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim mArr1 As String()
        Dim mArr2 As String()
        Dim intRow As Integer
        Dim intCol As Integer
        Dim v1 As String
        Dim v2 As String

        Dim blnRt As Boolean = False
        ' ProtectType is never set from the radio buttons here. rboProSome passes only if
        ' the stored value is already PT_SomeSheet.
        If rboProSome.Checked AndAlso _template.Prop.ProtectType <> CESEnum_ProtectType.PT_SomeSheet Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R58304", "请设置模板保护的工作表"), True)
            Return blnRt
        End If

        ' The cleaned text is written back into the text boxes, so the saved RtNo and RtName are
        ' the cleaned values.
        txtNum.Text = PubFunc.ClearSpecChar(txtNum.Text)
        txtName.Text = PubFunc.ClearSpecChar(txtName.Text)
        If txtNum.Text = "" OrElse txtName.Text = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52900), True)
            MainTabControl.SelectedTab = MainTabControl.TabPages(0)
            Return blnRt
        End If
        ' At most 50 characters pass this check.
        If txtNum.Text.Length > 50 Then
            ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R56030", "模板编号的长度不应大于 @ 个字符。"), 50))
            Return blnRt
        ElseIf txtName.Text.Length > 50 Then
            ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R56030", "模板名称的长度不应大于 @ 个字符。"), 50))
            Return blnRt
        End If

        ' Trim makes the blank NoPrint item count as empty, so a prompt with that choice fails.
        If chkSuccSvPntTip.Checked AndAlso Trim(cboPntItem.Text) = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52988), True)
            MainTabControl.SelectedTab = _promptPrintTab
            Return blnRt
        End If

        Dim strAllowDup As String = ""

        ' IsUnique fills strAllowDup with the message to show when the name or number clashes.
        If Not _templateRepo.IsUnique(_template, txtName.Text, txtNum.Text, strAllowDup) Then
            ErrorControl.EchoMsg(strAllowDup, True)
            Return blnRt
        ElseIf GrdAuth.Rows.Count = 0 Then
            If ErrorControl.EchoMsg(DpiScaler.LocalizeText("R59123", "未添加可以填报、查阅本模板的角色，任何人都不能使用本模板。是否保存？"), MessageBoxButtons.YesNo, DpiScaler.LocalizeText(14)).Equals(System.Windows.Forms.DialogResult.Yes) Then
                Return True
            Else
                Me.MainTabControl.SelectedTab = _roleTab
                Me.btnAddRole.Focus()
                Return blnRt
            End If

        ElseIf chkProCode.Checked AndAlso txtProCode.Text = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52901), True)
            Return blnRt
        ElseIf chkLockExp.Checked AndAlso _template.LockExpText = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52902), True)
            MainTabControl.SelectedTab = _lockExpTab
            Return blnRt
        ElseIf ChkLockDeleteExp.Checked AndAlso _template.LockDeleteExpText = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52902), True)
            MainTabControl.SelectedTab = _lockExpTab
            Return blnRt
        ElseIf chkHidExp.Checked AndAlso _template.HidExpText = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R48852", "您既然选择了要按条件隐藏，就请输入隐藏条件。"), True)
            MainTabControl.SelectedTab = tpgHid
            Return blnRt
        End If

        '检查重复性
        v1 = ""
        v2 = ""
        ' v1 and v2 accumulate the earlier rows' role names and department lists, joined with "|"
        ' and aligned by position. A row fails when its role name matches an earlier one and their
        ' lists overlap. Rows ("A","x,y") and ("A","y") fail on y. Rows ("A","x") and ("A","y")
        ' pass.
        For intRow = 0 To GrdAuth.Rows.Count - 1
            If v1 <> "" Then
                mArr1 = Split(v1, "|", , CompareMethod.Text)
                mArr2 = Split(v2, "|", , CompareMethod.Text)   '分解成单个的名字
                For intCol = 0 To UBound(mArr1)
                    If mArr1(intCol) = GrdAuth.Text(intRow, AuthColumn.RoleName) And Not Me.AreListsDisjoint(mArr2(intCol), GrdAuth.Text(intRow, AuthColumn.DeptNames)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText(52993), True)
                        Me.btnAddRole.Focus()
                        Return blnRt
                    End If
                Next intCol
                v1 = v1 & "|" & GrdAuth.Text(intRow, AuthColumn.RoleName)
                v2 = v2 & "|" & GrdAuth.Text(intRow, AuthColumn.DeptNames) '将该角色的用户群加入到已知角色的用户群中
            Else
                '放入名字
                v1 = GrdAuth.Text(intRow, AuthColumn.RoleName)
                v2 = GrdAuth.Text(intRow, AuthColumn.DeptNames)
            End If
        Next intRow

        ' File types are checked last. Failure switches to the advanced tab.
        If Not ValidateFileTypes() Then
            Me.MainTabControl.SelectedTab = tpgAdvanced
            Return blnRt
        End If

        blnRt = True
        Return blnRt

    End Function

    Private Function AreListsDisjoint(ByVal strUser As String, ByVal strGrp As String) As Boolean
        '判断「用户」与「群组」不重叠。以是否有交集来判断。如果无交集，则返回True，多个角色没有相同的人使用这个模板。返回False时，表示有重叠的。
        Dim mUser As String()
        Dim mGroup As String()
        Dim intRowId As Integer
        Dim intColId As Integer
        Dim blnAns As Boolean = False

        ' The localized all-people label becomes "", so two all-people entries compare equal and
        ' count as overlapping.
        If strUser = DpiScaler.LocalizeText(52977) Then ''全体人员
            strUser = "" ''放在下面处理
        End If
        If strGrp = DpiScaler.LocalizeText(52977) Then ''全体人员
            strGrp = "" ''放在下面处理
        End If



        ' Identical strings, including two all-people entries, return False without splitting.
        If strUser = strGrp Then  '都是全体用户
            blnAns = False
        Else
            ' Lists are split on commas and compared item by item with no trimming. "a,b" against
            ' "b,c" shares b and returns False. "a" against "c" returns True.
            mUser = Split(strUser, ",", , CompareMethod.Text)
            mGroup = Split(strGrp, ",", , CompareMethod.Text)   '分解成单个的名字
            For intRowId = 0 To UBound(mUser)
                For intColId = 0 To UBound(mGroup)
                    If mUser(intRowId) = mGroup(intColId) Then  '有相同的情况：可能是user与user，user与组，组与组
                        blnAns = False
                        Return blnAns
                    End If
                Next intColId
            Next intRowId
            blnAns = True
        End If
        Return blnAns
    End Function

    ''' <summary>
    ''' Display names inside angle brackets are replaced by their keys. If _fieldDisplayNames maps
    ''' "F1" to "Amount", "&lt;Amount&gt;" becomes "&lt;F1&gt;".
    ''' </summary>
    Private Function ResolveIndexSpec() As String
        '将用户在界面框中输入的网页区域的内容，其中的表单域的名字，替换成不含前导、后缀的标识
        Dim strAns As String = txtFormat.Text   '网页区域的表达式。若用户改变表单的域名，则不会同步到本表达式
        Dim strKey As String

        If Len(strAns) > 0 And _fieldDisplayNames.Count > 0 Then
            For Each strKey In _fieldDisplayNames.Keys
                strAns = Replace(strAns, "<" & _fieldDisplayNames(strKey) & ">", "<" & strKey & ">")
            Next
        End If
        '若经过替换后，仍有<>号，则查看是否是组合数据元素
        If System.Text.RegularExpressions.Regex.IsMatch(strAns, "\<[^\{T].*?\>") Then
            For Each strKey In _deleteValues.Keys
                strAns = strAns.Replace(strKey, _deleteValues(strKey))
            Next
        End If
        Return strAns
    End Function
End Class
End Namespace
