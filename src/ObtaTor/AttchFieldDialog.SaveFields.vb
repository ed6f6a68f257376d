' Validates and saves the field definitions that a user edited in a grid for the selected table,
' then refreshes the tree and combos to match. SaveFields walks every grid row: attachment rows
' get name checks, and regular rows have their edits copied onto the matching field object, which
' is looked up as "F" plus the row's id. It then runs the dependency, range and overlap checks,
' asks the user to confirm encryption and virtual-field changes, and writes the table through
' FieldStore. After that it stores attachment names and order, reloads the tables and redraws what
' changed. Option Compare Text makes every string "=" and "<>" below case-insensitive, including
' the "True" checkbox tests and the rename checks.
Option Compare Text

Imports CLDBCommon
Imports ESCore3_x64

Namespace ObtaTor
Partial Friend Class AttchFieldDialog
    Inherits BaseDialogForm

#Region "模块成员变量"

#End Region

#Region "基础方法"

    Private Function SaveFields() As Boolean
        Dim blnChangeTrace As Boolean
        Dim blnNoChanged As Boolean = False
        Dim blnChangeKey As Boolean
        Dim Rf, Cf, Rt, Tc As Integer
        Dim ii As Integer

        ' Focus leaves the grid before its values are read; EndEdit further down commits any cell
        ' still being edited.
        TableTree.Focus()

        ' With no table selected, a message is shown and the function returns its default False.
        If _currentTable Is Nothing Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35957"))
            Exit Function
        End If

        Dim hasPubPriorChanged As Boolean
        Dim tDependFld As FieldDependency
        Dim intRow As Integer
        Dim lstMergeDependFlds As List(Of FieldDependency)
        Dim rowCount As Integer
        Dim m As FieldStore
        Dim tOldField As ESRtField
        Dim curFlds As ESRtFields
        Dim strPicFields As List(Of String)
        Dim uc As ESRtTableRepo
        Dim strMsg As String
        Dim strAliasTb As String
        Dim strDtype As String
        Dim strFldName As String
        Dim middleNotNullFldNameStr As String = ""
        Dim strAliasTbs As String = ""
        Dim oldFldName As String
        Dim strAliasFlds As String = ""
        Dim strBaseFlds As String = ""
        Dim validCellRng As String = ""
        Dim strDataRng As String = ""
        Dim strInnerFlds As String = ""
        Dim strVirtFldCod As String

        ' The row count is taken once here, and both the validation loop and the later checks use
        ' it.
        rowCount = FieldGrid.RowCount

        '用于保存的字段
        curFlds = New ESRtFields

        FieldGrid.EndEdit()

        lstMergeDependFlds = New List(Of FieldDependency)
        tDependFld = Nothing
        Dim strEncryptFlds As String = ""
        curFlds = _currentTable.Fields

        ' Each row is either an attachment field (AttchType not "0") or a regular field. Both
        ' kinds add their names to middleNotNullFldNameStr, so a name used twice across both kinds
        ' is rejected. Every rejection raises an error that goes back to the caller, with the
        ' offending cell selected first.
        For ii = 0 To rowCount - 1
            If FieldGrid.Text(ii, FieldColumn.AttchType) <> "0" Then
                '附件字段
                Dim tAttchField As ESAttchField
                tAttchField = _currentTable.AttchFields.Find(Function(a) a.Id = CInt(FieldGrid.Text(ii, FieldColumn.FldId)))
                ' Attachment rows bound to a regular field (BindRtfId not 0) skip all name checks;
                ' SaveAttachFields later gives them their bound field's number.
                If tAttchField.BindRtfId <> 0 Then

                Else
                    strFldName = NameValidator.StripSpecialChars(FieldGrid.Text(ii, FieldColumn.FldName), "")
                    FieldGrid.Text(ii, FieldColumn.FldName) = strFldName

                    '检查附件字段名称是否重复
                    If PubFunc.ItemExists(strFldName, middleNotNullFldNameStr, ",") Then
                        FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35963"))
                        FieldGrid.Focus()
                        Err.Raise(-1, , ErrorControl.ErrMsg(25673, strFldName, _currentTable.Name))
                    End If

                    ' A field name may not equal the alias typed on a different row, because
                    ' FindRow searches the AliasName column.
                    intRow = FieldGrid.FindRow(FieldColumn.AliasName, strFldName, 0)
                    If intRow > 0 And intRow <> ii Then
                        FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35963"))
                        FieldGrid.Focus()
                        Err.Raise(-1, , ErrorControl.ErrMsg(25673, strFldName, _currentTable.Name))
                    End If
                    '
                    If strFldName <> tAttchField.Name Then
                        strMsg = ""
                        '检查附件字段名称合法性
                        If Not NameValidator.ValidateObjectName(strFldName, strMsg) Then
                            FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35963"))
                            FieldGrid.Focus()
                            Err.Raise(-1, , strMsg)
                        End If
                        blnChangeTrace = True
                    End If

                    Call PubFunc.AppItemToList(strFldName, middleNotNullFldNameStr, ",", False)
                End If
            Else
                '保存字段
                oldFldName = FieldGrid.Text(ii, FieldColumn.OldName)
                ' Regular fields are keyed in the table's Fields collection as "F" followed by the
                ' id, so id 12 is found under "F12".
                strVirtFldCod = "F" & FieldGrid.Text(ii, FieldColumn.FldId)
                tOldField = _currentTable.Fields.Item(strVirtFldCod)
                With tOldField
                    strFldName = NameValidator.StripSpecialChars(FieldGrid.Text(ii, FieldColumn.FldName), "")
                    FieldGrid.Text(ii, FieldColumn.FldName) = strFldName
                    ' A name that is empty after special characters are stripped is rejected
                    ' before any duplicate check.
                    If strFldName = "" Then
                        FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35963"))
                        FieldGrid.Focus()
                        Err.Raise(-1, , DpiScaler.LocalizeText("R35757", "请输入字段名称"))
                    Else
                        If PubFunc.ItemExists(strFldName, middleNotNullFldNameStr, ",") Then
                            FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35963"))
                            FieldGrid.Focus()
                            Err.Raise(-1, , ErrorControl.ErrMsg(25673, strFldName, _currentTable.Name))
                        End If

                        intRow = FieldGrid.FindRow(FieldColumn.AliasName, strFldName, 0)
                        If intRow > 0 And intRow <> ii Then
                            FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35963"))
                            FieldGrid.Focus()
                            Err.Raise(-1, , ErrorControl.ErrMsg(25673, strFldName, _currentTable.Name))
                        End If

                        ' OldName holds the name loaded into the grid. A real rename, meaning more
                        ' than a change of letter case, is checked for legality and against
                        ' existing fields. It sets both change flags and records the field's Id
                        ' and BaseFldId.
                        If strFldName <> oldFldName Then
                            strMsg = ""
                            '检查字段名称合法性
                            If Not NameValidator.ValidateObjectName(strFldName, strMsg) Then
                                FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35963"))
                                FieldGrid.Focus()
                                Err.Raise(-1, , strMsg)
                            End If
                            '检查字段名称是否重复
                            If _currentTable.Fields.Exists(strFldName) Then
                                ' Exists matches case-insensitively through the collection, and
                                ' this second comparison rejects the name only when the stored
                                ' field's Name equals it under the text compare mode.
                                If _currentTable.Fields.Item(strFldName).Name = strFldName Then
                                    FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35963"))
                                    FieldGrid.Focus()
                                    Err.Raise(-1, , ErrorControl.ErrMsg(25673, strFldName, _currentTable.Name))
                                End If
                            End If

                            blnChangeTrace = True
                            blnChangeKey = True
                            PubFunc.AppItemToList(CStr(.Id), strAliasFlds, ",", False)
                            PubFunc.AppItemToList(CStr(.BaseFldId), strBaseFlds, ",", False)
                        End If
                        PubFunc.AppItemToList(strFldName, middleNotNullFldNameStr, ",", False)
                        ' The new name is always written to Name. RealName follows it only for
                        ' tables that are not in a linked server, so a linked column keeps its
                        ' real name.
                        .Name = strFldName
                        If Not _currentTable.InLinkServer Then
                            .RealName = strFldName
                        End If
                    End If

                    If CDbl(FieldGrid.Text(ii, FieldColumn.AttchType)) <> 0 Then
                        If .No <> ii Then
                            .No = ii
                            blnNoChanged = True
                        End If
                        .DtName = _currentTable.Name
                        ' Rows taken by this branch only get their number and table name, and they
                        ' jump past the dependency list.
                        GoTo StepCtn1
                    End If

                    .IsPk = IIf(FieldGrid.Text(ii, FieldColumn.Pk) = "True", True, False)
                    '检查数据区域是否变更
                    strDataRng = UCase(FieldGrid.Text(ii, FieldColumn.Rng))
                    ' When the range text changes, TryParseRange must split it into first and last
                    ' row and column. Those four values are stored next to the text, and a change
                    ' of range counts as a key change.
                    If UCase(.DataRng) <> strDataRng Then
                        '检查字段数据区域合法性
                        If Not CellAddressHelper.TryParseRange(strDataRng, Rf, Cf, Rt, Tc, validCellRng) Then
                            Err.Raise(-1, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R21305", "字段 @ 的区域 @ 不是有效的Excel单元格地址，@ "), .Name, strDataRng, validCellRng))
                        End If
                        blnChangeKey = True
                        .Rf = Rf
                        .Cf = Cf
                        .Rt = Rt
                        .Ct = Tc

                        .DataRng = strDataRng
                    End If
                    '检查数据类型是否变更
                    If Not _currentTable.InLinkServer Then
                        strDtype = FieldGrid.Text(ii, FieldColumn.DataType)
                        If .DataType <> strDtype Then
                            .DataType = strDtype

                            .BaseType = _dataDomains.Item(strDtype).BaseType
                            .InnerType = _dataDomains.Item(strDtype).InnerType
                            .IsIdentity = _dataDomains.Item(strDtype).IsIdentity
                            .L = _dataDomains.Item(strDtype).DataLen
                            .Is2dBarcode = _dataDomains.Item(strDtype).Is2dBarcode
                            .IsSignature = _dataDomains.Item(strDtype).IsSignature
                            .IsOCR = _dataDomains.Item(strDtype).IsOCR

                            Call PubFunc.AppItemToList(CStr(tOldField.BaseFldId), strInnerFlds, ",", False)
                            '
                            strInnerFlds = ""
                        End If
                    End If
                    .NotNull = IIf(FieldGrid.Text(ii, FieldColumn.NotNull) = "True", True, False)
                    ' Clearing Not Null also clears its condition and spec, so a stale condition
                    ' does not stay behind.
                    If Not .NotNull Then
                        .NotNullCond.Cond = ""
                        .NotNullCond.Spec = ""
                    End If
                    .Locked = IIf(FieldGrid.Text(ii, FieldColumn.NoEdit) = "True", True, False)
                    .Hidden = IIf(FieldGrid.Text(ii, FieldColumn.Hidden) = "True", True, False)
                    .IsFindFld = IIf(FieldGrid.Text(ii, FieldColumn.IsFindFld) = "True", True, False)
                    .NoClear = IIf(FieldGrid.Text(ii, FieldColumn.NoClear) = "True", True, False)
                    .IsMerge = IIf(FieldGrid.Text(ii, FieldColumn.IsMerge) = "True", True, False)

                    strMsg = ""
                    strAliasTb = NameValidator.TrimControlChars(FieldGrid.Text(ii, FieldColumn.AliasName))
                    If strAliasTb = "" Then
                    Else
                        '修改字段别名
                        If .Alias = strAliasTb Then

                        Else
                            '校验字段别名合法性
                            If Not NameValidator.ValidateObjectName(strAliasTb, strMsg) Then
                                FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35950"))
                                FieldGrid.Focus()
                                Err.Raise(-1, , strMsg)
                            End If

                            '检查别名是否重复
                            If PubFunc.ItemExists(strAliasTb, strAliasTbs, ",") Then
                                FieldGrid.CurrentCell = FieldGrid.Rows.Item(ii).Cells(DpiScaler.LocalizeText("R35950"))
                                FieldGrid.Focus()
                                Err.Raise(-1, , ErrorControl.ErrMsg(25674, strAliasTb, _currentTable.Name))
                            End If

                            blnChangeTrace = True
                            blnChangeKey = True

                        End If
                        PubFunc.AppItemToList(strAliasTb, strAliasTbs, ",", False)
                    End If

                    .Alias = strAliasTb
                    .Prompt = FieldGrid.Text(ii, FieldColumn.Prompt)
                    .FillPrompt = FieldGrid.Text(ii, FieldColumn.FillPrompt)
                    ' A blank cell or "0" both mean no merge dependency; any other text must
                    ' convert to an integer field id.
                    If FieldGrid.Text(ii, FieldColumn.MergeDependFld) = "" Or FieldGrid.Text(ii, FieldColumn.MergeDependFld) = "0" Then
                        .MergeDependFld = 0
                    Else
                        .MergeDependFld = CInt(FieldGrid.Text(ii, FieldColumn.MergeDependFld))
                    End If
                    .FldSpecial = IIf(FieldGrid.Text(ii, FieldColumn.Special) = "True", True, False)
                    .IsVirtual = IIf(FieldGrid.Text(ii, FieldColumn.IsVirtual) = "True", True, False)
                    .DateAutoPopup = IIf(FieldGrid.Text(ii, FieldColumn.DateAutoPopup) = "True", True, False)
                    .InputFingerPrint = (FieldGrid.Text(ii, FieldColumn.InputFinger) = "True")
                    '检查编号变更
                    If .No <> ii Then
                        .No = ii
                        blnNoChanged = True
                    End If
                    ' A blank Link cell resets LinkType to the enum's zero value. A non-blank cell
                    ' leaves LinkType as it was.
                    If FieldGrid.Text(ii, FieldColumn.Link) = "" Then
                        .LinkType = CType(0, Enum_LinkType)
                    End If
                    .DtName = _currentTable.Name

                    .DataEncrypt = IIf(FieldGrid.Text(ii, FieldColumn.DataEncrypt) = "True", True, False)
                    .DataDecrypt = IIf(FieldGrid.Text(ii, FieldColumn.DataDecrypt) = "True", True, False)

                    '新勾选加密存储的字段需要提示
                    If .DataEncrypt AndAlso Not .DataEncrypt_0 Then
                        PubFunc.AppItemToList(.Name, strEncryptFlds, ",", False)
                    End If
                End With
                ' tDependFld is reused for every row: its two ids are overwritten and it is added
                ' to the list before the next row.
                tDependFld.FieldId = tOldField.Id
                tDependFld.DependFieldId = tOldField.MergeDependFld
                lstMergeDependFlds.Add(tDependFld)

StepCtn1:
            End If
        Next

        ' If the user does not answer Yes, the function returns False without saving. The field
        ' objects still hold the edits copied in above.
        If Not String.IsNullOrEmpty(strEncryptFlds) Then
            If Not ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R29479", "字段 @ 勾选了加密存储，请预留3倍长度以存储密文。并且加密后将只能用于工作台查询条件，其他条件将不再支持，是否继续？"), strEncryptFlds), ErrorControl.QuestionStyle(), DpiScaler.LocalizeText(CStr(14))).Equals(DialogResult.Yes) Then
                Exit Function
            End If
        End If

        If Not ValidateMergeDependencies() Then
            Exit Function
        End If

        ' The merge-dependency list is used up by this check. Only its True or False result
        ' decides whether saving goes on.
        If Not OrderFieldsByDependency(lstMergeDependFlds) Then
            Exit Function
        End If

        uc = New ESRtTableRepo()
        ' A failed range check raises an error that carries the repository's own error number and
        ' text.
        If Not uc.ValidFldsRng(_currentTable) Then
            Err.Raise(uc.ErrNumber, , uc.ErrDescription)
        Else
            ' SaveTableFields runs before the overlap check, so the check sees the data as
            ' SaveTableFields left it.
            Call SaveTableFields()

            If Not FieldOverlapValidator.ValidateTableFieldOverlaps(_currentTable) Then
                Exit Function
            End If

            '检查是否存在字段类型转换为附件/附件盒子
            strPicFields = New List(Of String)
            hasPubPriorChanged = False
            ' These checks apply only to tables that are already created. hasPubPriorChanged
            ' records any change of the virtual flag, and illegalFlds lists fields that have just
            ' become virtual so the user can confirm.
            If _currentTable.Created Then
                Dim illegalFlds As String = ""
                For Each tOldField In _currentTable.Fields
                    If tOldField.IsVirtual <> tOldField.IsVirtual_0 Then
                        hasPubPriorChanged = True
                    End If
                    If tOldField.IsVirtual AndAlso Not tOldField.IsVirtual_0 Then
                        PubFunc.AppItemToList(tOldField.Name, illegalFlds, ",", False)
                    End If
                    ' Fields with this combination of base type and special base type are
                    ' collected for the picture-data conversion prompt after saving.
                    If tOldField.BaseType = CType(7, CESEnum_BaseType) AndAlso tOldField.SpecialBaseType = CType(60, CESEnum_SpecialBaseType) Then
                        strPicFields.Add(tOldField.Name)
                    End If
                Next
                If Not String.IsNullOrEmpty(illegalFlds) Then
                    If ErrorControl.EchoMsg(ErrorControl.ErrMsg(21323, illegalFlds), ErrorControl.QuestionStyle(), DpiScaler.LocalizeText(CStr(14))).Equals(DialogResult.No) Then
                        Exit Function
                    End If
                End If
            End If

            m = New FieldStore()
            m.Connect(SessionContext.ConnState, "", "")
            CesControl.ShowWaiting(DpiScaler.LocalizeText("50293", "正在执行, 请稍后..."), 0, True, 3000)

            ' The waiting indicator is closed on both outcomes, before the error is raised or
            ' before any dialog that follows.
            If Not m.SaveTabFlds(_currentTable, _rtTables) Then
                CesControl.EndWaiting()
                Err.Raise(m.ErrNumber, , m.ErrDescription)
            Else
                CesControl.EndWaiting()

                ' The loop stops at the first listed field that holds picture data. If one is
                ' found, a single prompt offers to convert all the collected fields.
                If strPicFields.Count > 0 Then
                    Dim bHasPicData As Boolean = False
                    For Each s As String In strPicFields
                        bHasPicData = SessionContext.Esm.HasPicData(_currentTable, s)
                        If bHasPicData Then
                            Exit For
                        End If
                    Next
                    If bHasPicData Then
                        If ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R29469", "字段 @ 的类型转换为[附件/附件盒子], 是否要进行数据转换(此过程不可逆)?"), String.Join(",", strPicFields)), ErrorControl.QuestionStyle(), DpiScaler.LocalizeText(CStr(14))).Equals(DialogResult.Yes) Then
                            Call ConvertPicFieldsToLink(_currentTable, strPicFields)
                        End If
                    End If
                End If

                ' Attachment names and numbers are written before the tables are reloaded. After
                ' LoadTables, _currentTable is looked up again by Id in _rtTables.
                Call SaveAttachFields()
                Call LoadTables()

                _currentTable = _rtTables.ItemById(_currentTable.Id)

                ' A change to any field's virtual flag rebuilds the group columns and sort combos
                ' of the reloaded table.
                If hasPubPriorChanged Then
                    Call SetupGroupColumns(_currentTable)
                    Call LoadSortCombos(_currentTable)
                End If
            End If

            _hasUnsavedChanges = False

            ' _isDirty is set only when a name, alias or range changed; it is never cleared here.
            If blnChangeKey Then
                _isDirty = True
            End If

            If blnChangeTrace Then
                For ii = 0 To FieldGrid.RowCount - 1
                    If FieldGrid.Text(ii, FieldColumn.FldName) <> FieldGrid.Text(ii, FieldColumn.OldName) Then
                        ' When numbering changed, the tree is rebuilt by the refresh below, so
                        ' node text is only patched in place when numbering stayed the same.
                        If Not blnNoChanged Then
                            If FieldGrid.Text(ii, FieldColumn.AttchType) <> "0" Then
                                TableTree.GetNode(BuildNodeKey(NodeKind.AttchFld, FieldGrid.Text(ii, FieldColumn.FldId))).Text = FieldGrid.Text(ii, FieldColumn.FldName)
                            Else
                                TableTree.GetNode(BuildNodeKey(NodeKind.Field, FieldGrid.Text(ii, FieldColumn.FldId))).Text = FieldGrid.Text(ii, FieldColumn.FldName)
                            End If
                        End If
                        If _currentNode.NodeKey = BuildNodeKey(NodeKind.Field, FieldGrid.Text(ii, FieldColumn.FldId)) Then
                            _currentNode.SelectedName = FieldGrid.Text(ii, FieldColumn.FldName)
                        End If
                        ' Copying the saved name into OldName makes the next save treat it as
                        ' unchanged.
                        FieldGrid.Text(ii, FieldColumn.OldName) = FieldGrid.Text(ii, FieldColumn.FldName)
                    End If
                Next
            End If

            If blnNoChanged Then
                '重新加载当前表的字段
                Call RefreshTableFields(_currentTable, True)
                TableTree.SelectedNode = TableTree.GetNode(_currentNode.NodeKey)
            End If

            If blnNoChanged OrElse blnChangeTrace Then
                ' Change tracking is switched off while the combos and group columns are rebuilt
                ' and switched back on afterwards.
                _changeTrackingEnabled = False
                Call LoadSortCombos(_currentTable)
                Call SetupGroupColumns(_currentTable)
                _changeTrackingEnabled = True
            End If

            tOldField = Nothing
            curFlds = Nothing
            m = Nothing
            Return True
        End If
    End Function

    Private Sub SaveAttachFields()
        ' With no attachment fields, nothing is sent to the repository.
        If _currentTable.AttchFields.Count = 0 Then
            Exit Sub
        End If

        ' Each attachment row takes its grid index as its number and the grid text as its name,
        ' the same rule that regular fields follow.
        For i As Integer = 0 To FieldGrid.RowCount - 1
            If FieldGrid.Text(i, FieldColumn.AttchType) <> "0" Then
                Dim attchFieldId As Integer = CInt(FieldGrid.Text(i, FieldColumn.FldId))
                Dim tAttchField As ESAttchField = _currentTable.AttchFields.Find(Function(a) a.Id = attchFieldId)
                tAttchField.No = i
                tAttchField.Name = FieldGrid.Text(i, FieldColumn.FldName)
            End If
        Next

        ' Attachment fields bound to a regular field copy that field's number, which was just set
        ' from its grid row, so they sort with it.
        For Each bindField As ESAttchField In _currentTable.AttchFields
            If bindField.BindRtfId <> 0 Then
                bindField.No = _currentTable.Fields.ItemById(bindField.BindRtfId).No
            End If
        Next

        Dim repo As New ESAttchFieldRepo()
        repo.Connect(SessionContext.ConnState, "", "")
        ' A failed update is shown to the user instead of raised, so SaveFields goes on and
        ' reloads.
        If Not repo.UpdateNameNos(_currentTable.AttchFields) Then
            ErrorControl.EchoError(repo, 0)
        End If
    End Sub

    Private Sub ConvertPicFieldsToLink(ByVal table As ESRtTable, ByVal fieldNames As List(Of String))
        ' The state object holds the field list and a running count of converted fields, and its
        ' ReportProgress method is handed to each conversion call as the progress callback.
        Dim state As New PicConversionState()
        state.FieldNames = fieldNames
        state.ConvertedCount = 0
        CesControl.ShowWaiting(DpiScaler.LocalizeText("50293", "正在执行, 请稍后..."), 0, True, 3000)
        For Each fieldName As String In state.FieldNames
            SessionContext.Esm.ChangePic2Link(_currentTable, fieldName, AddressOf state.ReportProgress)
            state.ConvertedCount += 1
        Next
        CesControl.EndWaiting()
    End Sub

    ''' <summary>
    ''' Consumes the list of field-to-dependency pairs and returns False if they cannot all be
    ''' resolved. Each pass removes one entry chosen by IsSlotEmpty. Any remaining entry whose
    ''' DependFieldId equals the removed FieldId then has it set to 0, so it no longer waits on that
    ''' field.
    ''' </summary>
    Private Function OrderFieldsByDependency(ByVal deps As List(Of FieldDependency)) As Boolean
        Dim tmpDep As FieldDependency
        Dim dep As FieldDependency
        Do While deps.Count > 0
            dep = deps.Find(AddressOf IsSlotEmpty)
            ' A FieldId of 0 from Find means no remaining entry qualified. Every field still in
            ' the list is then named in one message as part of a cycle.
            If dep.FieldId = 0 Then
                Dim strFlds As String = ""
                For Each dep In deps
                    strFlds = PubFunc.AppItemToList(_currentTable.Fields.Item("F" & CStr(dep.FieldId)).Name, strFlds, ",", False)
                Next
                ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R21310", "字段 @ 之间存在循环依赖关系"), strFlds))
                Return False
            End If
            deps.Remove(dep)
            For i As Integer = 0 To deps.Count - 1
                If deps(i).DependFieldId = dep.FieldId Then
                    ' The entry is read into tmpDep, changed and written back into its list slot.
                    tmpDep = deps(i)
                    tmpDep.DependFieldId = 0
                    deps(i) = tmpDep
                End If
            Next
        Loop
        Return True
    End Function

#End Region '基础方法定义

#Region "事件处理函数定义"

    Private Sub OnTreeDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableTree.DoubleClick
        ' Any error raised while opening the editor is caught and shown with the dialog's caption.
        On Error GoTo DoubleClick_Error
        ' Only field nodes open the field editor, which receives the node's selected name.
        If _currentNode.Kind = NodeKind.Field Then
            Call EditField(_currentNode.SelectedName, 0, False)
        End If

        Exit Sub
DoubleClick_Error:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

#End Region '事件处理函数定义

End Class
End Namespace
