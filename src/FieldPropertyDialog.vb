' Presents a modal dialog for editing the properties of one table field. The caller uses
' ShowFieldDialog to hand over the field, its table, the whole table collection and a starting tab
' page. The Load handler then fills the combo boxes from the data domains, the tables and the
' fingerprint template tables before copying the field's current values into the controls. On OK,
' ValidForm checks the input, the control values are written straight onto the field object, the
' property bindings are rebuilt from the grid, FieldStore.SaveTabFld persists the field, and a
' picture-to-link data conversion may be offered. Option Compare Text makes every string = and <>
' below case-insensitive, including the name comparisons and the ItemData = "0" test.
Option Compare Text

Imports ObtaTor
Imports ObtaTor.ErrorControl
Imports ObtaTor.PubFunc
Imports ObtaTor.CesControl
Imports ControlLibrary

''' <summary>
''' The dialog keeps its state in private fields: the edited field, the loaded domains, the
''' connected field repository and a backup of the fingerprint tab page. Event handlers show or hide
''' tab pages and enable dependent controls as the choices change.
''' </summary>
Friend Class FieldPropertyDialog

    ''' <summary>
    ''' ByRef lets the caller's variable receive _fld on OK. Nothing in this class reassigns _fld,
    ''' so what comes back is the object the caller passed in, already edited in place by
    ''' cmdOk_Click. All four fields must be set before ShowDialog, because the Load handler reads
    ''' them.
    ''' </summary>
    Public Function ShowFieldDialog(ByRef fld As ESRtField, ByVal tab As ESRtTable, ByVal tabs As ESRtTables, ByVal pageIndex As Integer) As DialogResult
        _fld = fld
        _tab = tab
        _rtTabs = tabs
        _pageIndex = pageIndex

        ' This call blocks until the form closes. DialogResult becomes OK only after cmdOk_Click
        ' has saved successfully; Cancel, closing the window or a failed save return anything
        ' else.
        Dim r As DialogResult = Me.ShowDialog()
        If r = Windows.Forms.DialogResult.OK Then
            fld = _fld
        End If
        Return r
    End Function


    ''' <summary>
    ''' Set by cmdOk_Click by comparing the stored DataRng with the text box before overwriting it.
    ''' The caller can read it after the dialog closes.
    ''' </summary>
    Public _dataRangeChanged As Boolean

    ''' <summary>
    ''' This is the field being edited. Every Init routine reads from it, and cmdOk_Click writes the
    ''' edited values onto it before saving.
    ''' </summary>
    Private _fld As ESRtField
    Private _tab As ESRtTable
    ''' <summary>
    ''' The tab page to select on Load. It is applied before InitDataDefine removes the fingerprint
    ''' and property-binding pages.
    ''' </summary>
    Private _pageIndex As Integer

    ''' <summary>
    ''' Set to True in cmdOk_Click when the field name changes. Nothing in this class sets it back
    ''' to False.
    ''' </summary>
    Public _nameChanged As Boolean

    ''' <summary>
    ''' Holds all tables. InitTabsCbo lists their string fields, and SaveTabFld receives this
    ''' collection along with the field.
    ''' </summary>
    Private _rtTabs As ESRtTables

    ''' <summary>
    ''' Replaced in Load by TemplateService.GetDataDomains before any lookup. The lookups use the
    ''' data type name shown in cboDataType.
    ''' </summary>
    Private _dtDomains As New ESDataDomains

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Closes without touching _fld, so ShowFieldDialog returns Cancel and leaves the caller's
    ''' field unchanged by this dialog.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when control reaches the final Return. Each Exit Function returns the
    ''' Boolean default, False. The checks run in order: name, alias, then the fingerprint source
    ''' selections. The first failure shows a message, switches to the page holding the control (0
    ''' for name, 1 for alias, 2 for fingerprint) and focuses it.
    ''' </summary>
    Private Function ValidForm() As Boolean
        '检查用户输入的相关信息

        Dim ErrMsg As String
        Dim strName As String

        '检查数据项名称
        strName = ClearSpecChar(txtFldName.Text)
        ' The cleaned name is written back to the text box so that cmdOk_Click later compares and
        ' stores the same cleaned value.
        txtFldName.Text = strName

        If strName = "" Then
            EchoMsg(DpiScaler.LocalizeText("R35757")) '数据项名称不能为空!
            tabs.SelectedIndex = 0
            txtFldName.Focus()
            Exit Function
        Else
            '检查数据项名称是否有效
            If strName <> _fld.Name Then
                ' The name is validated and checked for uniqueness only when it differs from the
                ' current name. Because comparison is case-insensitive, changing only the letter
                ' case skips both checks.
                ErrMsg = ""

                If Not NameValidator.ValidateObjectName(strName, ErrMsg) Then '检查数据项名称是否有效
                    EchoMsg(ErrMsg)
                    tabs.SelectedIndex = 0

                    txtFldName.Focus()
                    Exit Function
                Else
                    '检查数据项名称在本表中是否唯一
                    If Not _fldrepo.CheckUnique(_fld, strName) Then

                        ' CheckUnique returning False has two causes. A nonzero ErrNumber means
                        ' the lookup itself failed, which is reported without switching the page.
                        ' Otherwise the name is a duplicate in this table.
                        If _fldrepo.ErrNumber <> 0 Then
                            EchoMsg(_fldrepo.ErrDescription)
                            Exit Function
                        Else '相同的名字
                            tabs.SelectedIndex = 0
                            txtFldName.Focus()
                            EchoMsg(ErrorControl.ErrMsg(25673, strName, _tab.Name)) '[数据项%s]在表[%s]中已经存在!
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If


        ErrMsg = ""
        ' The alias is cleaned and written back before it is checked. An empty alias is accepted
        ' and skips validation entirely.
        txtAlias.Text = ClearSpecChar(txtAlias.Text)

        If txtAlias.Text = "" Then
            '显示别名可以为空
        Else
            '检查数据项的显示别名是否有效
            If _fld.Alias <> txtAlias.Text Then
                If Not NameValidator.ValidateObjectName(txtAlias.Text, ErrMsg) Then '检查数据项的中文名称是否有效
                    EchoMsg(ErrMsg)
                    tabs.SelectedIndex = 1
                    txtAlias.Focus()
                    Exit Function
                Else
                    '检查数据项的中文名称在本表中是否唯一
                    If Not _fldrepo.CheckUnique(_fld, txtAlias.Text) Then

                        ' Alias uniqueness uses the same CheckUnique call as the name, passing the
                        ' alias text, with the same split between a lookup error and a duplicate.
                        If _fldrepo.ErrNumber <> 0 Then
                            EchoMsg(_fldrepo.ErrDescription)
                            Exit Function
                        Else '相同的名字
                            tabs.SelectedIndex = 1
                            txtAlias.Focus()
                            EchoMsg(ErrorControl.ErrMsg(25674, txtAlias.Text, _tab.Name)) '%s'[%s]在同一个表中已经存在!
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If

        ' ItemData Is Nothing means no entry is selected. With template source 0, the source field
        ' and meaning combos are required only when scope rboRep is chosen. With source 1, all
        ' three combos are required.
        If FpSource0Radio.Checked Then
            If rboRep.Checked Then
                If cboRtfld.ItemData Is Nothing Then
                    EchoMsg(DpiScaler.LocalizeText("R29414")) '请选择来源字段：
                    tabs.SelectedIndex = 2
                    cboRtfld.Focus()
                    Return False
                End If

                If cboFldMean.ItemData Is Nothing Then
                    EchoMsg(DpiScaler.LocalizeText("R29415")) '请选择代表：
                    tabs.SelectedIndex = 2
                    cboFldMean.Focus()
                    Return False
                End If
            End If
        ElseIf FpSource1Radio.Checked Then
            If FpTmpTableCombo.ItemData Is Nothing Then
                EchoMsg(DpiScaler.LocalizeText("R29424")) '请选择指纹模板来源数据表：
                tabs.SelectedIndex = 2
                FpTmpTableCombo.Focus()
                Return False
            End If

            If FpTmpFldCombo.ItemData Is Nothing Then
                EchoMsg(DpiScaler.LocalizeText("R29425")) '请选择来源字段：
                tabs.SelectedIndex = 2
                FpTmpFldCombo.Focus()
                Return False
            End If

            If ShowFldCombo.ItemData Is Nothing Then
                EchoMsg(DpiScaler.LocalizeText("R29426")) '请选择字段内容：
                tabs.SelectedIndex = 2
                ShowFldCombo.Focus()
                Return False
            End If
        End If


        Return True
    End Function

    '保存用户输入的数据项到数据库中
    '如果保存成功，则返回 True
    '如果保存失败，则为 False
    '当保存失败时，显示错误信息
    Dim _fldrepo As New ESRtFieldRepo

    ''' <summary>
    ''' On Error GoTo SaveErr sends every runtime error here to the handler at the end, including
    ''' the Err.Raise after a failed save. The handler shows the error and leaves the dialog open
    ''' with DialogResult unset. Values already copied onto _fld stay on the object.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        On Error GoTo SaveErr


        If Not ValidForm() Then Exit Sub

        ' The encryption warning appears only when the box is checked and the field's
        ' DataEncrypt_0 is False. Any answer other than Yes exits before anything is written to
        ' _fld.
        If chkDataEncrypt.Checked AndAlso Not _fld.DataEncrypt_0 Then

            Dim errinfo As String = DpiScaler.LocalizeText("R29479", "字段 @ 勾选了加密存储，请预留3倍长度以存储密文。并且加密后将只能用于工作台查询条件，其他条件将不再支持，是否继续？")
            If Not EchoMsg(GetErrMsg(errinfo, txtFldName.Text), QuestionStyle(), DpiScaler.LocalizeText(CStr(14))).Equals(Windows.Forms.DialogResult.Yes) Then
                Exit Sub
            End If
        End If

        Dim strLog As String
        Dim OldName As String

        Dim fs As New ESRtFields
        Dim ESUtil As FieldStore


        strLog = ""
        With _fld
            OldName = .Name

            '如果需要采集指纹字段已经有标准无法设置为需要采集指纹
            If (chkInputFinger.Checked Or _dtDomains.Item(cboDataType.Text).BaseType = CESEnum_BaseType.cplBINARY) And _fld.StdId > 0 Then
                ' This applies when fingerprint input is checked, or when the selected domain has
                ' binary base type, and the field already has a standard (StdId > 0). The user
                ' must agree to RemoveStds, which runs before the other edits. Declining, or a
                ' failed removal, exits before the field is modified.
                If MsgBox(DpiScaler.LocalizeText("R29416"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, DpiScaler.LocalizeText(CStr(14))) = vbYes Then '已经设置了标准，无法设置为需要指纹采集，是否取消标准设置？
                    If Not _fldrepo.RemoveStds(_fld) Then
                        EchoError(_fldrepo.ErrNumber, _fldrepo.ErrDescription, "", True, 0)
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            End If

            ' The log text takes the form table.old:new. For example, table T with field A renamed
            ' to B gives "T.A:B".
            If OldName <> txtFldName.Text Then
                '如果用户改了数据项名称, 给出日志信息
                AppItemToList(_tab.Name & "." & OldName & ":" & txtFldName.Text, strLog, ",", False)

                .Name = txtFldName.Text

                '非链接表的,realname与DB字段名保持一致
                If Not _tab.InLinkServer Then .RealName = .Name

                ' For tables that are not on a linked server, RealName has just been set to follow
                ' the new name.
                _nameChanged = True
            End If

            Dim t As String

            ' For linked-server tables the data type combo is disabled and is not read. Otherwise
            ' the type is copied only when it changed, and base type, inner type and length L are
            ' reset from the chosen domain, so a type change replaces the previous length.
            If Not _tab.InLinkServer Then
                t = cboDataType.Text
                If .DataType <> t Then
                    .DataType = t
                    .BaseType = _dtDomains.Item(t).BaseType
                    .InnerType = _dtDomains.Item(t).InnerType
                    .L = _dtDomains.Item(t).DataLen
                End If
            End If

            ' This must be evaluated before DataRng is overwritten on the next line, otherwise it
            ' would always compare equal.
            _dataRangeChanged = .DataRng <> txtDataRng.Text
            .DataRng = txtDataRng.Text
            .NotNull = chkNotNull.Checked
            .Locked = chkLocked.Checked
            .Hidden = chkHidden.Checked
            .IsFindFld = chkIsFindFld.Checked
            .NoClear = chkNoClear.Checked
            .IsMerge = chkIsMerge.Checked
            .FldSpecial = chkSpecial.Checked
            .DateAutoPopup = chkDateAutoPopup.Checked
            ' Encryption flags are stored as 1 or 0. A checkbox that is checked but disabled saves
            ' 0.
            .DataEncrypt = If(chkDataEncrypt.Enabled AndAlso chkDataEncrypt.Checked, 1, 0)
            .DataDecrypt = If(chkDataDecrypt.Enabled AndAlso chkDataDecrypt.Checked, 1, 0)
            .Alias = ClearSpecChar(txtAlias.Text)
            .Prompt = txtPrompt.Text
            .FillPrompt = txtFillPrompt.Text

            .InputFingerPrint = chkInputFinger.Checked

            If chkInputFinger.Checked Then
                ' FpTmpSource is 0 when the first source radio is chosen and 1 otherwise.
                .FpTmpSource = IIf(FpSource0Radio.Checked, 0, 1)
                If FpSource0Radio.Checked Then


                    ' cboContentType carries the codes 0, 1 and 2 added in InitFingerPrintDefine.
                    ' Only code 2 keeps the success text, which matches
                    ' CboContentType_SelectedIndexChanged enabling txtSuccContent only for 2.
                    .RtnTypeOnFpMatched = CInt(cboContentType.ItemData)
                    If cboContentType.ItemData = 2 Then
                        '返回对应的数据项
                        .RtnOnFpMatched = Trim(txtSuccContent.Text)
                    Else
                        .RtnOnFpMatched = ""
                    End If

                    .RtnOnFpMatchFail = Trim(txtFailContent.Text)

                    ' The four radios map to scopes 0 to 3. If none is checked, ScopeOfFpMatch
                    ' keeps its previous value. The source field id and meaning code are kept only
                    ' for scope 3 and are zeroed otherwise.
                    If Me.rboLogin.Checked Then
                        .ScopeOfFpMatch = 0
                    End If

                    If Me.rboAll.Checked Then
                        .ScopeOfFpMatch = 1
                    End If

                    If Me.rboDealWith.Checked Then
                        .ScopeOfFpMatch = 2
                    End If

                    If Me.rboRep.Checked Then
                        .ScopeOfFpMatch = 3
                    End If
                    If .ScopeOfFpMatch = 3 Then
                        .RtfIdForFpMatch = CInt(cboRtfld.ItemData)
                        .FldMeanForFpMatch = CInt(cboFldMean.ItemData)
                    Else
                        .RtfIdForFpMatch = 0
                        .FldMeanForFpMatch = 0
                    End If

                ElseIf FpSource1Radio.Checked Then
                    '从指定字段获取指纹模板
                    .FpTmpTable = CInt(FpTmpTableCombo.ItemData)
                    ' Each combo's ItemData is the Id given to AddItem, as filled in by
                    ' FpTmpTableCombo_SelectedIndexChanged.
                    .FpTmpFldId = CInt(FpTmpFldCombo.ItemData)
                    .ShowFld = CInt(ShowFldCombo.ItemData)

                    ' Item "0" is the extra entry appended last to ShowFldCombo. Only that choice
                    ' keeps the success text typed in SuccShowBox.
                    If ShowFldCombo.ItemData = 0 Then
                        '返回对应的数据项
                        .RtnOnFpMatched = Trim(SuccShowBox.Text)
                    Else
                        .RtnOnFpMatched = ""
                    End If

                    .RtnOnFpMatchFail = Trim(FailShowBox.Text)
                End If

            Else
                ' With fingerprint input off, every fingerprint setting is cleared to 0 or an
                ' empty string, so no earlier configuration is saved with the field.
                .RtnTypeOnFpMatched = 0
                .RtnOnFpMatched = ""
                .RtnOnFpMatchFail = ""

                .ScopeOfFpMatch = 0
                .RtfIdForFpMatch = 0
                .FldMeanForFpMatch = 0
                .FpTmpSource = 0

                .FpTmpTable = 0
                .FpTmpFldId = 0
                .ShowFld = 0

            End If
        End With

        '保存之前清除现有绑定关系
        _fld.PropBinds.Clear()

        ' PropBinds was cleared just above, so the grid becomes the only source of bindings, and
        ' an unchecked box saves none. A row is kept only when its column 5 holds a target field
        ' name. Column 4 holds that field's id and column 1 the binding type, as written by
        ' OkHandler and InitPropBind.
        If chkPropBind.Checked Then
            For i As Integer = 0 To grdBind.Rows.Count - 1
                Dim tmpstr As String
                Dim tmpbind As ESRtFldPropBind
                tmpstr = grdBind.GetText(i, 5)
                If Not String.IsNullOrEmpty(tmpstr) Then
                    tmpbind = New ESRtFldPropBind

                    tmpbind.BindRtfId = grdBind.GetText(i, 4)
                    tmpbind.Type = grdBind.GetText(i, 1)
                    tmpbind.BindRtfName = grdBind.GetText(i, 5)

                    _fld.PropBinds.Add(tmpbind)
                End If
            Next
        End If

        ' A separate FieldStore connection is opened for each save, using the session connection
        ' state.
        ESUtil = New FieldStore
        ESUtil.Connect(SessionContext.ConnState, "", "")

        ' The waiting indicator must be closed on both paths. EndWaiting is called before
        ' Err.Raise because the SaveErr handler does not close it.
        ShowWaiting(DpiScaler.LocalizeText("50293", "正在执行, 请稍后..."), 0, True, 3000)

        If Not ESUtil.SaveTabFld(_rtTabs, _fld) Then
            EndWaiting()
            ' Err.Raise jumps to SaveErr with the store's error number and description, so the
            ' dialog stays open.
            Err.Raise(ESUtil.ErrNumber, , ESUtil.ErrDescription)
        End If
        EndWaiting()

        ' This runs only after a successful save. For a file field whose special base type is
        ' picture files, and only when the table already holds picture data, the user is offered
        ' the irreversible conversion.
        If _fld.BaseType = CESEnum_BaseType.cplFILE AndAlso _fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBasePICFiles Then

            Dim hasData As Boolean = False
            hasData = SessionContext.Esm.HasPicData(_tab, _fld.Name)
            If hasData Then
                Dim tip As String = DpiScaler.LocalizeText("R29469", "字段 @ 的类型转换为[附件/附件盒子], 是否要进行数据转换(此过程不可逆)?")
                If EchoMsg(GetErrMsg(tip, _fld.Name), QuestionStyle(), DpiScaler.LocalizeText(CStr(14))).Equals(Windows.Forms.DialogResult.Yes) Then
                    ChangePic2Link(_tab, _fld.Name)
                End If
            End If
        End If

        ESUtil = Nothing
        ' Setting DialogResult to OK and closing is what makes ShowFieldDialog return OK to its
        ' caller.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

        Exit Sub
SaveErr:
        EchoError(Err.Number, Err.Description, "save", True, 0)

    End Sub


    '切数据区类型
    Private Sub ChangePic2Link(ByVal tab As ESRtTable, ByVal fldName As String)
        '执行时间可能较长,   加个进度条
        ShowWaiting(DpiScaler.LocalizeText("50293", "正在执行, 请稍后..."), 0, True, 3000)
        ' The callback receives a percentage and appends it to the waiting text. For example, 40
        ' shows the message followed by "[40%]".
        SessionContext.Esm.ChangePic2Link(tab, fldName, Sub(a As Integer)
                                                            Dim progress As String = "[" & CStr(a) & "%]"
                                                            SetWaitingMsg(DpiScaler.LocalizeText("50293", "正在执行, 请稍后...") & progress)
                                                        End Sub)
        EndWaiting()
    End Sub


    ''' <summary>
    ''' The order here matters. _fldrepo must be connected before ValidForm uses it. _dtDomains must
    ''' be loaded before InitDataTypeCbo sets SelectedIndex, which fires
    ''' cboDataType_SelectedIndexChanged and looks the domain up. The combo initializers must run
    ''' before InitDataDefine assigns ItemData from the field. Any error disables OK.
    ''' </summary>
    Private Sub frmDgn_FldProp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load


        On Error GoTo err_

        '如果系统中不支持指纹识别, 当前界面中所有指纹相关控件隐藏

        chkInputFinger.Enabled = SessionContext.Home.UseFingerPrint
        ' This is only the initial state. The data type handler and the feature check below can
        ' disable the checkbox again.
        Me.Text = DpiScaler.LocalizeText("R25651") & " [" & _fld.Name & "]"

        _fldrepo.Connect(SessionContext.ConnState, "", "")

        _dtDomains = TemplateService.GetDataDomains()

        ' The page is selected while all pages are still present. InitDataDefine removes some of
        ' them afterwards.
        tabs.SelectedIndex = _pageIndex
        InitDataTypeCbo()
        '初始化指纹的配置
        InitFingerPrintDefine()
        InitTabsCbo()
        InitFldMeanCbo()
        InitFpTmpTable()
        InitDataDefine()

        '如果数据表的样式为点选模式则禁用同值合并
        If _tab.Style = CESEnum_TabStyle.cplTabStyleList Then
            ' A list-style table always has merge unchecked and disabled, overriding the stored
            ' value, so saving writes False.
            chkIsMerge.Checked = False
            chkIsMerge.Enabled = False
        End If

        '没有指纹模块时隐藏指纹采集的设置

        If SessionContext.ConnState.loginInfo.feature <= 0 Then
            ' Forcing the box off fires chkInputFinger_CheckedChanged, which re-enables the lock,
            ' no-clear and special checkboxes and removes page index 2 when exactly three pages
            ' exist.
            chkInputFinger.Checked = False
            chkInputFinger.Enabled = False
        End If

        Exit Sub

err_:
        ' After a load error the dialog stays open, but OK is disabled so a partly initialized
        ' form cannot be saved.
        Me.cmdOk.Enabled = False
        EchoError(Err.Number, Err.Description, Me.Text, True, 0)

    End Sub


    ''' <summary>
    ''' On a linked server the combo shows only the field's inner type and is disabled. Otherwise
    ''' every domain is listed and the one whose name matches the field's DataType (ignoring case)
    ''' is selected. If no name matches, DefaultIdx stays 0. The loop counts from 1, so each stored
    ''' index is i - 1.
    ''' </summary>
    Private Sub InitDataTypeCbo()
        Dim Enabled As Boolean = True
        Dim DefaultIdx As Integer
        Dim IdIdx As Integer

        If _tab.InLinkServer Then
            cboDataType.AddItem(_fld.InnerType, "", True)
            cboDataType.SelectedIndex = 0
            Enabled = False

        Else

            Dim i As Integer

            Dim ESDomain As ESDataDomain

            For i = 1 To _dtDomains.Count
                ESDomain = _dtDomains.Item(i - 1)
                cboDataType.Items.Add(New CboItem(ESDomain.Name, ESDomain.Id))

                If (ESDomain.Name = _fld.DataType) Then
                    DefaultIdx = i - 1

                    If ESDomain.IsIdentity Then
                        Enabled = False
                    End If
                Else
                    '自定义基本类型标识为标识符
                    If ESDomain.IsIdentity Then
                        IdIdx = i - 1
                    End If
                End If

                ESDomain = Nothing
            Next

            cboDataType.SelectedIndex = DefaultIdx

        End If

        ' When the field's own domain is an identity domain, the type cannot be changed. Otherwise
        ' the identity entry found in the loop is removed from the list. If several identity
        ' domains exist, IdIdx holds the last one.
        If Not Enabled Then
            '如果是标识符, 不可修改
            cboDataType.Enabled = False
        Else
            cboDataType.Items.RemoveAt(IdIdx)
        End If

    End Sub

    ''' <summary>
    ''' Copies the stored field and table values into the controls. It also decides which optional
    ''' tab pages stay visible.
    ''' </summary>
    Private Sub InitDataDefine()
        '初始化内容并限定范围 
        Dim fld As ESRtField

        fld = _fld

        txtDtName.Text = _tab.Name

        txtFldName.Enabled = Not _tab.InLinkServer
        txtFldName.Text = fld.Name

        txtDataRng.Text = fld.DataRng

        txtSheetName.Text = _tab.SheetName

        chkNotNull.Checked = fld.NotNull
        chkLocked.Checked = fld.Locked
        chkHidden.Checked = fld.Hidden
        chkIsFindFld.Checked = fld.IsFindFld

        chkNoClear.Checked = fld.NoClear
        chkIsMerge.Checked = fld.IsMerge

        chkSpecial.Checked = fld.FldSpecial

        chkDateAutoPopup.Checked = fld.DateAutoPopup


        ' Encryption applies only to string and string-block base types. Decrypt is enabled only
        ' when encryption is already stored for the field.
        If fld.BaseType = CESEnum_BaseType.cplSTRING OrElse fld.BaseType = CESEnum_BaseType.cplStringBlock Then
            chkDataEncrypt.Checked = fld.DataEncrypt
            chkDataDecrypt.Checked = fld.DataDecrypt
            chkDataDecrypt.Enabled = fld.DataEncrypt
        Else
            chkDataEncrypt.Enabled = False
            chkDataEncrypt.Checked = False
            chkDataDecrypt.Enabled = False
            chkDataDecrypt.Checked = False
        End If

        txtAlias.Text = fld.Alias
        txtPrompt.Text = fld.Prompt
        txtFillPrompt.Text = fld.FillPrompt

        ' The fingerprint page is kept in _tabPageBak before it may be removed, so that
        ' chkInputFinger_CheckedChanged can insert it again at index 2.
        _tabPageBak = tabs.TabPages(2) '缺省时删掉了指纹录入标签页(如果保留之后没有办法再新加回去了)

        ' Fingerprint settings are loaded only when the field uses fingerprint input and the
        ' system supports it. Otherwise page 2 is removed.
        If _fld.InputFingerPrint And SessionContext.Home.UseFingerPrint Then
            '指定录入的指纹数据格式
            chkInputFinger.Checked = True

            If fld.FpTmpSource = 0 Then
                FpSource0Radio.Checked = True

                Me.cboContentType.ItemData = fld.RtnTypeOnFpMatched
                Me.txtSuccContent.Text = fld.RtnOnFpMatched
                Me.txtFailContent.Text = fld.RtnOnFpMatchFail

                ' Scopes 0 to 3 select the matching radio. Any other value leaves every radio as
                ' it was.
                Select Case fld.ScopeOfFpMatch
                    Case 0
                        Me.rboLogin.Checked = True
                    Case 1
                        Me.rboAll.Checked = True
                    Case 2
                        Me.rboDealWith.Checked = True
                    Case 3
                        Me.rboRep.Checked = True
                End Select
                If fld.ScopeOfFpMatch = 3 Then
                    Me.cboRtfld.ItemData = fld.RtfIdForFpMatch
                    Me.cboFldMean.ItemData = fld.FldMeanForFpMatch
                End If
            ElseIf fld.FpTmpSource = 1 Then
                '从指定字段获取指纹模板
                FpSource1Radio.Checked = True
                ' Setting the table combo first fires FpTmpTableCombo_SelectedIndexChanged, which
                ' fills the field combos that the next two lines select from.
                Me.FpTmpTableCombo.ItemData = fld.FpTmpTable
                Me.FpTmpFldCombo.ItemData = fld.FpTmpFldId
                Me.ShowFldCombo.ItemData = fld.ShowFld
                Me.SuccShowBox.Text = fld.RtnOnFpMatched
                Me.FailShowBox.Text = fld.RtnOnFpMatchFail
            End If
        Else
            chkInputFinger.Checked = False
            tabs.TabPages.Remove(tabs.TabPages(2))
        End If

        ' PropBindTab is always removed first. InitPropBind brings it back by checking chkPropBind
        ' when the field already has bindings.
        tabs.TabPages.Remove(PropBindTab)
        chkPropBind.Enabled = False
        '只有视频、音频等才有属性绑定功能
        If fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBaseLOCVIDEO OrElse _
            fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBaseLOCAUDIO OrElse _
            fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBasePICFiles OrElse _
            fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBaseMAP OrElse _
            fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBaseGeoPoint Then
            chkPropBind.Enabled = True
            InitPropBind()
        End If
        ' Date auto-popup is offered only for date base types, the same rule
        ' cboDataType_SelectedIndexChanged applies.
        chkDateAutoPopup.Enabled = fld.BaseType = CESEnum_BaseType.cplDATE
        fld = Nothing

    End Sub


    ''' <summary>
    ''' Holds the fingerprint page object while it is off the tab control. Without this reference
    ''' the page could not be shown again.
    ''' </summary>
    Private _tabPageBak As TabPage

    Private Sub InitFingerPrintDefine()

        ' The codes 0, 1 and 2 become ItemData. The handler and cmdOk_Click compare them with 2.
        Me.cboContentType.AddItem("0", DpiScaler.LocalizeText("R25697"), True)
        Me.cboContentType.AddItem("1", DpiScaler.LocalizeText("R25698"), True)
        Me.cboContentType.AddItem("2", DpiScaler.LocalizeText("R25699"), True)

        Me.cboContentType.ItemData = 0

    End Sub

    Private Sub InitFldMeanCbo()
        ' These codes 0 to 4 are stored as FldMeanForFpMatch when scope 3 is chosen.
        Me.cboFldMean.AddItem("0", DpiScaler.LocalizeText("R29409"), True)
        Me.cboFldMean.AddItem("1", DpiScaler.LocalizeText("R29410"), True)
        Me.cboFldMean.AddItem("2", DpiScaler.LocalizeText("R29411"), True)
        Me.cboFldMean.AddItem("3", DpiScaler.LocalizeText("R29412"), True)
        Me.cboFldMean.AddItem("4", DpiScaler.LocalizeText("R29413"), True)
    End Sub

    ''' <summary>
    ''' Lists every string-typed field of every table as "Table.Field", keyed by field id. The
    ''' chosen id is saved as RtfIdForFpMatch.
    ''' </summary>
    Private Sub InitTabsCbo()
        Dim i As Integer, j As Integer
        Dim ESRtTab As ESRtTable

        For i = 0 To _rtTabs.Count - 1
            ESRtTab = _rtTabs.Item(i)

            For j = 0 To ESRtTab.Fields.Count - 1
                If ESRtTab.Fields.Item(j).BaseType = CESEnum_BaseType.cplSTRING Then
                    cboRtfld.AddItem(ESRtTab.Fields.Item(j).Id, ESRtTab.Name & "." & ESRtTab.Fields.Item(j).Name, True)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Success text can be edited only for content type 2, the only type for which cmdOk_Click
    ''' keeps it.
    ''' </summary>
    Private Sub CboContentType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboContentType.SelectedIndexChanged
        If Me.cboContentType.ItemData = 2 Then
            Me.txtSuccContent.Enabled = True
        Else
            Me.txtSuccContent.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Turning fingerprint input on forces the lock, no-clear and special boxes off and disables
    ''' them. It also restores the fingerprint page when fewer than three pages remain. Turning it
    ''' off re-enables those boxes but restores only Locked's value, and removes page 2 only when
    ''' exactly three pages exist.
    ''' </summary>
    Private Sub chkInputFinger_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkInputFinger.CheckedChanged
        If chkInputFinger.Checked Then
            chkLocked.Checked = False
            chkLocked.Enabled = False

            chkNoClear.Checked = False
            chkNoClear.Enabled = False

            chkSpecial.Checked = False
            chkSpecial.Enabled = False

            If tabs.TabPages.Count < 3 Then
                tabs.TabPages.Insert(2, _tabPageBak)
            End If

        Else
            chkLocked.Checked = False
            chkLocked.Enabled = True

            chkNoClear.Enabled = True

            chkSpecial.Enabled = True

            If tabs.TabPages.Count = 3 Then
                tabs.TabPages.Remove(tabs.TabPages(2))
            End If

        End If

    End Sub

    ''' <summary>
    ''' The source field and meaning combos can be used only for scope 3, the only scope for which
    ''' ValidForm requires them and cmdOk_Click saves them.
    ''' </summary>
    Private Sub rboRep_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rboRep.CheckedChanged
        If rboRep.Checked = True Then
            Me.cboRtfld.Enabled = True
            Me.cboFldMean.Enabled = True
        Else
            Me.cboRtfld.Enabled = False
            Me.cboFldMean.Enabled = False

        End If
    End Sub

    '选定了一个数据域不是自定义域或者URL时，比对的指纹必须是本系统指纹录入的数据
    Private Sub cboDataType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDataType.SelectedIndexChanged
        ' This runs when the user picks a type and also when InitDataTypeCbo sets SelectedIndex
        ' during Load. That is why _dtDomains must already be loaded. The domain is looked up by
        ' the displayed name.
        Dim tmpDomain As ESDataDomain

        tmpDomain = _dtDomains.Item(cboDataType.Text)

        ' When fingerprints are supported, only non-URL string domains allow fingerprint input.
        ' Other types clear it and then adjust the lock, no-clear, special and hidden boxes
        ' according to the base type.
        If SessionContext.Home.UseFingerPrint Then
            If (tmpDomain.BaseType = CESEnum_BaseType.cplSTRING And Not tmpDomain.IsUrl) Then
                chkInputFinger.Enabled = True
                chkHidden.Checked = False
                chkHidden.Enabled = True
            Else
                chkInputFinger.Enabled = False
                chkInputFinger.Checked = False
                '自定义基础类型不可以设置为不可编辑、连续填报时不清空、特殊格式
                If tmpDomain.BaseType = 11 Then

                    chkLocked.Checked = False
                    chkLocked.Enabled = False

                    chkNoClear.Checked = False
                    chkNoClear.Enabled = False
                    chkSpecial.Checked = False
                    chkSpecial.Enabled = False
                    chkHidden.Checked = True
                    chkHidden.Enabled = False
                Else
                    chkLocked.Checked = False
                    chkLocked.Enabled = True

                    chkNoClear.Enabled = True
                    chkSpecial.Enabled = True
                    chkHidden.Checked = False
                    chkHidden.Enabled = True
                End If
            End If
        End If


        ' Date auto-popup is enabled only for date domains. Otherwise it is cleared so a non-date
        ' field never saves it as True.
        If tmpDomain.BaseType = CESEnum_BaseType.cplDATE Then
            chkDateAutoPopup.Enabled = True
        Else
            chkDateAutoPopup.Enabled = False
            chkDateAutoPopup.Checked = False
        End If

        ' Switching to a type without encryption clears both encryption boxes, so cmdOk_Click
        ' stores 0 for both flags.
        If tmpDomain.BaseType = CESEnum_BaseType.cplSTRING OrElse tmpDomain.BaseType = CESEnum_BaseType.cplStringBlock Then
            chkDataEncrypt.Enabled = True
        Else
            chkDataEncrypt.Enabled = False
            chkDataEncrypt.Checked = False
            chkDataDecrypt.Enabled = False
            chkDataDecrypt.Checked = False
        End If

        ' Property binding is offered for file types, for plain image types (not 2D barcode,
        ' signature or OCR), and for local or network file locations. Each qualifying selection
        ' rebuilds the grid from the field's saved bindings.
        If tmpDomain.BaseType = CESEnum_BaseType.cplFILE OrElse
            (tmpDomain.BaseType = CESEnum_BaseType.cplIMG AndAlso Not tmpDomain.Is2dBarcode AndAlso Not tmpDomain.IsSignature AndAlso Not tmpDomain.IsOCR) OrElse
            tmpDomain.LocType = CESEnum_LocType.cplLocalFiles OrElse
            tmpDomain.LocType = CESEnum_LocType.cplNetFiles Then

            chkPropBind.Enabled = True
            InitPropBind()
        Else
            chkPropBind.Enabled = False
            chkPropBind.Checked = False
        End If


        tmpDomain = Nothing
    End Sub

    ''' <summary>
    ''' Fills the template table combo with the tables that GetHaveFpTmpTables returns. A Nothing
    ''' result raises an error, which reaches the Load handler's err_ label. An empty list leaves
    ''' the combo empty.
    ''' </summary>
    Private Sub InitFpTmpTable()


        Dim TblList As New ESDBTables
        Dim tblrepo As New ESDBTableRepo
        tblrepo.Connect(SessionContext.ConnState, "", "")

        '取得所有符合条件的指纹模板
        TblList = tblrepo.GetHaveFpTmpTables()

        If TblList Is Nothing Then
            Err.Raise(tblrepo.ErrNumber, , tblrepo.ErrDescription)
        End If

        If TblList.Count <= 0 Then Exit Sub

        For i As Integer = 0 To TblList.Count - 1
            Dim tmptbl As ESDBTable

            tmptbl = TblList.Item(i)
            Me.FpTmpTableCombo.AddItem(tmptbl.Id, tmptbl.Name, True)
        Next
    End Sub


    Private Sub FpSource0Radio_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FpSource0Radio.CheckedChanged
        If FpSource0Radio.Checked Then

            ' Source 0 shows the match-result and scope groups and hides the template field frame.
            ' Source 1 does the reverse.
            FpTmpFieldFrame.Visible = False

            GroupBox1.Visible = True
            GroupBox2.Visible = True
        End If
    End Sub


    Private Sub FpSource1Radio_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FpSource1Radio.CheckedChanged
        If FpSource1Radio.Checked Then

            FpTmpFieldFrame.Visible = True

            GroupBox1.Visible = False
            GroupBox2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Both dependent combos are cleared and refilled from the chosen template table. Binary fields
    ''' go to the template field combo and all other fields to the display combo. Entry "0" is
    ''' appended last to the display combo as the choice for custom success text.
    ''' </summary>
    Private Sub FpTmpTableCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FpTmpTableCombo.SelectedIndexChanged
        Dim fldsOfTmpTable As New ESDBFields

        Dim i As Integer

        Me.FpTmpFldCombo.Clear()
        Me.ShowFldCombo.Clear()

        fldsOfTmpTable = TemplateService.GetShouldFields(CInt(Me.FpTmpTableCombo.ItemData))

        If fldsOfTmpTable.Count <= 0 Then
            Exit Sub
        End If

        For i = 0 To fldsOfTmpTable.Count - 1
            Dim tmpfld As ESDBField
            tmpfld = fldsOfTmpTable.Item(i)

            If tmpfld.BaseType = CESEnum_BaseType.cplBINARY Then
                Me.FpTmpFldCombo.AddItem(tmpfld.Id, tmpfld.Name, True)
            Else
                Me.ShowFldCombo.AddItem(tmpfld.Id, tmpfld.Name, True)
            End If
        Next

        Me.ShowFldCombo.AddItem("0", DpiScaler.LocalizeText("R25699"), True)


    End Sub

    Private Sub ShowFldCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowFldCombo.SelectedIndexChanged
        ' ItemData "0" marks the appended custom-text entry. Only then can the success text be
        ' edited, which matches cmdOk_Click keeping the text only for 0.
        If Me.ShowFldCombo.ItemData = "0" Then
            Me.SuccShowBox.Enabled = True
        Else
            Me.SuccShowBox.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Checking the box adds the page once and captions it by special base type: map and geo point
    ''' fields get the location caption, all others the file-properties caption.
    ''' </summary>
    Private Sub chkPropBind_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkPropBind.CheckedChanged
        If chkPropBind.Checked Then
            If Not tabs.TabPages.Contains(PropBindTab) Then
                tabs.TabPages.Add(PropBindTab)
                If _fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBaseMAP OrElse
                    _fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBaseGeoPoint Then
                    PropBindTab.Text = DpiScaler.LocalizeText("R29484", "地理位置绑定")
                Else
                    PropBindTab.Text = DpiScaler.LocalizeText("R29466", "文件附加属性")
                End If
            End If
        Else
            If tabs.TabPages.Contains(PropBindTab) Then
                tabs.TabPages.Remove(PropBindTab)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the six grid columns and then the rows for this field. Image and file fields get
    ''' binding types 0 to 5, and map or geo point fields get 6 and 7. Existing bindings are matched
    ''' to rows by the type code in column 1, and their target id and name are written into columns
    ''' 4 and 5.
    ''' </summary>
    Private Sub InitPropBind()
        grdBind.ClearCols()
        grdBind.AddCol("Type", 0, MyGrid.CESEnum_GridColEditStyle.cplReadOnly, MyGrid.CESEnum_GridColDataType.cplString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grdBind.AddCol(DpiScaler.LocalizeText("R29486", "高级属性"), 120, MyGrid.CESEnum_GridColEditStyle.cplReadOnly, MyGrid.CESEnum_GridColDataType.cplString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grdBind.AddCol("", 60, MyGrid.CESEnum_GridColEditStyle.cplReadOnly, MyGrid.CESEnum_GridColDataType.cplString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grdBind.AddCol("RtfId", 0, MyGrid.CESEnum_GridColEditStyle.cplReadOnly, MyGrid.CESEnum_GridColDataType.cplString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grdBind.AddCol(DpiScaler.LocalizeText("R29487", "目的字段"), 200, MyGrid.CESEnum_GridColEditStyle.cplDropDown, MyGrid.CESEnum_GridColDataType.cplString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grdBind.AddCol("", 120, MyGrid.CESEnum_GridColEditStyle.cplReadOnly, MyGrid.CESEnum_GridColDataType.cplString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

        If _fld.BaseType = CESEnum_BaseType.cplIMG OrElse _fld.BaseType = CESEnum_BaseType.cplFILE Then
            grdBind.Rows.Add(0, DpiScaler.LocalizeText("R29461", "文件名称"), "-->", 0, "")
            grdBind.Rows.Add(1, DpiScaler.LocalizeText("R29462", "文件扩展名"), "-->", 0, "")
            grdBind.Rows.Add(2, DpiScaler.LocalizeText("R29463", "文件大小"), "-->", 0, "")
            grdBind.Rows.Add(3, DpiScaler.LocalizeText("R29464", "修改时间"), "-->", 0, "")
            grdBind.Rows.Add(4, DpiScaler.LocalizeText("R29465", "文件MD5"), "-->", 0, "")
            grdBind.Rows.Add(5, DpiScaler.LocalizeText("R29473", "Base64编码"), "-->", 0, "", DpiScaler.LocalizeText("R29474", "请选择不限长字段"))
        ElseIf _fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBaseMAP OrElse _fld.SpecialBaseType = CESEnum_SpecialBaseType.cplBaseGeoPoint Then
            grdBind.Rows.Add(6, DpiScaler.LocalizeText("R29488", "经度"), "-->", 0, "")
            grdBind.Rows.Add(7, DpiScaler.LocalizeText("R29489", "纬度"), "-->", 0, "")
        End If

        If _fld.PropBinds.Count > 0 Then
            If chkPropBind.Checked Then 'change check status to view bind details
                chkPropBind.Checked = False
            End If
            ' If the box was already checked, it is unchecked first so that setting it True fires
            ' chkPropBind_CheckedChanged and adds the page.
            chkPropBind.Checked = True
            For Each propBind As ESRtFldPropBind In _fld.PropBinds
                For i As Integer = 0 To grdBind.Rows.Count - 1
                    If CInt(grdBind.GetText(i, 1)) = propBind.Type Then
                        grdBind.Text(i, 4) = CStr(propBind.BindRtfId)
                        grdBind.Text(i, 5) = propBind.BindRtfName
                    End If
                Next
            Next
        Else
            chkPropBind.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the list of candidate target fields from this table. Image and file fields are always
    ''' excluded. Date fields are allowed only for the modify-time type. File size, latitude and
    ''' longitude need number fields, and Base64 needs a string-block field. For example, a number
    ''' field is offered for file size but not for Base64.
    ''' </summary>
    Private Sub grdBind_popup(cSender As Object, e As BtnPopupEventArgs) Handles grdBind.popup
        Dim searchGrid As New frmPub_SearchGrid
        Dim propType As FldPropType
        Dim dt As DataTable

        AddHandler searchGrid.OkHandler, AddressOf OkHandler

        propType = CInt(grdBind.GetText(e.RowIndex, 1))
        dt = New DataTable
        dt.Columns.Add(DpiScaler.LocalizeText("R29460", "填充字段"))
        For Each fld As ESRtField In _tab.Fields
            If fld.BaseType = CESEnum_BaseType.cplIMG OrElse fld.BaseType = CESEnum_BaseType.cplFILE Then
                Continue For
            End If
            If propType <> FldPropType.Type_ModifyTime AndAlso fld.BaseType = CESEnum_BaseType.cplDATE Then
                Continue For
            End If
            Select Case propType
                Case FldPropType.Type_FileSize, _
                    FldPropType.Type_LAT_DATA, _
                    FldPropType.Type_LON_Data
                    If fld.BaseType <> CESEnum_BaseType.cplNUMBER Then
                        Continue For
                    End If
            End Select

            If propType <> FldPropType.Type_Base64_Data OrElse fld.BaseType = CESEnum_BaseType.cplStringBlock Then
                dt.Rows.Add(fld.Name)
            End If
        Next
        searchGrid.ShowAndReturn(dt, "", False)
    End Sub

    ''' <summary>
    ''' Writes the chosen field name into the current cell and that field's id into the column just
    ''' before it. The first field whose name matches, ignoring case, supplies the id.
    ''' </summary>
    Private Sub OkHandler(searchGrid As MyGrid)
        Dim rowIndex As Integer = Me.grdBind.CurrentRowIndex
        Dim columIndex As Integer

        columIndex = grdBind.RealColumnIndex(grdBind.CurrentCell.ColumnIndex)
        grdBind.Text(rowIndex, columIndex) = searchGrid.Text(searchGrid.CurrentRowIndex, 1)
        For Each fld As ESRtField In _tab.Fields
            If fld.Name = searchGrid.Text(searchGrid.CurrentRowIndex, 1) Then
                grdBind.Text(rowIndex, columIndex - 1) = CStr(fld.Id)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the clicked cell is cleared. Because cmdOk_Click skips rows whose column 5 is empty,
    ''' clearing the target name drops that binding on save.
    ''' </summary>
    Private Sub grdBind_popClear(Row As Integer, Col As Integer) Handles grdBind.popClear
        grdBind.Text(Row, Col) = ""
    End Sub

    ''' <summary>
    ''' Decrypt depends on encrypt, so unchecking encrypt also clears decrypt. cmdOk_Click then
    ''' saves 0 for both flags.
    ''' </summary>
    Private Sub chkDataEncrypt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDataEncrypt.CheckedChanged
        If Not chkDataEncrypt.Checked Then
            chkDataDecrypt.Enabled = False
            chkDataDecrypt.Checked = False
        Else
            chkDataDecrypt.Enabled = True
        End If
    End Sub

End Class
