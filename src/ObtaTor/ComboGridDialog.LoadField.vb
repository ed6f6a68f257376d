' Fills the combo-grid field dialog from the current field and its data standards, and rebuilds it
' when the user picks a different standard. On load, OnFormLoad connects the field repository;
' LoadField then copies the field's standard type, name and id list into shared state, and
' ShowFieldState restores the panel for that type. OnSelectStdClick later replaces the same state
' through the input dialog, and RefreshTypeSettings reloads the panel. Both paths branch on
' _stdType either to one loader per special type (id bindings, 2D barcode, info collection,
' signature tree, OCR) or to the DynamicGrid of list standards. Option Compare Text makes this
' file's string comparisons case-insensitive.
Option Compare Text

Namespace ObtaTor
Partial Class ComboGridDialog
    Inherits ObtaTor.BaseDialogForm



    ''' <summary>
    ''' Handles the standard-selection button. Errors raised here, or by the Err.Raise calls in
    ''' RefreshTypeSettings (which propagate up to this handler), land in err_doing. That shows the
    ''' message and disables OK so a half-loaded setting cannot be confirmed.
    ''' </summary>
    Private Sub OnSelectStdClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelectStdButton.Click
        On Error GoTo err_doing

        ' For type codes of 4 and above, the template fields are cleared and no row is current
        ' before the input dialog can change _stdType.
        If CInt(_stdType) >= 4 Then
            ClearTemplateFields()
            _currentRow = -1
        End If

        '检查以及获取新数据
        If Not ObtaTor.CMControl.ShowRtFieldInputDialog(_autoNumberCode, _stdName, _stdType, _lastLinkText, _dtNameList, _currentField) Then Exit Sub

        '表格样式为单行式时不支持逐行回写的数据规范
        If _currentTable.Style = CESEnum_TabStyle.SingleRow And _currentField.HeadMark = 0 And _stdType = CESEnum_StdType.RowByRow Then
            Call ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R58820", "不支持所选择的数据规范类型"))
            Me.Close()
        End If

        '设置界面显示
        StdNameTextBox.Text = _stdName
        ' Panels are switched to the new type before RefreshTypeSettings fills them.
        ' RefreshTypeSettings reads _autoNumberCode, _stdName, _dtNameList and _lastLinkText as
        ' they stand after the input dialog.
        Call UpdateStdPanels(_stdType)
        Call RefreshTypeSettings()

exit_doing:
        Exit Sub
err_doing:
        Call ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        OkButton.Enabled = False
        ' Resume exit_doing clears the error state and leaves through the normal exit.
        Resume exit_doing
    End Sub

    ''' <summary>
    ''' Reloads the panel for the type just chosen. Unlike ShowFieldState, it loads parts for the
    ''' new standard code from the repository and raises the repository's error number and text when
    ''' a load fails, leaving the caller's handler to report it.
    ''' </summary>
    Private Sub RefreshTypeSettings()
        '是否定期刷新复选框显示
        If _stdType = CESEnum_StdType.FixText Or _stdType = CESEnum_StdType.barcode2d Then
            RefreshCheckBox.Checked = False
        End If

        ' Fixed text, row-by-row and file-name types have no further settings to reload.
        If _stdType = CESEnum_StdType.FixText Then
            Exit Sub
        ElseIf _stdType = CESEnum_StdType.RowByRow Then
            Exit Sub
        End If

        If _stdType = CESEnum_StdType.NameOfAFile Then
            Exit Sub
        End If

        ' Stays -1 unless a new grid row is appended below; it then holds the first appended row,
        ' which gets selected.
        Dim index As Integer = -1
        '20170630 新增自动编号类型 
        '如果为自动编号类型，特殊处理
        If _stdType = CESEnum_StdType.AutoIdGen Then
            '读取完整编号信息
            If Not _fieldRepo.GetIdPart(_currentField, CInt(_autoNumberCode)) Then
                ' Raises the repository's error so the caller's handler reports it. The CInt
                ' conversions in these branches also throw if _autoNumberCode holds a comma list
                ' rather than a single id.
                Err.Raise(_fieldRepo.ErrNumber, , _fieldRepo.ErrDescription)
            End If
            '主键为原表主键(缺省)
            If _currentField.HasBindFld Then
                ' With a bound key the fill-from-binding option is preselected, otherwise new-id.
                ' The bind-new-id option is visible, and the no-bind-no-id box enabled, only when
                ' the field has a bound key.
                AutoIdGenRadioOne.Checked = True
            Else
                AutoIdGenRadioZero.Checked = True
            End If
            '是否有主键
            Me.NoBindNoIdCheckBox.Checked = _currentField.HasBindFld
            AutoIdGenRadioTwo.Visible = _currentField.HasBindFld
            '主键下拉选择框
            Me.AutoIdGenRadioZero.Enabled = (Not _currentField.HasBindFld)
            Me.NoBindNoIdCheckBox.Enabled = _currentField.HasBindFld

            'refresh bind rg top label vis 
            UpdateBindChangeCheckBox()
            'refresh bindto grid 
            LoadBindings()
            Exit Sub
        ElseIf _stdType = CESEnum_StdType.barcode2d Then
            '读取二维码信息
            If Not _fieldRepo.Get2dBarcodePart(_currentField, CInt(_autoNumberCode)) Then
                Err.Raise(_fieldRepo.ErrNumber, , _fieldRepo.ErrDescription)
            End If
            LoadBarcodeBindings()
            Exit Sub
        ElseIf _stdType = CESEnum_StdType.infoCollection Then
            If Not _fieldRepo.GetInfoCollectionPart(_currentField, CInt(_autoNumberCode)) Then
                Err.Raise(_fieldRepo.ErrNumber, , _fieldRepo.ErrDescription)
            End If
            LoadIdParts()
            Exit Sub
        ElseIf _stdType = CESEnum_StdType.SignTure Then
            ' Stored signature settings are read only when the field already was a signature
            ' field; otherwise _bindRtfIds keeps its current value and the checkboxes stay as they
            ' are.
            If _currentField.StdType = CESEnum_StdType.SignTure Then
                _bindRtfIds = _currentField.FldStdList.Item(0).FldSign.BindRtfIds
                SignPadCheckBox.Checked = _currentField.FldStdList(0).FldSign.UseSignPad
                HwCheckBox.Checked = _currentField.FldStdList(0).FldSign.UseHW
            End If
            LoadTreeNodes(_bindRtfIds)
            Exit Sub
        ElseIf _stdType = CESEnum_StdType.OCRSTD Then
            If Not _fieldRepo.GetOCRPart(_currentField, CInt(_autoNumberCode)) Then
                Err.Raise(_fieldRepo.ErrNumber, , _fieldRepo.ErrDescription)
            End If
            LoadOcrParts()
            Exit Sub
        End If


        Dim arrFldsId() As String
        Dim arrFldsName() As String
        Dim arrFldsStyle() As String
        Dim arrFldsGrpSpec() As String
        Dim i As Integer

        ' The lists are parallel, so entry i of each describes the same standard. The name and
        ' type-code lists, and the data-table list when it is not empty, need at least as many
        ' entries as the id list, or the indexing below goes out of range. _lastLinkText carries
        ' each entry's type code.
        arrFldsId = Split(_autoNumberCode, ",", , CompareMethod.Text)
        arrFldsName = Split(_stdName, ",", , CompareMethod.Text)
        arrFldsStyle = Split(_dtNameList, ",", , CompareMethod.Text)
        arrFldsGrpSpec = Split(_lastLinkText, ",", , CompareMethod.Text)

        Dim FCCount As Integer

        ' This is the upper bound, not the count: for "3,12" it is 1, so the loop below runs for
        ' indexes 0 and 1.
        Dim FCount As Integer = UBound(arrFldsId)

        ApplyColumnWidths()

        '判断并移除grid中多余的行，i前未重新排序
        For i = (DynamicGrid.RowCount - 1) To 0 Step -1
            ' Wrapping both sides in commas makes this an exact token match. With _autoNumberCode
            ' "3,12", row id 12 finds ",12," and stays, while row id 1 finds no ",1," and is
            ' removed. Walking backwards keeps the remaining indexes valid during RemoveAt.
            If InStr(1, "," & _autoNumberCode & ",", "," & DynamicGrid.Text(i, StandardOption.StandardId) & ",", CompareMethod.Text) <= 0 Then
                DynamicGrid.Rows.RemoveAt(i)
            End If
        Next
        '遍历并添加到 grid中，i
        For i = 0 To FCount
            ' Rows already present for an id keep their settings; only ids with no row are
            ' appended, at the end of the grid.
            FCCount = DynamicGrid.FindRow(StandardOption.StandardId, arrFldsId(i), 0) '用 ID遍历
            '如果不存在，则添加新行
            If FCCount = -1 Then
                DynamicGrid.RowCount = DynamicGrid.RowCount + 1
                FCCount = DynamicGrid.RowCount - 1

                Dim dt_name As String
                ' With an empty data-table list the name stays empty, which AddFieldRow turns into
                ' a read-only cell.
                If _dtNameList = "" Then
                    dt_name = ""
                Else
                    dt_name = arrFldsStyle(i)
                End If
                '20161018 add 限制横排列表式表格新增的栏目说
                Dim Allowflg As Boolean = True
                ' Allowflg is passed as AddFieldRow's MultiSel argument, so a horizontal list
                ' standard in a one-column table starts with multi-select off.
                If CInt(arrFldsGrpSpec(i)) = CESEnum_StdType.ListRec_Horizontal And _currentTable.Style = CESEnum_TabStyle.OneColumn Then
                    Allowflg = False
                End If

                '20190830 组
                Dim AllowflgBaseTypeGrp As Boolean = CInt(arrFldsGrpSpec(i)) = CESEnum_StdType.LineGrp
                ' This flag is passed as MergeFill and is true only for a line-group standard in a
                ' one-column table.
                AllowflgBaseTypeGrp = AllowflgBaseTypeGrp And _currentTable.Style = CESEnum_TabStyle.OneColumn

                Call AddFieldRow(FCCount, CInt(arrFldsGrpSpec(i)), CInt(arrFldsId(i)), arrFldsName(i), dt_name, "", "",
                     "", "", 1, Allowflg, "", "", 0, 0, 1, 0, 0, -1, False, AllowflgBaseTypeGrp, "", False, False, 0)


                If index = -1 Then
                    index = FCCount
                End If


            End If
        Next


        '自动选中第一行
        If index > -1 Then
            ' A newly added row takes focus; with no additions, the current row's properties are
            ' reloaded instead.
            DynamicGrid.SelectedRow(index)
            LoadRowProperties(index)
        Else
            LoadRowProperties(DynamicGrid.CurrentRowIndex)
        End If


    End Sub

    ''' <summary>
    ''' Connects the repository before anything reads through it. Any error leaves the OK button
    ''' disabled so the dialog cannot save a partly loaded field.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        On Error GoTo err_doing

        _fieldRepo.Connect(SessionContext.ConnState, "", "")

        Call InitializeGrids()
        '主体信息
        Call LoadField()


        Exit Sub
err_doing:
        OkButton.Enabled = False
        Call ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Copies the field's type and name into the shared state the other methods branch on, then
    ''' lets ShowFieldState fill the panel for that type.
    ''' </summary>
    Private Sub LoadField()
        FieldTextBox.Text = _currentTable.Name & "." & _currentField.Name
        StdNameTextBox.Text = _currentField.StdName
        _stdType = _currentField.StdType
        _stdName = _currentField.StdName
        Dim FldStd As ESRtFldStd
        ' Appends to whatever _autoNumberCode already holds rather than resetting it first.
        For Each FldStd In _currentField.FldStdList
            ' Builds the comma-separated id list that OnSelectStdClick and RefreshTypeSettings
            ' split and match against.
            Call ObtaTor.PubFunc.AppItemToList(FldStd.StdId, _autoNumberCode, ",", False)
        Next

        Dim ListSetting(,) As String
        ' A 2 by 3 table: row 0 holds the codes -1, 0 and 1, and row 1 their labels default, no
        ' and yes. -1 is also AddFieldRow's default for AutoPopup. The numbers are stored as
        ' strings because the array is String.
        ReDim ListSetting(1, 2)
        ListSetting(0, 0) = -1
        ListSetting(1, 0) = DpiScaler.LocalizeText("R37693", "默认")
        ListSetting(0, 1) = 0
        ListSetting(1, 1) = DpiScaler.LocalizeText("R60085", "否")
        ListSetting(0, 2) = 1
        ListSetting(1, 2) = DpiScaler.LocalizeText("R60032", "是")
        ListAutoPopupComboBox.AddRange(ListSetting)
        TreeAutoPopupComboBox.AddRange(ListSetting)


        ' The panels must be in place before ShowFieldState writes into them.
        Call UpdateStdPanels(_stdType)
        Call RefreshTableControls()
        Call ShowFieldState()

    End Sub

    ''' <summary>
    ''' Restores the controls from the saved field, whereas RefreshTypeSettings loads from the
    ''' repository. FixText and barcode2d read FldStdList.Item(0), so those types expect at least
    ''' one stored standard.
    ''' </summary>
    Private Sub ShowFieldState()

        If _stdType = CESEnum_StdType.FixText Or _stdType = CESEnum_StdType.barcode2d Then
            RefreshCheckBox.Checked = _currentField.FldStdList.Item(0).StdValRefresh
        End If

        If _stdType = CESEnum_StdType.FixText Then
            Exit Sub
        ElseIf _stdType = CESEnum_StdType.RowByRow Then
            Exit Sub
        End If

        If _stdType = CESEnum_StdType.NameOfAFile Then
            DropDownMiaCheckBox.Visible = True
            DropDownMiaCheckBox.Checked = _currentField.StdMia
            Exit Sub
        End If

        If _stdType = CESEnum_StdType.Spacer Then
            ' A spacer type has no panel of its own, so the selection dialog opens straight away
            ' during load.
            OnSelectStdClick(SelectStdButton, New EventArgs)
            Exit Sub
        End If

        Dim i, noCondIdx As Integer
        If _stdType = CESEnum_StdType.AutoIdGen Then
            '绑定为原表主键是否选中
            Dim HasBindItself As Boolean = _currentField.HasBindFld
            Dim curFldStd As ESRtFldStd = _currentField.FldStdList.Item(0)
            ' Each stored generation mode selects its radio button; an unlisted value leaves all
            ' three as they were.
            Select Case curFldStd.AutoIdGen
                Case CesEnum_AutoIdGen.NewId
                    AutoIdGenRadioZero.Checked = True
                Case CesEnum_AutoIdGen.BindFill
                    AutoIdGenRadioOne.Checked = True
                Case CesEnum_AutoIdGen.BindNewId
                    AutoIdGenRadioTwo.Checked = True
            End Select
            '主键下拉选择框
            AutoIdGenRadioTwo.Visible = HasBindItself
            Me.AutoIdGenRadioZero.Enabled = Not HasBindItself
            Me.NoBindNoIdCheckBox.Enabled = HasBindItself
            UpdateBindChangeCheckBox()
            '未绑定不回写ID
            Me.NoBindNoIdCheckBox.Checked = curFldStd.NoBindNoId
            Me.NewIdBindChangeCheckBox.Checked = curFldStd.NewIdBindChg
            curFldStd = Nothing

            LoadBindings()
        ElseIf _stdType = CESEnum_StdType.barcode2d Then
            '2W码
            If Not _isBuiltInBarcode Then
                ' IIf picks which radio control to check: the single-G1 layout selects
                ' UseTypeOneRadio, and any other value selects UseTypeTwoRadio.
                IIf(_currentField.FldStdList.Item(0).UseTypeOf2dBarcode = CesEnum_UseTypeOf2dBarcode.Single_G1_H8W18,
                    UseTypeOneRadio, UseTypeTwoRadio).Checked = True
                InputStrCheckBox.Checked = _currentField.FldStdList.Item(0).BarcodeMia
                ContainFldNameCheckBox.Checked = _currentField.FldStdList.Item(0).BarcodeContainFldName '20221229

                LoadBarcodeBindings()
            Else
                ' Built-in barcodes show a link to another template instead: its id is kept in
                ' _currentTemplateId and only its name is displayed.
                OuterLinkCheckBox.Checked = (_currentField.FldStdList.Item(0).LinkType = CesEnum_2dBarcodeLinkType.SubTabbleIdNo)
                _currentTemplateId = _currentField.FldStdList.Item(0).LinkRtId
                LinkTmpTextBox.Text = _currentField.FldStdList.Item(0).LinkRtName
                LoadBindingRows()
            End If
        ElseIf _stdType = CESEnum_StdType.infoCollection Then
            LoadIdParts()
        ElseIf _stdType = CESEnum_StdType.SignTure Then
            If _currentField.StdType = CESEnum_StdType.SignTure Then
                _bindRtfIds = _currentField.FldStdList.Item(0).FldSign.BindRtfIds
                SignPadCheckBox.Checked = _currentField.FldStdList(0).FldSign.UseSignPad
                HwCheckBox.Checked = _currentField.FldStdList(0).FldSign.UseHW
            End If
            LoadTreeNodes(_bindRtfIds)
        ElseIf _stdType = CESEnum_StdType.OCRSTD Then
            LoadOcrParts()
        Else
            ApplyColumnWidths()
            ' RowCount is sized from the list first so AddFieldRow can write into existing rows by
            ' index.
            DynamicGrid.RowCount = _currentField.FldStdList.Count


            For i = 1 To _currentField.FldStdList.Count
                Dim FieldsStd As ESRtFldStd = _currentField.FldStdList.Item(i - 1)
                With FieldsStd
                    ' The first standard with no condition is held back and written to the last
                    ' row after the loop, and later rows move up one. Example with A, B, C where
                    ' only B has no condition: A goes to row 0, B is skipped (noCondIdx 2), C goes
                    ' to row 3-1-1 = 1, and B then fills row 2. Any later unconditioned entry is
                    ' written in order.
                    If .OpCond = "" And noCondIdx = 0 Then
                        noCondIdx = i
                    Else
                        Call AddFieldRow(i - 1 - IIf(noCondIdx > 0, 1, 0), .StdType, .StdId, .StdName, .DtName, .StdFilter, .StdFilterSpec,
                    .ListGrpSpec, .OpCond, .TreeSeparateFill, .MultiSel, .ListFill, .OpCond, .FilterNoMatch, .TreeRtnType,
                    .DistinctFromSelf, .CheckDescendant, .StdMia, .AutoPopup, .LimitExpand, .MergeFill, .SeparatorChar, .SortByNode,
                   .DropdownMode, .FillDirect)

                    End If
                End With

                FieldsStd = Nothing
            Next

            If noCondIdx > 0 Then
                With _currentField.FldStdList.Item(noCondIdx - 1)
                    Call AddFieldRow(DynamicGrid.RowCount - 1, .StdType, .StdId, .StdName, .DtName, .StdFilter, .StdFilterSpec,
                    .ListGrpSpec, .OpCond, .TreeSeparateFill, .MultiSel, .ListFill, .OpCond, .FilterNoMatch, .TreeRtnType,
                    .DistinctFromSelf, .CheckDescendant, .StdMia, .AutoPopup, .LimitExpand, .MergeFill, .SeparatorChar, .SortByNode,
                   .DropdownMode, .FillDirect)

                End With
            End If

            ' An empty standard list leaves no row to select.
            If DynamicGrid.RowCount = 0 Then
                Exit Sub
            End If


            LoadRowProperties(0)
        End If


    End Sub

    ''' <summary>
    ''' With parallel lists the condition column is shown and the filter column shrinks to 190, so
    ''' the two together (376) take about the 370 the filter column gets alone otherwise.
    ''' </summary>
    Private Sub ApplyColumnWidths()

        '列表排列顺序列设置
        If _stdType = CESEnum_StdType.ListRec_Parallel Then
            DynamicGrid.Columns(DynamicGrid.ColumnIndex(StandardOption.StdFilter)).Width = 190
            DynamicGrid.Columns(DynamicGrid.ColumnIndex(StandardOption.OpCond)).Visible = True
            DynamicGrid.Columns(DynamicGrid.ColumnIndex(StandardOption.OpCond)).Width = 186

        Else
            DynamicGrid.Columns(DynamicGrid.ColumnIndex(StandardOption.StdFilter)).Width = 370
            DynamicGrid.Columns(DynamicGrid.ColumnIndex(StandardOption.OpCond)).Visible = False

        End If
    End Sub


    ''' <summary>
    ''' Rebuilds AutoIdGrid from the field's id bindings. Setting RowCount to 0 first drops any rows
    ''' left from an earlier type before the grid is resized to the binding count.
    ''' </summary>
    Private Sub LoadBindings()

        Dim i As Integer

        AutoIdGrid.RowCount = 0

        AutoIdGrid.RowCount = _currentField.FldIdBinds.Count

        For i = 0 To _currentField.FldIdBinds.Count - 1
            With _currentField.FldIdBinds.Item(i)
                Call AddIdPartRow(i, .Type, .Content, CType(.BindRtfId, String), .BindRtfName, .PartId)

            End With
        Next

    End Sub
    '二维码编号部分
    Private Sub LoadBarcodeBindings()
        Dim i As Integer

        ' Uses the same reset-then-resize pattern as LoadBindings, but sets each row directly with
        ' the binding's content, bound name, part id and bound id.
        BarcodeBindGrid.RowCount = 0

        BarcodeBindGrid.RowCount = _currentField.FldIdBinds.Count

        For i = 0 To _currentField.FldIdBinds.Count - 1
            With _currentField.FldIdBinds.Item(i)
                BarcodeBindGrid.SetRow(i, .Content, .BindRtfName, .PartId, .BindRtfId)

            End With
        Next

    End Sub

    ''' <summary>
    ''' Fills the info-collection grid. Its last column holds a localized "supported" label or is
    ''' empty, depending on the part id.
    ''' </summary>
    Private Sub LoadIdParts()

        InfoCollectionGrid.RowCount = 0

        InfoCollectionGrid.RowCount = _currentField.FldIdBinds.Count

        Dim i As Integer
        Dim OCRPartType As String = ""
        Dim OCRFlags As String = "12345611"

        For i = 0 To _currentField.FldIdBinds.Count - 1
            With _currentField.FldIdBinds.Item(i)
                ' Contains does a substring test on the digit string, so part id 3 matches, a
                ' two-digit id such as 11 or 45 also matches, and 7 does not.
                If OCRFlags.Contains(.PartId.ToString) Then
                    OCRPartType = DpiScaler.LocalizeText("R58809", "支持") '支持
                Else
                    OCRPartType = "" '不支持
                End If

                InfoCollectionGrid.SetRow(i, .Content, .BindRtfId, .PartId, .BindRtfId, OCRPartType)
            End With
        Next

    End Sub

    ''' <summary>
    ''' Splits the field's bindings between two grids. Parts of OCR type 0 go to the main grid;
    ''' other parts go to the detail grid only when _hasOtherTables is set, and are otherwise not
    ''' shown.
    ''' </summary>
    Private Sub LoadOcrParts()
        Dim OCRTable As ESRtTable
        Dim i As Integer
        Dim stdocrm As ESStdOCRRepo = New ESStdOCRRepo
        Dim stdocr As ESStdOCR = New ESStdOCR
        Dim intTablesOcr As Integer = 0
        stdocrm.Connect(SessionContext.ConnState, "", "")
        stdocr = stdocrm.GetOne(Me._stdName)
        OcrMainGrid.RowCount = 0
        OcrDetailGrid.RowCount = 0

        '固定段信息处理
        For i = 0 To _currentField.FldIdBinds.Count - 1
            With _currentField.FldIdBinds.Item(i)
                '0为固定段信息

                If .OCRPartType = 0 Then
                    OcrMainGrid.Rows.Add(.Content, .Content, .BindRtfId, .PartId, .OCRPartType, .BindRtfId)

                Else
                    If _hasOtherTables Then
                        '增量OCR 版本
                        '当只选择 0-固定段信息时候，绑定到发票明细表

                        OcrDetailGrid.Rows.Add(.Content, ExcelAlgorithm.VatInvoiceOCRHelper.VatDetialTrans(.Content), .BindRtfId, .PartId, .OCRPartType, .BindRtfId)
                        If .BindRtfId <> 0 Then
                            ' Keeps the last non-zero bound field id among the detail parts; the
                            ' loop below uses it to pick the detail table.
                            intTablesOcr = .BindRtfId
                        End If
                    End If
                End If
            End With
        Next
        ' Shows the first table that is not one-column and contains that field id. With no bound
        ' id the loop ends at once and the combo box keeps its text.
        For Each OCRTable In _tables
            If intTablesOcr = 0 Then
                Exit For
            End If
            If OCRTable.Style <> CESEnum_TabStyle.OneColumn Then
                If OCRTable.Fields.ContainsId(intTablesOcr) Then
                    OcrDetailComboBox.Text = OCRTable.Name
                    Exit Sub
                End If
            End If
        Next
    End Sub

    '表单签名
    Private Sub LoadTreeNodes(ByVal bindRtfIds As String)

        Dim t As ESRtTable
        ' c is never assigned, so every node gets the default Color value.
        Dim c As Color

        ' Wrapping in || gives exact matching of each table.field pair. For "2.5||3.7" the text is
        ' "||2.5||3.7||", so field 5 of table 2 matches "||2.5||" while field 5 of table 3 does
        ' not.
        Dim cc As String = "||" & bindRtfIds & "||"


        For Each t In _tables
            ' Each table becomes a parent node keyed "T" plus its id, and its fields hang under
            ' that key as "F" plus the field id.
            SignTree.AddNode("T" & t.Id, t.Name, "", "", "", False, False, False, c, -1)
            Dim F As ESRtField
            For Each F In t.Fields
                ' Fields of unknown or non-text base type get no node.
                If F.BaseType = CESEnum_BaseType.UnknownType Or F.BaseType = CESEnum_BaseType.NonTextType Then
                    Continue For
                End If
                If bindRtfIds <> "" Then
                    If InStr(cc, "||" & t.Id.ToString & "." & F.Id.ToString & "||", CompareMethod.Text) >= 1 Then
                        SignTree.AddNode("F" & F.Id, F.Name, "T" & t.Id, "", "", False, False, True, c, -1)
                    Else
                        SignTree.AddNode("F" & F.Id, F.Name, "T" & t.Id, "", "", False, False, False, c, -1)
                    End If

                Else
                    SignTree.AddNode("F" & F.Id, F.Name, "T" & t.Id, "", "", False, False, False, c, -1)

                End If



            Next
        Next

    End Sub

    ''' <summary>
    ''' Writes one standard into DynamicGrid row index, which must already exist, so callers size
    ''' RowCount first. An empty separator becomes a comma, a non-zero FilterNoMatch is stored as 1,
    ''' and the OpCond value fills two cells.
    ''' </summary>
    Private Sub AddFieldRow(ByVal index As Integer,
                    ByVal StdType As CESEnum_StdType, ByVal StdId As Integer, ByVal StdName As String,
                    ByVal dt_name As String, Optional ByVal StdFilter As String = "", Optional ByVal StdFilterSpec As String = "",
                    Optional ByVal ListGrpSpec As String = "", Optional ByVal OpCond As String = "", Optional ByVal TreeSeparateFill As Integer = 1,
                    Optional ByVal MultiSel As Boolean = True, Optional ByVal ListFill As String = "", Optional ByVal ModiAllowed As String = "",
                    Optional ByVal FilterNoMatch As Integer = 0, Optional ByVal TreeRtnType As Integer = 0, Optional ByVal DistinctFromSelf As Integer = 1,
                    Optional ByVal CheckDescendant As Integer = 0, Optional ByVal StdMia As Integer = 0, Optional ByVal AutoPopup As Integer = -1,
                    Optional ByVal LimitExpand As Boolean = False, Optional ByVal MergeFill As Boolean = False, Optional ByVal SeparatorChar As String = "",
                    Optional ByVal SortByNode As Boolean = False, Optional ByVal DropdownMode As Boolean = False, Optional ByVal FillDirect As Integer = 0)

        If String.IsNullOrEmpty(SeparatorChar) Then SeparatorChar = ","

        DynamicGrid.SetRow(index, StdName, GetStdTypeName(StdType), StdFilter, OpCond, StdId, CInt(StdType), dt_name, StdFilterSpec, ListGrpSpec, TreeSeparateFill, MultiSel, ListFill, OpCond, "",
                   IIf(FilterNoMatch <> 0, 1, 0), TreeRtnType, DistinctFromSelf, CheckDescendant, StdMia, AutoPopup, LimitExpand, MergeFill, SeparatorChar, SortByNode, DropdownMode, FillDirect)

        ' Without a data-table name, cell 2 of the row is locked against editing.
        If dt_name = "" Then
            DynamicGrid.Rows(index).Cells(2).ReadOnly = True
        End If
    End Sub


    ''' <summary>
    ''' Looks up the localized type label by resource number. Parallel lists use R25711 and every
    ''' other type uses R25703 plus its numeric value, so a type worth 3 reads R25706.
    ''' </summary>
    Private Function GetStdTypeName(ByVal StdType As CESEnum_StdType) As String


        Select Case StdType
            Case CESEnum_StdType.ListRec_Parallel

                GetStdTypeName = DpiScaler.LocalizeText("R25711")

            Case Else
                GetStdTypeName = DpiScaler.LocalizeText("R" & CStr(25703 + CInt(StdType)))

        End Select

    End Function

    ''' <summary>
    ''' A bindrtfid of "0" means no bound field and is shown blank. Only form-variable parts keep
    ''' the bound-name cell editable.
    ''' </summary>
    Private Sub AddIdPartRow(ByVal index As Integer, ByVal type As CESEnum_IdPartType, ByVal content As Object, ByVal bindrtfid As String, ByVal bindrtfname As String, ByVal partid As Integer)
        If bindrtfid = "0" Then bindrtfid = ""

        AutoIdGrid.SetRow(index, GetIdPartTypeName(type), FormatIdPartValue(type, content), bindrtfname, CInt(type), partid, bindrtfid)
        If type <> CESEnum_IdPartType.BindRtfFldId Then
            AutoIdGrid.CellReadonly(index, BindingColumn.BindRtfName) = True
        End If

    End Sub


    ''' <summary>
    ''' System-variable and date parts store an enum code in content and show its localized name;
    ''' other parts show content as text.
    ''' </summary>
    Private Function FormatIdPartValue(ByVal type As CESEnum_IdPartType, ByVal content As Object) As String
        Select Case type
            Case CESEnum_IdPartType.SystemVar
                FormatIdPartValue = GetSysVarName(CType(content, CESEnum_IdSysVar))
            Case CESEnum_IdPartType.YMDVar
                FormatIdPartValue = GetYmdStyleName(CType(content, CESEnum_YmdStyle))
            Case Else
                FormatIdPartValue = CStr(content)
        End Select

    End Function

    ''' <summary>
    ''' Resource numbers step from R53628. Codes up to 2 are added directly (1 gives R53629), and
    ''' higher codes are shifted down by 5 (8 gives R53631).
    ''' </summary>
    Private Function GetSysVarName(ByVal var As CESEnum_IdSysVar) As String
        GetSysVarName = DpiScaler.LocalizeText("R" & CStr(53628 + CInt(var) - IIf(CInt(var) <= 2, 0, 5)))
    End Function

    ''' <summary>
    ''' Date styles read resource R53633 plus the style code.
    ''' </summary>
    Private Function GetYmdStyleName(ByVal var As CESEnum_YmdStyle) As String
        GetYmdStyleName = DpiScaler.LocalizeText("R" & CStr(53633 + CInt(var)), "YYMM")
    End Function

    ''' <summary>
    ''' Labels for the id-part type column; an unlisted type gets an empty label.
    ''' </summary>
    Private Function GetIdPartTypeName(ByVal type As CESEnum_IdPartType) As String

        Select Case type
            Case CESEnum_IdPartType.FixText
                GetIdPartTypeName = DpiScaler.LocalizeText("R53622", "固定文字")
            Case CESEnum_IdPartType.SystemVar
                GetIdPartTypeName = DpiScaler.LocalizeText("R53620", "系统变量")
            Case CESEnum_IdPartType.YMDVar
                GetIdPartTypeName = DpiScaler.LocalizeText("R53621", "日期变量")
            Case CESEnum_IdPartType.AutoId
                GetIdPartTypeName = DpiScaler.LocalizeText("R53623", "顺序号位数")
            '表单变量
            Case CESEnum_IdPartType.BindRtfFldId
                GetIdPartTypeName = DpiScaler.LocalizeText("R53653", "表单变量")
            Case Else
                GetIdPartTypeName = ""
        End Select

    End Function

End Class
End Namespace
