Option Compare Text

Namespace ObtaTor
Partial Public Class frmDgn_TmpProp
    Inherits BaseDialogForm

    ''对象型变量

    ''结构型变量

    Public Sub Init()
        ' Without a feature licence, the feature tab and FifthOptionCheckBox are hidden. The
        ' special print choice below is also omitted.
        If (SessionContext.ConnState.loginInfo.feature <= 0) Then
            MainTabControl.TabPages.Remove(_featureTab)
            FifthOptionCheckBox.Visible = False
        End If
        _templateRepo.Connect(SessionContext.ConnState, "", "")
        ' If the template cannot be read, the error is shown and Init stops with the controls
        ' unfilled.
        _template = _templateRepo.GetOne(_currentTemplateId, CESEnum_KeyName.esById, False, True)
        If _template Is Nothing Then
            ErrorControl.EchoError(_templateRepo, 0)
            Exit Sub
        End If

        Dim rtTablesCon As New CESType_FilterRtTable
        rtTablesCon.RtId = _template.RtId
        _rtTables = TemplateService.GetRtTables(rtTablesCon)
        If _template.QryOnly Then
            If (Not Me.MainTabControl.TabPages.Contains(_roleTab)) Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R59113", "纯查询模板不可设置此项"))
                Me.Close()
            End If
        End If

        With _template
            _templateProps = .Prop
            SecondaryFilteredTextBox.Text = .RtNo
            FilteredTextBox.Text = .RtName
            PrimaryTextBox.Text = .ClassFullName
            If .HasLogo Then
                Try
                    LogoPicture.LoadAsync(.LogoPath)
                    ' _imagePath is set only when LoadAsync returns without throwing.
                    ' SaveButtonClick writes _imagePath back to LogoPath.
                    Me._imagePath = .LogoPath
                Catch ex As Exception

                End Try
            End If
            TertiaryLabel.Text = .UpdTime.ToString
            QuaternaryLabel.Text = .UpdUName
            SecondaryLabel.Text = .CreUName
            PrimaryLabel.Text = .CreTime.ToString
            ToggleCheckBox19.Checked = .QryOnly
            ToggleCheckBox18.Checked = _templateProps.QrySaveLocal
            ' Each visibility depends on the box set just before it. The local-save option shows
            ' only for query-only templates, and the close prompt only when local save is on.
            Me.ToggleCheckBox18.Visible = Me.ToggleCheckBox19.Checked
            ThirteenthOptionCheckBox.Checked = _templateProps.QryClosePromptSave
            Me.ThirteenthOptionCheckBox.Visible = Me.ToggleCheckBox18.Checked
            ToggleCheckBox20.Checked = False
            ' Both groups start disabled. The CAX branch below only sets their boxes.
            _bindDocTypeGroup.Enabled = False
            _docMatchGroup.Enabled = False
            _caxProperties = .CaxProp
            If EnvironmentInfo.hcn() = "" Then
                '去除相关的菜单
                .IsCaxForm = False
                ' Tab index 1 is removed by position. IsCaxForm is cleared on the template in
                ' memory, and the CAX toggle stays unchecked, so saving also stores False.
                If MainTabControl.TabCount > 1 Then
                    MainTabControl.TabPages.RemoveAt(1)
                End If
            Else
                If (.IsCaxForm) Then
                    Me.ToggleCheckBox20.Checked = True
                    If _caxProperties.BindDocType <> "" Then
                        Dim arrStr As String() = _caxProperties.BindDocType.Split(",")
                        For i As Integer = 0 To arrStr.Length - 1
                            ' BindDocType is a comma list of 1-based numbers counted from the end
                            ' of the group's control collection. With 5 controls, "1,3" checks the
                            ' controls at indexes 4 and 2. SaveButtonClick writes TabIndex + 1, so
                            ' the two agree only while TabIndex matches this reverse order.
                            CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - CInt(arrStr(i))), CheckBox).Checked = True
                        Next i
                    End If
                    Dim num As Integer = 0

                    For i As Integer = 1 To _bindDocTypeGroup.Controls.Count - 1
                        If (Not IsColumnAuthorized(i)) Then
                            CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - i), CheckBox).Checked = False
                            CType(_bindDocTypeGroup.Controls(_bindDocTypeGroup.Controls.Count - i), CheckBox).Enabled = False
                            num += 1
                        End If
                    Next i
                    ' If every bind-type box is unauthorized, the CAX toggle is unchecked and
                    ' locked off. Saving then clears the CAX properties.
                    If num = (_bindDocTypeGroup.Controls.Count - 1) Then
                        Me.ToggleCheckBox20.Checked = False
                        ToggleCheckBox20.Enabled = False
                    End If
                    ' DocMatch selects the radio at index Count - 1 - DocMatch. With 3 radios,
                    ' DocMatch 0 checks index 2. Saving stores the checked radio's TabIndex, so
                    ' the TabIndex values must follow the same reverse order.
                    CType(_docMatchGroup.Controls(_docMatchGroup.Controls.Count - 1 - .CaxProp.DocMatch), RadioButton).Checked = True
                End If
            End If
            Call SetupAclGridColumns()
            Call FillAclRows(DataGrid, .Acl)

            Select Case .Prop.ProtectType
                Case CESEnum_ProtectType.PT_None
                    ChoiceRadioButton03.Checked = True
                Case CESEnum_ProtectType.PT_WholeBook
                    ChoiceRadioButton02.Checked = True
                Case CESEnum_ProtectType.PT_SomeSheet
                    ChoiceRadioButton01.Checked = True
                Case Else

            End Select
            If .Prop.ProtectPwd = "" Then
                ToggleCheckBox05.Checked = False
                NoteTextBox.Enabled = False
            Else
                ToggleCheckBox05.Checked = True
                NoteTextBox.Text = .Prop.ProtectPwd
            End If

            ToggleCheckBox04.Checked = .Prop.SelLockedCell
            ToggleCheckBox03.Checked = .Prop.LockFormula
            EighthOptionCheckBox.Checked = .Prop.CalculationFormula
            NinthOptionCheckBox.Checked = .Prop.CalculationFormulaUpd
            ToggleCheckBox02.Checked = .Prop.SetFormat
            FourthOptionCheckBox.Checked = .Prop.ProtectOnOpen
            ToggleCheckBox07.Checked = .Prop.NoPaste
            ToggleCheckBox06.Checked = .Prop.PasteVOnly
            VirtualCheckBox01.Checked = .Prop.MakeThumbnail
            FifthOptionCheckBox.Checked = .Prop.DisableExlEventWhenGetFinger
            NineteenthOptionCheckBox.Checked = .Prop.ThumbShowInGrid
            FifthPlainCheckBox.Checked = .Prop.MouseEnterShowPic
            NinthPlainCheckBox.Checked = .Prop.PasteKeepFormula
            TenthPlainCheckBox.Checked = .Prop.ShowRelDocMark

            ToggleCheckBox22.Checked = _templateProps.IgnoreFile
            ToggleCheckBox12.Checked = .Prop.CheckDataType
            ToggleCheckBox13.Checked = .Prop.CheckValid
            ToggleCheckBox11.Checked = .Prop.SaveFile
            ToggleCheckBox10.Checked = .Prop.PopWinOnSave
            ToggleCheckBox14.Checked = _templateProps.PromptNext
            EleventhOptionCheckBox.Checked = _templateProps.PromptNextSilent
            ToggleCheckBox09.Checked = _templateProps.CloseAfterSave

            Dim objNoEditCbo As ControlLibrary.MyNoEditCbo

            objNoEditCbo = SecondComboBox
            With objNoEditCbo
                .AddItem(CESEnum_TimeUnit.TimeUnit_sec, DpiScaler.LocalizeText("R59107", "秒"), True)
                .AddItem(CESEnum_TimeUnit.TimeUnit_min, DpiScaler.LocalizeText("R59106", "分钟"), True)
            End With

            TenthOptionCheckBox.Checked = .Prop.TimingSave
            CountSpinner.Text = .Prop.TimingSaveInterval
            Me.SecondComboBox.ItemData = .Prop.TimingSaveIntervalUnit

            Me.FourthNotesBox.Text = ResolveFillAliases(.Prop.AutoSaveFillRtfIds)
            ' The auto-save option is derived from whether the resolved fill list is non-empty. It
            ' has no stored flag of its own.
            Me.SixteenthOptionCheckBox.Checked = Not String.IsNullOrEmpty(Me.FourthNotesBox.Text)
            '提示打印
            objNoEditCbo = NoEditComboBox
            With objNoEditCbo

                .AddItem(CESEnum_PromptPrint.PP_NoPrint, " ", True) '加入一个空选项
                .AddItem(CESEnum_PromptPrint.PP_NormalPrint, (DpiScaler.LocalizeText(52986)), True)
                If SessionContext.ConnState.loginInfo.feature > 0 Then
                    .AddItem(CESEnum_PromptPrint.PP_SpecialPrint, (DpiScaler.LocalizeText(52987)), True)
                End If
            End With
            If .Prop.PromptPrint = CESEnum_PromptPrint.PP_NoPrint Then     '不提示打印
                ThirdOptionCheckBox.Checked = False
                NoEditComboBox.Enabled = False
            Else
                ThirdOptionCheckBox.Checked = True
                Dim iSel As Integer = 0
                Integer.TryParse(CInt(.Prop.PromptPrint), iSel)
                If iSel <= (NoEditComboBox.Items.Count - 1) Then
                    ' SelectedIndex is taken straight from the enum value, so each enum value must
                    ' equal its item's position: PP_NoPrint at 0, then normal, then special.
                    ' PP_SpecialPrint is only added when feature > 0, so the range check above can
                    ' leave nothing selected.
                    NoEditComboBox.SelectedIndex = .Prop.PromptPrint
                End If
            End If
            SecondOptionCheckBox.Checked = .Prop.NoSaveNoPrint
            ToggleCheckBox08.Checked = .Prop.LocalUnprotect

            ToggleCheckBox21.Checked = _templateProps.NoPromptAfterSave
            TwelfthOptionCheckBox.Checked = .Prop.UseWfPrintRead   '降维打印
            '最多打印次数
            SecondCountSpinner.Value = .Prop.PrintTimes


            ToggleCheckBox16.Checked = .Prop.WebFillable
            ToggleCheckBox15.Checked = .Prop.CanDownload
            SeventeenthOptionCheckBox.Checked = .MbEnable
            ' An empty condition text means the option is off and its edit controls are disabled.
            ' The two blocks below follow the same rule.
            If .LockExpText = "" Then
                ToggleCheckBox17.Checked = False
                ActionButton02.Enabled = False
                FirstNotesBox.Enabled = False
            Else
                ToggleCheckBox17.Checked = True
                ActionButton02.Enabled = True
                FirstNotesBox.Enabled = True
            End If

            If .LockDeleteExpText = "" Then
                FirstOptionCheckBox.Checked = False
                VirtualButton.Enabled = False
                SecondNotesBox.Enabled = False
            Else
                FirstOptionCheckBox.Checked = True
                VirtualButton.Enabled = True
                SecondNotesBox.Enabled = True
            End If

            If .HidExpText = "" Then
                FourteenthOptionCheckBox.Checked = False
                SecondActionButton.Enabled = False
                ThirdNotesBox.Enabled = False
            Else
                FourteenthOptionCheckBox.Checked = True
                SecondActionButton.Enabled = True
                ThirdNotesBox.Enabled = True
            End If
            Call RenderUrmDesc(_template.HidExpText, _template.HidJoinCond, _template.HidDts)

            RefreshLockDescs(-1)
            '索引模式
            If .IndexType = 0 Then
                ChoiceRadioButton05.Checked = True
            Else
                ChoiceRadioButton04.Checked = True
            End If
            SecondaryNoteTextBox.Text = .IndexDesc
            ' The index description is editable only for IndexType 1.
            SecondaryNoteTextBox.Enabled = (.IndexType = 1)

            LoadSysVarNodes()
            LoadRtTableNodes()
            InitFillCycleList()

            ' Only values 1 to 3 check a radio. Any other value leaves the group unchecked.
            Select Case .Prop.RepType
                Case 1 ''最新版为变更次数
                    ChoiceRadioButton08.Checked = True
                Case 2 ''最新版为整数版本
                    ChoiceRadioButton07.Checked = True
                Case 3 '原来的'最新版为浮点版本
                    ChoiceRadioButton06.Checked = True
                Case Else

            End Select
            Select Case .Prop.CycleType
                Case 0 ''单次模板
                    ChoiceRadioButton10.Checked = True
                Case 1 ''多次模板
                    ChoiceRadioButton09.Checked = True
            End Select

            LoadPropertiesToControls()

        End With
    End Sub

    Private Sub SaveButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrimaryButton.Click

        If Not ValidateInput() Then
            Exit Sub
        End If

        ' Copied whether or not ToggleCheckBox05 is checked. Validation only requires it to be
        ' non-empty when the box is checked.
        _templateProps.ProtectPwd = NoteTextBox.Text   ''隐藏密码
        With _template
            If .QryOnly Then
                ' For query-only templates, a checked lock, delete-lock or hide box clears that
                ' stored condition before saving.
                If ToggleCheckBox17.Checked Then
                    .IfLockByExp = False
                    .LockDts = ""
                    .LockJoinCond = ""
                    .LockExpText = ""
                End If
                If FirstOptionCheckBox.Checked Then
                    .IfLockDeleteByExp = False
                    .LockDeleteDts = ""
                    .LockDeleteJoinCond = ""
                    .LockDeleteExpText = ""
                End If
                If FourteenthOptionCheckBox.Checked Then
                    .IfHidByExp = False
                    .HidDts = ""
                    .HidJoinCond = ""
                    .HidExpText = ""
                End If
            End If

            .Prop.PrintTimes = SecondCountSpinner.Value

            '显示缩略图
            .Prop.ThumbShowInGrid = NineteenthOptionCheckBox.Enabled AndAlso NineteenthOptionCheckBox.Checked
            .Prop.MouseEnterShowPic = FifthPlainCheckBox.Enabled AndAlso FifthPlainCheckBox.Checked

            .RtNo = SecondaryFilteredTextBox.Text
            .RtName = FilteredTextBox.Text
            .LogoPath = Me._imagePath
            ' Only an empty class text changes the class fields. Any other text leaves ClassName
            ' and ClassId as loaded.
            If Len(PrimaryTextBox.Text) = 0 Then   '清除空格后仍然无值，则按无分类
                .ClassFullName = ""
                .ClassName = ""
                .ClassId = 0
            End If

            ' Uses the stored ProtectType, not the radio buttons. With no protection, the formula
            ' and format flags are forced off whatever the checkboxes show.
            If .Prop.ProtectType = CESEnum_ProtectType.PT_None Then
                .Prop.LockFormula = False
                .Prop.CalculationFormula = False
                .Prop.CalculationFormulaUpd = False
                .Prop.SetFormat = False
            End If
            Dim m_BindCol As String
            If ToggleCheckBox20.Checked Then
                m_BindCol = ""
                .IsCaxForm = True
                ' Walks indexes Count - 1 down to 1 and never reads index 0, matching the load
                ' loop. The list is built in that order.
                For i As Integer = _bindDocTypeGroup.Controls.Count - 1 To 1 Step -1
                    If CType(_bindDocTypeGroup.Controls(i), CheckBox).Checked Then
                        m_BindCol += "," & CStr(_bindDocTypeGroup.Controls(i).TabIndex + 1)
                    End If
                Next i
                If m_BindCol.Length > 0 Then
                    ' Drops the leading comma. With TabIndex 0 and 2 checked, ",3,1" becomes
                    ' "3,1". No box checked gives "".
                    m_BindCol = m_BindCol.Substring(1)
                End If
                _caxProperties.BindDocType = m_BindCol
                ' If more than one radio reads as checked, the lowest index wins because it is
                ' visited last.
                For i As Integer = _docMatchGroup.Controls.Count - 1 To 0 Step -1
                    If CType(_docMatchGroup.Controls(i), RadioButton).Checked Then
                        _caxProperties.DocMatch = _docMatchGroup.Controls(i).TabIndex
                    End If
                Next i

            Else
                .IsCaxForm = False
                _caxProperties.BindDocType = ""
                _caxProperties.DocMatch = 0
                _caxProperties.Op = 0
            End If
            .IndexType = IIf(ChoiceRadioButton05.Checked, 0, 1)
            .IndexDesc = SecondaryNoteTextBox.Text
            .IndexSpec = ResolveIndexSpec()

        End With
        ' The ACL and the remaining properties must be copied into _template before UpdateProp_CS
        ' sends it.
        RebuildAcl()
        SavePropertiesFromControls()

        ' On failure the dialog stays open, and the edits already copied into _template are kept.
        If Not _templateRepo.UpdateProp_CS(_template, True, True) Then
            ErrorControl.EchoError(_templateRepo.ErrNumber, _templateRepo.ErrDescription, "", True, 0)
            Exit Sub
        End If
        ' Set only after a successful update, to the saved name.
        _currentTemplateCode = _template.RtName
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LoadPropertiesToControls()

        Select Case _template.Prop.ExportFileType
            Case CESEnum_ExportFileType.EXT_2FileType
                SeventhOptionCheckBox.Checked = True
                SixthOptionCheckBox.Checked = True

            Case CESEnum_ExportFileType.EXT_WordOnly
                SeventhOptionCheckBox.Checked = True
                SixthOptionCheckBox.Checked = False

            Case CESEnum_ExportFileType.EXT_ExcellOnly
                SixthOptionCheckBox.Checked = True
                SeventhOptionCheckBox.Checked = False
        End Select

        ' InheritNFS wins over SaveFileInNFS. ThirdChoiceRadio means both are off, and saving then
        ' writes both as False.
        If _template.Prop.InheritNFS Then
            SecondChoiceRadio.Checked = True
        ElseIf _template.Prop.SaveFileInNFS Then
            FirstChoiceRadio.Checked = True
        Else
            ThirdChoiceRadio.Checked = True
        End If

        '帐套外发是否加保护
        FirstPlainCheckBox.Checked = _templateProps.ProtectOnExport
        SecondPlainCheckBox.Checked = _templateProps.ProtectOnExportChg
        '外发是否保留权限控制锚点
        ThirdPlainCheckBox.Checked = _templateProps.AllowSysCol
        '合并主配单
        FifteenthOptionCheckBox.Checked = Not _templateProps.MergeLink
        '自定义菜单是否可用
        TwentiethOptionCheckBox.Checked = _templateProps.ForbiddenCopyNew
        If _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.NoneMark Then
            SixthChoiceRadio.Checked = True
        ElseIf _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.UserMark Then
            FourthChoiceRadio.Checked = True
        ElseIf _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.CtlMark Then
            FifthChoiceRadio.Checked = True
        End If
        ' Called after the watermark radios are set, so the handler runs against the loaded
        ' choice.
        OnPerRoleRadioChanged(FourthChoiceRadio, New System.EventArgs())
        '导出EXCEL是否启用
        FourthPlainCheckBox.Checked = _templateProps.ExportSysCol
        EighteenthOptionCheckBox.Checked = _templateProps.EnableShareDoc
        ' Saving ANDs LockSyncData with EnableShareDoc, so the sub-option is only kept while
        ' sharing is on.
        SixthPlainCheckBox.Enabled = EighteenthOptionCheckBox.Checked
        SixthPlainCheckBox.Checked = _templateProps.LockSyncData
        EighthPlainCheckBox.Checked = _template.Prop.RelDocSelfDel
        SeventhPlainCheckBox.Checked = _template.Prop.RelDocAdminDel

    End Sub

    Private Sub SavePropertiesFromControls()
        ' With neither export box checked, ExportFileType keeps its previous value.
        If SeventhOptionCheckBox.Checked AndAlso SixthOptionCheckBox.Checked Then
            _template.Prop.ExportFileType = CESEnum_ExportFileType.EXT_2FileType
        ElseIf SeventhOptionCheckBox.Checked Then
            _template.Prop.ExportFileType = CESEnum_ExportFileType.EXT_WordOnly
        ElseIf SixthOptionCheckBox.Checked Then
            _template.Prop.ExportFileType = CESEnum_ExportFileType.EXT_ExcellOnly
        End If
        _template.Prop.InheritNFS = SecondChoiceRadio.Checked
        _template.Prop.SaveFileInNFS = FirstChoiceRadio.Checked

        _template.Prop.ProtectOnExport = FirstPlainCheckBox.Checked
        _template.Prop.ProtectOnExportChg = SecondPlainCheckBox.Checked
        _template.Prop.AllowSysCol = ThirdPlainCheckBox.Checked
        _template.Prop.MergeLink = Not FifteenthOptionCheckBox.Checked
        _template.Prop.ForbiddenCopyNew = TwentiethOptionCheckBox.Checked
        ' With no watermark radio checked, the stored type is left unchanged.
        If SixthChoiceRadio.Checked Then
            _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.NoneMark
        ElseIf FourthChoiceRadio.Checked Then
            _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.UserMark
        ElseIf FifthChoiceRadio.Checked Then
            _template.Prop.WaterMarkingUseType = CESEnum_WaterMarkingUseType.CtlMark
        End If
        _template.Prop.ExportSysCol = FourthPlainCheckBox.Checked
        _template.Prop.EnableShareDoc = EighteenthOptionCheckBox.Checked
        _template.Prop.LockSyncData = EighteenthOptionCheckBox.Checked AndAlso SixthPlainCheckBox.Checked

        _template.Prop.RelDocSelfDel = EighthPlainCheckBox.Checked
        _template.Prop.RelDocAdminDel = SeventhPlainCheckBox.Checked


        _template.Prop.PasteKeepFormula = NinthPlainCheckBox.Checked
        _template.Prop.ShowRelDocMark = TenthPlainCheckBox.Checked
    End Sub

    Private Sub CancelButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondaryButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function ValidateInput() As Boolean
        Dim mArr1 As String()
        Dim mArr2 As String()
        Dim intRow As Integer
        Dim intCol As Integer
        Dim v1 As String
        Dim v2 As String

        Dim blnRt As Boolean = False
        ' ProtectType is never set from the radio buttons here. ChoiceRadioButton01 passes only if
        ' the stored value is already PT_SomeSheet.
        If ChoiceRadioButton01.Checked AndAlso _template.Prop.ProtectType <> CESEnum_ProtectType.PT_SomeSheet Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R58304", "请设置模板保护的工作表"), True)
            Return blnRt
        End If

        ' The cleaned text is written back to the boxes, so the saved number and name are the
        ' cleaned values.
        SecondaryFilteredTextBox.Text = PubFunc.ClearSpecChar(SecondaryFilteredTextBox.Text)
        FilteredTextBox.Text = PubFunc.ClearSpecChar(FilteredTextBox.Text)
        If SecondaryFilteredTextBox.Text = "" OrElse FilteredTextBox.Text = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52900), True)
            MainTabControl.SelectedTab = MainTabControl.TabPages(0)
            Return blnRt
        End If
        ' At most 50 characters pass this check.
        If SecondaryFilteredTextBox.Text.Length > 50 Then
            ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R56030", "模板编号的长度不应大于 @ 个字符。"), 50))
            Return blnRt
        ElseIf FilteredTextBox.Text.Length > 50 Then
            ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R56030", "模板名称的长度不应大于 @ 个字符。"), 50))
            Return blnRt
        End If

        If ThirdOptionCheckBox.Checked AndAlso Trim(NoEditComboBox.Text) = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52988), True)
            MainTabControl.SelectedTab = _promptPrintTab
            Return blnRt
        End If

        Dim strAllowDup As String = ""

        ' On failure, IsUnique fills strAllowDup with the message that is shown.
        If Not _templateRepo.IsUnique(_template, FilteredTextBox.Text, SecondaryFilteredTextBox.Text, strAllowDup) Then
            ErrorControl.EchoMsg(strAllowDup, True)
            Return blnRt
        ElseIf DataGrid.Rows.Count = 0 Then
            ' Answering Yes returns True at once. The password, condition, role-overlap and
            ' file-type checks below are then not run.
            If ErrorControl.EchoMsg(DpiScaler.LocalizeText("R59123", "未添加可以填报、查阅本模板的角色，任何人都不能使用本模板。是否保存？"), MessageBoxButtons.YesNo, DpiScaler.LocalizeText(14)).Equals(System.Windows.Forms.DialogResult.Yes) Then
                Return True
            Else
                Me.MainTabControl.SelectedTab = _roleTab
                Me.OctonaryButton.Focus()
                Return blnRt
            End If

        ElseIf ToggleCheckBox05.Checked AndAlso NoteTextBox.Text = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52901), True)
            Return blnRt
        ElseIf ToggleCheckBox17.Checked AndAlso _template.LockExpText = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52902), True)
            MainTabControl.SelectedTab = _lockExpTab
            Return blnRt
        ElseIf FirstOptionCheckBox.Checked AndAlso _template.LockDeleteExpText = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(52902), True)
            MainTabControl.SelectedTab = _lockExpTab
            Return blnRt
        ElseIf FourteenthOptionCheckBox.Checked AndAlso _template.HidExpText = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R48852", "您既然选择了要按条件隐藏，就请输入隐藏条件。"), True)
            MainTabControl.SelectedTab = NotesTab
            Return blnRt
        End If

        '检查重复性
        v1 = ""
        v2 = ""
        ' Each row's column 2 is compared with every earlier row. A match whose column 5 lists
        ' overlap is rejected. Rows ("A", "u1,u2") and ("A", "u2") share u2 and fail. Option
        ' Compare Text makes the match case-insensitive.
        For intRow = 0 To DataGrid.Rows.Count - 1
            If v1 <> "" Then
                mArr1 = Split(v1, "|", , CompareMethod.Text)
                mArr2 = Split(v2, "|", , CompareMethod.Text)   '分解成单个的名字
                For intCol = 0 To UBound(mArr1)
                    If mArr1(intCol) = DataGrid.Text(intRow, 2) And Not Me.AreListsDisjoint(mArr2(intCol), DataGrid.Text(intRow, 5)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText(52993), True)
                        Me.OctonaryButton.Focus()
                        Return blnRt
                    End If
                Next intCol
                ' Earlier values are kept "|"-joined in parallel, so mArr1(n) and mArr2(n) stay
                ' aligned only while no cell contains "|".
                v1 = v1 & "|" & DataGrid.Text(intRow, 2)
                v2 = v2 & "|" & DataGrid.Text(intRow, 5) '将该角色的用户群加入到已知角色的用户群中
            Else
                '放入名字
                v1 = DataGrid.Text(intRow, 2)
                v2 = DataGrid.Text(intRow, 5)
            End If
        Next intRow

        If Not ValidateFileTypes() Then
            Me.MainTabControl.SelectedTab = DetailsTab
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

        ' The localized "everyone" text is mapped to "". Two "everyone" lists, or two identical
        ' lists, count as overlapping.
        If strUser = DpiScaler.LocalizeText(52977) Then ''全体人员
            strUser = "" ''放在下面处理
        End If
        If strGrp = DpiScaler.LocalizeText(52977) Then ''全体人员
            strGrp = "" ''放在下面处理
        End If



        If strUser = strGrp Then  '都是全体用户
            blnAns = False
        Else
            ' Splitting "" gives one empty item. An "everyone" list against a named list therefore
            ' counts as disjoint unless that list has an empty entry.
            mUser = Split(strUser, ",", , CompareMethod.Text)
            mGroup = Split(strGrp, ",", , CompareMethod.Text)   '分解成单个的名字
            For intRowId = 0 To UBound(mUser)
                For intColId = 0 To UBound(mGroup)
                    ' Comparison is case-insensitive through Option Compare Text. Any shared entry
                    ' means overlap, whatever kind of name it is.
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

    Private Function ResolveIndexSpec() As String
        '将用户在界面框中输入的网页区域的内容，其中的表单域的名字，替换成不含前导、后缀的标识
        Dim strAns As String = SecondaryNoteTextBox.Text   '网页区域的表达式。若用户改变表单的域名，则不会同步到本表达式
        Dim strKey As String

        If Len(strAns) > 0 And _fieldDisplayNames.Count > 0 Then
            For Each strKey In _fieldDisplayNames.Keys
                ' Each "<value>" in the text becomes "<key>". If the map holds F1 -> Amount,
                ' "<Amount>" becomes "<F1>". Later edits to a field's name are not reflected in
                ' stored text.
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
