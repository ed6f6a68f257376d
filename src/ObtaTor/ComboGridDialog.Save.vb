' Edits and saves the data standards attached to one form field. UpdateStdPanels picks the tab
' page and form height for the chosen standard type, checking the login feature level. It also
' records whether the chosen barcode is the built-in one. UpdateRadioPanels and
' RefreshTableControls show or hide options by standard type and by the current table's style.
' OnSaveClick reads whichever grid matches _stdType, checks it, builds ESRtFldStd objects, writes
' them to _currentField and saves through _fieldRepo. The shared state (_stdType, _stdName,
' _autoNumberCode, _isBuiltInBarcode, _bindRtfIds) must be set by the panel code before Save is
' clicked. Option Compare Text makes = and InStr string tests in this file case-insensitive.
Option Compare Text

Imports ObtaTor

Namespace ObtaTor
Partial Friend Class ComboGridDialog

    Inherits BaseDialogForm



#Region "Variant"

#End Region

    ''' <summary>
    ''' Sets the layout for standard type bType. The tall tabbed form is used for configurable
    ''' types, and the short form otherwise. In every tabbed branch, MainTabControl is cleared
    ''' first, so only that type's page (or AutoId's pair) remains.
    ''' </summary>
    Private Sub UpdateStdPanels(ByVal bType As CESEnum_StdType)
        Dim tmpTable As ESRtTable
        ' RefreshCheckBox is shown only for the two types whose save code writes it to
        ' StdValRefresh.
        RefreshCheckBox.Visible = bType = CESEnum_StdType.FldListGrp1 OrElse
            bType = CESEnum_StdType.BarcodeFill

        ' eSign and RecognizeText also need login feature levels of at least 5 and 7. Below those
        ' levels they fall to the short form with no tabs.
        Dim showTabs As Boolean = bType = CESEnum_StdType.AutoId OrElse
            bType = CESEnum_StdType.PaperArea OrElse
            bType = CESEnum_StdType.FillPanel OrElse
            bType = CESEnum_StdType.FldFill OrElse
            bType = CESEnum_StdType.BarcodeFill OrElse
            bType = CESEnum_StdType.IDReader OrElse
            (bType = CESEnum_StdType.eSign And SessionContext.ConnState.loginInfo.feature >= 5) OrElse
            (bType = CESEnum_StdType.RecognizeText And SessionContext.ConnState.loginInfo.feature >= 7)
        MainTabControl.Visible = showTabs

        ' IIf yields an Object, and the product is converted to the Integer Height. For example, a
        ' DpiScale of 1.5 gives 751 * 1.5 = 1126.5, which becomes 1126 under banker's rounding.
        Me.Height = IIf(showTabs, 751, 170) * DpiScaler.DpiScale
        If showTabs Then
            DropDownMiaCheckBox.Visible = False
            If bType = CESEnum_StdType.AutoId Then
                BasicTabPage.Text = GetStdTypeName(bType)
                MainTabControl.TabPages.Clear()
                MainTabControl.TabPages.Add(BasicTabPage)

                ' The advanced page is added only when IsAutoNumberUnused returns True, so a used
                ' auto-number shows only the basic page.
                If IsAutoNumberUnused() Then
                    MainTabControl.TabPages.Add(AdvancedTabPage)
                End If
            ElseIf bType = CESEnum_StdType.BarcodeFill Then
                ''二维码配置
                Dim opBarcode As ESStd2dBarCode
                ' The barcode definition is looked up by _autoNumberCode. The repository is
                ' connected before GetOne.
                Dim opBarcodeRepo As New ESStd2dBarCodeRepo
                opBarcodeRepo.Connect(SessionContext.ConnState, "", "")
                opBarcode = opBarcodeRepo.GetOne(_autoNumberCode)

                ' Kept in a field because OnSaveClick repeats this test to decide which grid
                ' (ScanFillGrid or BarcodeBindGrid) to save.
                _isBuiltInBarcode = opBarcode.BuiltIn AndAlso opBarcode.BuiltInId = 20

                If Not _isBuiltInBarcode Then
                    ' Barcodes that are not built-in with BuiltInId 20 get the binding page; that
                    ' one barcode gets the scan-fill page.
                    BarcodeTabPage.Text = DpiScaler.LocalizeText("R29435", "二维码配置")
                    MainTabControl.TabPages.Clear()
                    MainTabControl.TabPages.Add(BarcodeTabPage)
                Else
                    ScanFillTabPage.Text = DpiScaler.LocalizeText("R58828", "二维码填报属性")
                    MainTabControl.TabPages.Clear()
                    MainTabControl.TabPages.Add(ScanFillTabPage)
                End If
            ElseIf bType = CESEnum_StdType.IDReader Then
                ' The ID reader type uses the PageInfoCollection page, which holds
                ' InfoCollectionGrid read by OnSaveClick.
                PageInfoCollection.Text = DpiScaler.LocalizeText("R29447", "身份证读卡器配置")
                MainTabControl.TabPages.Clear()
                MainTabControl.TabPages.Add(PageInfoCollection)

            ElseIf bType = CESEnum_StdType.eSign Then
                If SessionContext.ConnState.loginInfo.feature < 5 Then
                    Exit Sub
                End If
                ' The signature page holds SignTree, whose checked child nodes become the saved
                ' FldSign.BindRtfIds.
                PageSignature.Text = DpiScaler.LocalizeText("R58808", "电子签章配置")
                MainTabControl.TabPages.Clear()
                MainTabControl.TabPages.Add(PageSignature)

            ElseIf bType = CESEnum_StdType.RecognizeText Then
                If SessionContext.ConnState.loginInfo.feature < 7 Then
                    Exit Sub
                End If
                PageOcr.Text = DpiScaler.LocalizeText("R58812", "文字识别")
                ' On a Normal table, the main OCR combo is locked to the current table. Every
                ' non-Normal table in _tables is offered as a detail table.
                If _currentTable.Style = CESEnum_TabStyle.Normal Then
                    OcrMainLabel.Enabled = False
                    OcrMainComboBox.Enabled = False
                    OcrMainComboBox.Text = _currentTable.Name
                    Dim detailTableNames As New ArrayList
                    Dim mainTableNames As New ArrayList
                    mainTableNames.Add(_currentTable.Name)
                    For Each tmpTable In _tables
                        ' detailTableNames collects the tables whose style is not Normal. They fill
                        ' OcrDetailComboBox, and OcrDetailTabPage is removed when there are none.
                        If Not tmpTable.Style = CESEnum_TabStyle.Normal Then
                            _hasOtherTables = True
                            detailTableNames.Add(tmpTable.Name)
                        End If
                    Next
                    OcrMainComboBox.DataSource = mainTableNames
                    OcrDetailComboBox.DataSource = detailTableNames
                    ' The detail OCR tab is dropped when no detail table was found, leaving only
                    ' the main grid.
                    If Not _hasOtherTables Then
                        OcrTabControl.TabPages.Remove(OcrDetailTabPage)
                    End If
                Else
                    ' On a non-Normal current table, the detail OCR tab is always removed, so only
                    ' OcrMainGrid rows can be bound.
                    OcrMainLabel.Enabled = False
                    OcrMainComboBox.Enabled = False
                    OcrMainComboBox.Text = _currentTable.Name
                    OcrTabControl.TabPages.Remove(OcrDetailTabPage)
                End If


                MainTabControl.TabPages.Clear()
                MainTabControl.TabPages.Add(PageOcr)

            Else
                ' The other tabbed types (PaperArea, FillPanel, FldFill) share FieldTabPage,
                ' captioned with the type's name. Their rows come from DynamicGrid at save time.
                FieldTabPage.Text = GetStdTypeName(bType)
                MainTabControl.TabPages.Clear()
                MainTabControl.TabPages.Add(FieldTabPage)
            End If
        Else
            ' DropDownMiaCheckBox is shown only for FunBtn and only on the short form; its value is
            ' saved as StdMia.
            DropDownMiaCheckBox.Visible = (bType = CESEnum_StdType.FunBtn)
        End If

    End Sub

    ''' <summary>
    ''' Shows the tree options only for PaperArea and the list options only for FillPanel; any other
    ''' type hides both.
    ''' </summary>
    Private Sub UpdateRadioPanels(ByVal bType As CESEnum_StdType)
        TreeGroupBox.Visible = (bType = CESEnum_StdType.PaperArea)
        ListGroupBox.Visible = (bType = CESEnum_StdType.FillPanel)

    End Sub

    ''' <summary>
    ''' Matches option visibility to the current table's style. Both tree fill radios are disabled
    ''' unconditionally.
    ''' </summary>
    Private Sub RefreshTableControls()
        TreeFillOneRadio.Enabled = False
        TreeFillTwoRadio.Enabled = False

        ' On a Normal table, the no-match, distinct and limit-expand options are hidden. Other
        ' styles show them and enable multi-select.
        If _currentTable.Style = CESEnum_TabStyle.Normal Then
            NoMatchListCheckBox.Visible = False
            NoMatchTreeCheckBox.Visible = False
            SetDistinctFromSelfVisible(False)
            LimitExpandCheckBox.Visible = False
        Else
            ListMultiCheckBox.Enabled = True
            NoMatchListCheckBox.Visible = True
            NoMatchTreeCheckBox.Visible = True
            SetDistinctFromSelfVisible(True)
            LimitExpandCheckBox.Visible = True
        End If

        ' The direct-fill option appears only for a PanelMain table whose current field has
        ' HeadMark 0.
        FillDirectRightCheck.Visible = (_currentTable.Style = CESEnum_TabStyle.PanelMain) AndAlso _currentField.HeadMark = 0
    End Sub

    Private Sub OnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click

        ' Setting Cancel before Close is what the caller sees as the dialog's result.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Resets the selection to type 0 with an empty auto-number code and no current row. With the
    ''' code empty, a later OK saves nothing and leaves the dialog open.
    ''' </summary>
    Private Sub OnClearStdClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearStdButton.Click
        _stdType = 0
        _stdName = ""
        _autoNumberCode = ""
        _currentRow = -1
        UpdateStdPanels(_stdType)

    End Sub

    ''' <summary>
    ''' Builds the field's standard list from the controls for _stdType and checks it. It assigns
    ''' the list to _currentField and saves through _fieldRepo, then initializes the auto-id maximum
    ''' when _autoId is set. Only then does it close with OK; on any raised error the dialog stays
    ''' open.
    ''' </summary>
    Private Sub OnSaveClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        Dim opFldStds As New ESRtFldStds
        Dim opStd As ESRtFldStd
        Dim opStd1 As ESRtFldStd
        Dim opFldIdBind As ESRtFldStd_BindTo
        Dim rowIdx As Integer

        Dim opFldFillOpCond As New ESRtFldStd
        ' Counts FldFill rows whose OpCond is empty; a second such row raises 25685.
        Dim emptyFillOpCondRowCount As Integer = 0
        ' When True, the field's OpCondSpec is cleared before saving.
        Dim reSaveOpCond As Boolean = False

        ' Runtime errors and exceptions below, including the Err.Raise and Throw near the end,
        ' jump to SaveError.
        On Error GoTo SaveError
        ' Runs before any grid is read, so whatever it writes into the grids is included in this
        ' save.
        Call SaveRowProperties()
        ' An empty auto-number code means no standard is chosen: nothing is built, saved or
        ' closed.
        If _autoNumberCode = "" Then
        Else
            ' Relies on enum order: every type numerically below PaperArea, plus CombinedBarcode,
            ' is saved as one standard built from the dialog's own fields.
            If (_stdType < CESEnum_StdType.PaperArea) _
                OrElse _stdType = CESEnum_StdType.CombinedBarcode Then
                reSaveOpCond = True
                opStd1 = New ESRtFldStd

                With opStd1
                    ' CInt fails on a non-numeric code, which goes to SaveError.
                    .StdId = CInt(_autoNumberCode)
                    .StdName = _stdName
                    .StdType = _stdType
                    If _stdType = CESEnum_StdType.FldListGrp1 Then
                        .StdValRefresh = Me.RefreshCheckBox.Checked  '按选中的记录动态填充
                    End If

                    If _stdType = CESEnum_StdType.AutoId Then
                        ' Switch returns the value paired with the first checked radio, e.g. only
                        ' the third radio checked gives 2. It returns Nothing if none is checked.
                        .AutoIdGen = Interaction.Switch(AutoIdGenRadioZero.Checked, 0, AutoIdGenRadioOne.Checked, 1, AutoIdGenRadioTwo.Checked, 2)
                        .NoBindNoId = NoBindNoIdCheckBox.Checked
                        .NewIdBindChg = NewIdBindChangeCheckBox.Checked
                    End If

                    If _stdType = CESEnum_StdType.FunBtn Then
                        .StdMia = DropDownMiaCheckBox.Checked
                    End If

                End With
                opFldStds.Add(opStd1)
                ' AutoIdGrid row i updates _currentField.FldIdBinds(i), so FldIdBinds must hold at
                ' least as many items as the grid has rows. Rows of part type BindRtfFldId must
                ' name a bound field, otherwise error 25684 is raised.
                If (_stdType = CESEnum_StdType.AutoId) And _currentField.HasBindFld Then
                    For rowIdx = 0 To AutoIdGrid.RowCount - 1
                        opFldIdBind = _currentField.FldIdBinds.Item(rowIdx)
                        If Me.AutoIdGrid.Text(rowIdx, BindingColumn.PartType) = CESEnum_IdPartType.BindRtfFldId Then
                            If Me.AutoIdGrid.Text(rowIdx, BindingColumn.BindRtfId) = "" Then
                                ErrorControl.RaiseError(25684)
                            End If
                            With opFldIdBind
                                .BindRtfId = Me.AutoIdGrid.Text(rowIdx, BindingColumn.BindRtfId)
                                .BindRtfName = Me.AutoIdGrid.Text(rowIdx, BindingColumn.BindRtfName)
                            End With
                        End If
                        opStd1.BindList.Add(opFldIdBind)
                    Next
                End If
            ElseIf _stdType = CESEnum_StdType.BarcodeFill Then
                '需要保存二维码填充属性的情况
                reSaveOpCond = True

                ' This is the same test that chose ScanFillTabPage. The built-in barcode with
                ' BuiltInId 20 saves a fill template with new binds; other barcodes save binds
                ' from BarcodeBindGrid.
                If _isBuiltInBarcode Then

                    ' A fill template must be picked before the scan-fill standard can be saved.
                    If String.IsNullOrEmpty(_currentTemplateId) Then
                        ErrorControl.RaiseError(58822, DpiScaler.LocalizeText("R58822", "请选择要填报的模板"))
                    End If


                    '二维码填报保存
                    opStd1 = New ESRtFldStd

                    With opStd1
                        .StdId = CInt(_autoNumberCode)
                        .StdName = _stdName
                        .StdType = _stdType
                        .UseTypeOf2dBarcode = CesEnum_UseTypeOf2dBarcode.Fill
                        ' A checked outer-link box saves MustChoose; otherwise Advance is saved.
                        .LinkType = IIf(OuterLinkCheckBox.Checked, CesEnum_2dBarcodeLinkType.MustChoose, CesEnum_2dBarcodeLinkType.Advance)
                        .StdValRefresh = Me.RefreshCheckBox.Checked  '按选中的记录动态填充

                        .LinkRtId = _currentTemplateId
                        .LinkRtName = LinkTmpTextBox.Text

                    End With
                    opFldStds.Add(opStd1)

                    ' At least one mapping row is required.
                    If Me.ScanFillGrid.RowCount = 0 Then
                        ErrorControl.RaiseError(58823, DpiScaler.LocalizeText("R58823", "请添加绑定字段"))
                    End If

                    ' Duplicate check: sRepeatTest is a comma list opened by a sentinel, so every
                    ' name has a leading comma. After rows A and B it reads "REPEATTEST,A,B,". A
                    ' third row A matches ",A," and raises 58800. Names are added only when their
                    ' ToFldId is filled.
                    Dim sRepeatTest As String = "REPEATTEST,"
                    For rowIdx = 0 To Me.ScanFillGrid.RowCount - 1
                        opFldIdBind = New ESRtFldStd_BindTo
                        If String.IsNullOrEmpty(Me.ScanFillGrid.Text(rowIdx, FieldMapColumn.ToFldName)) Then
                            ErrorControl.RaiseError(58824, DpiScaler.LocalizeText("R58824", "请选择目的模板数据项"))
                        End If
                        If InStr(sRepeatTest, "," & Me.ScanFillGrid.Text(rowIdx, FieldMapColumn.ToFldName) & ",", vbTextCompare) > 0 Then
                            ErrorControl.RaiseError(58800, DpiScaler.LocalizeText("R58800", "两个不同的表单变量不能绑定同一个字段"))
                        End If
                        If Not String.IsNullOrEmpty(Me.ScanFillGrid.Text(rowIdx, FieldMapColumn.ToFldId)) Then
                            sRepeatTest &= Me.ScanFillGrid.Text(rowIdx, FieldMapColumn.ToFldName) & ","
                        End If
                        With opFldIdBind
                            .BindRtfId = Me.ScanFillGrid.Text(rowIdx, FieldMapColumn.FldId)
                            .BindRtfName = Me.ScanFillGrid.Text(rowIdx, FieldMapColumn.FldName)
                            ' The target field id is stored as PartId and its name as Content. The
                            ' source field goes in BindRtfId and BindRtfName.
                            .PartId = PubFunc.Str2Int(Me.ScanFillGrid.Text(rowIdx, FieldMapColumn.ToFldId))
                            .Content = Me.ScanFillGrid.Text(rowIdx, FieldMapColumn.ToFldName)
                        End With
                        opStd1.BindList.Add(opFldIdBind)
                    Next

                Else

                    opStd1 = New ESRtFldStd

                    With opStd1
                        .StdId = CInt(_autoNumberCode)
                        .StdName = _stdName
                        .StdType = _stdType
                        ' The first use-type radio saves Fill; otherwise SaveImage is saved.
                        .UseTypeOf2dBarcode = IIf(UseTypeOneRadio.Checked, CesEnum_UseTypeOf2dBarcode.Fill, CesEnum_UseTypeOf2dBarcode.SaveImage)
                        .StdValRefresh = Me.RefreshCheckBox.Checked  '按选中的记录动态填充

                        .BarcodeMia = IIf(InputStrCheckBox.Checked, True, False)
                        .BarcodeContainFldName = Me.ContainFldNameCheckBox.Checked

                    End With
                    opFldStds.Add(opStd1)

                    ' Same sentinel scheme as above, keyed on FldName. A name is recorded only
                    ' when its row's RtfId is non-zero.
                    Dim sRepeatTest As String = "REPEATTEST,"
                    Dim hasBinding As Boolean = False
                    For rowIdx = 0 To Me.BarcodeBindGrid.RowCount - 1
                        ' BarcodeBindGrid row i updates FldIdBinds(i), so the field must already
                        ' hold one bind per grid row.
                        opFldIdBind = _currentField.FldIdBinds.Item(rowIdx)
                        If InStr(sRepeatTest, "," & Me.BarcodeBindGrid.Text(rowIdx, PartColumn.FldName) & ",", vbTextCompare) > 0 Then
                            ErrorControl.RaiseError(58800, DpiScaler.LocalizeText("R58800", "两个不同的表单变量不能绑定同一个字段"))
                        End If
                        If (Me.BarcodeBindGrid.Text(rowIdx, PartColumn.RtfId) <> 0) Then
                            sRepeatTest &= Me.BarcodeBindGrid.Text(rowIdx, PartColumn.FldName) & ","
                        End If

                        If Me.BarcodeBindGrid.Text(rowIdx, PartColumn.RtfId) <> 0 Then
                            hasBinding = True
                        End If

                        With opFldIdBind
                            .BindRtfId = Me.BarcodeBindGrid.Text(rowIdx, PartColumn.RtfId)
                            .BindRtfName = Me.BarcodeBindGrid.Text(rowIdx, PartColumn.FldName)
                        End With
                        opStd1.BindList.Add(opFldIdBind)
                    Next
                    ' Raises 25684 unless at least one row has a non-zero RtfId.
                    If Not hasBinding Then
                        ErrorControl.RaiseError(25684)
                    End If
                End If




            ElseIf _stdType = CESEnum_StdType.IDReader Then
                reSaveOpCond = True
                opStd1 = New ESRtFldStd

                With opStd1
                    .StdId = CInt(_autoNumberCode)
                    .StdName = _stdName
                    .StdType = _stdType
                End With
                opFldStds.Add(opStd1)

                ' The list starts empty; PubFunc.ItemExists tests each FldName against it, and
                ' AppItemToList adds names other than "0".
                Dim sRepeatTest As String = ""
                Dim hasBinding As Boolean = False
                For rowIdx = 0 To Me.InfoCollectionGrid.RowCount - 1
                    ' InfoCollectionGrid rows map by index onto FldIdBinds.
                    opFldIdBind = _currentField.FldIdBinds.Item(rowIdx)
                    If PubFunc.ItemExists(Me.InfoCollectionGrid.Text(rowIdx, PartFieldColumn.FldName), sRepeatTest, ",") Then
                        ErrorControl.RaiseError(58800, DpiScaler.LocalizeText("R58800", "两个不同的表单变量不能绑定同一个字段"))
                    End If
                    If (Me.InfoCollectionGrid.Text(rowIdx, PartFieldColumn.FldName) <> "0") Then
                        PubFunc.AppItemToList(Me.InfoCollectionGrid.Text(rowIdx, PartFieldColumn.FldName), sRepeatTest, ",", True)
                    End If

                    If Me.InfoCollectionGrid.Text(rowIdx, PartFieldColumn.RtfId) <> 0 Then
                        hasBinding = True
                    End If

                    ' Row index 10 may bind only a field whose base type is Image; otherwise 29448
                    ' is raised.
                    If rowIdx = 10 Then
                        '照片
                        If Me.InfoCollectionGrid.Text(rowIdx, PartFieldColumn.RtfId) <> 0 And GetFieldBaseType(Me.InfoCollectionGrid.Text(rowIdx, PartFieldColumn.RtfId)) <> CESEnum_BaseType.Image Then
                            ErrorControl.RaiseError(29448, DpiScaler.LocalizeText("R29448", "照片只能与数据类型为图片的字段绑定"))
                        End If
                    End If

                    With opFldIdBind
                        .BindRtfId = Me.InfoCollectionGrid.Text(rowIdx, PartFieldColumn.RtfId)
                        .BindRtfName = Me.InfoCollectionGrid.Text(rowIdx, PartFieldColumn.FldName)
                    End With

                    opStd1.BindList.Add(opFldIdBind)
                Next
                ' Raises 25684 unless at least one row has a non-zero RtfId.
                If Not hasBinding Then
                    ErrorControl.RaiseError(25684)
                End If
            ElseIf _stdType = CESEnum_StdType.eSign Then
                reSaveOpCond = True
                opStd1 = New ESRtFldStd

                With opStd1
                    .StdId = CInt(_autoNumberCode)
                    .StdName = _stdName
                    .StdType = _stdType
                End With

                ' Each checked child under a top node gives a key: parent key without its leading
                ' T's, a dot, then child key without its leading F's. Parent "T12" with child "F7"
                ' gives "12.7".
                Dim signKeys As New ArrayList
                For Each node As TreeNode In Me.SignTree.Nodes
                    For Each node1 As TreeNode In node.Nodes
                        If node1.Checked Then
                            signKeys.Add(SignTree.GetKeyByNode(node).TrimStart("T"c) & "." & SignTree.GetKeyByNode(node1).TrimStart("F"c))
                        End If
                    Next
                Next
                If signKeys.Count > 0 Then
                    ' The sort is by string, so "10.1" comes before "2.3".
                    signKeys.Sort()
                End If
                ' Cleared first so keys from an earlier save are not carried over. The sorted keys
                ' are then joined with "||".
                _bindRtfIds = ""
                For Each signKey As String In signKeys
                    PubFunc.AppItemToList(signKey, _bindRtfIds, "||", False)
                Next
                opStd1.FldSign.BindRtfIds = _bindRtfIds

                ' The pad and HW flags are saved alongside the bound ids in FldSign.
                opStd1.FldSign.UseSignPad = SignPadCheckBox.Checked
                opStd1.FldSign.UseHW = HwCheckBox.Checked
                opFldStds.Add(opStd1)
            ElseIf _stdType = CESEnum_StdType.RecognizeText Then
                reSaveOpCond = True
                opStd1 = New ESRtFldStd

                With opStd1
                    .StdId = CInt(_autoNumberCode)
                    .StdName = _stdName
                    .StdType = _stdType
                End With
                opFldStds.Add(opStd1)

                Dim sRepeatTest As String = ""
                Dim hasBinding As Boolean = False
                ' OcrMainGrid row i maps to FldIdBinds(i). Binds already marked 1 are skipped; the
                ' rest are saved with part type 0.
                For rowIdx = 0 To Me.OcrMainGrid.RowCount - 1
                    opFldIdBind = _currentField.FldIdBinds.Item(rowIdx)
                    ' Rows marked as image parts are skipped here and handled by the OcrDetailGrid
                    ' loop; text parts are saved with OCRPartType 0.
                    If opFldIdBind.OCRPartType <> 1 Then
                        '不是图片内容框
                        If PubFunc.ItemExists(Me.OcrMainGrid.Text(rowIdx, PartContentColumn.FldName), sRepeatTest, ",") Then
                            ErrorControl.RaiseError(58800, DpiScaler.LocalizeText("R58800", "两个不同的表单变量不能绑定同一个字段"))
                        End If
                        If (Me.OcrMainGrid.Text(rowIdx, PartContentColumn.FldName) <> "0") Then
                            PubFunc.AppItemToList(Me.OcrMainGrid.Text(rowIdx, PartContentColumn.FldName), sRepeatTest, ",", True)
                        End If

                        If Me.OcrMainGrid.Text(rowIdx, PartContentColumn.RtfId) <> 0 Then
                            hasBinding = True
                        End If

                        With opFldIdBind
                            .BindRtfId = Me.OcrMainGrid.Text(rowIdx, PartContentColumn.RtfId)
                            .BindRtfName = Me.OcrMainGrid.Text(rowIdx, PartContentColumn.FldName)
                            .OCRPartType = 0
                        End With

                        opStd1.BindList.Add(opFldIdBind)
                    End If

                Next
                ' tmpRowCount is the number of type-0 binds just added. Detail row i maps to
                ' FldIdBinds(i + tmpRowCount): with three text binds, detail row 0 uses
                ' FldIdBinds(3). FldIdBinds must therefore list text parts before image parts.
                Dim tmpRowCount As Integer = opStd1.BindList.Count
                For rowIdx = 0 To Me.OcrDetailGrid.RowCount - 1
                    ''先取原先的字段，加上已存在的字段的数量之后，就是身份证字段了
                    opFldIdBind = _currentField.FldIdBinds.Item(rowIdx + tmpRowCount)
                    ' sRepeatTest carries over from the OcrMainGrid loop, so a field bound by a
                    ' text part cannot also be bound by an image part.
                    If opFldIdBind.OCRPartType <> 0 Then
                        '不是文字内容框
                        If PubFunc.ItemExists(Me.OcrDetailGrid.Text(rowIdx, PartContentColumn.FldName), sRepeatTest, ",") Then
                            ErrorControl.RaiseError(58800, DpiScaler.LocalizeText("R58800", "两个不同的表单变量不能绑定同一个字段"))
                        End If
                        If (Me.OcrDetailGrid.Text(rowIdx, PartContentColumn.FldName) <> "0") Then
                            PubFunc.AppItemToList(Me.OcrDetailGrid.Text(rowIdx, PartContentColumn.FldName), sRepeatTest, ",", True)
                        End If

                        If Me.OcrDetailGrid.Text(rowIdx, PartContentColumn.RtfId) <> 0 Then
                            hasBinding = True
                        End If

                        With opFldIdBind
                            .BindRtfId = Me.OcrDetailGrid.Text(rowIdx, PartContentColumn.RtfId)
                            .BindRtfName = Me.OcrDetailGrid.Text(rowIdx, PartContentColumn.FldName)
                            .OCRPartType = 1
                        End With
                        opStd1.BindList.Add(opFldIdBind)
                    End If
                Next

                ' Raises 25684 unless a row in either grid has a non-zero RtfId.
                If Not hasBinding Then
                    ErrorControl.RaiseError(25684)
                End If

            Else
                ' All remaining types save one standard per DynamicGrid row, in row order.
                For rowIdx = 0 To Me.DynamicGrid.RowCount - 1

                    ' A StdList row without ListFill is selected and loaded into the property
                    ' panel before 25217 is raised, so the user sees that row.
                    If Me.DynamicGrid.Text(rowIdx, StandardOption.StdType) = CESEnum_StdType.StdList Then
                        If String.IsNullOrEmpty(Me.DynamicGrid.Text(rowIdx, StandardOption.ListFill)) Then
                            Me.DynamicGrid.SelectedRow(rowIdx)
                            LoadRowProperties(rowIdx)
                            ErrorControl.RaiseError(25217)
                        End If

                    End If
                    ' On a Normal table, a multi-select StdList row must also have MergeFill,
                    ' otherwise 29478 is raised.
                    If Me.DynamicGrid.Text(rowIdx, StandardOption.StdType) = CESEnum_StdType.StdList AndAlso _currentTable.Style = CESEnum_TabStyle.Normal AndAlso CBool(Me.DynamicGrid.Text(rowIdx, StandardOption.MultiSel)) AndAlso Not CBool(Me.DynamicGrid.Text(rowIdx, StandardOption.MergeFill)) Then
                        Me.DynamicGrid.SelectedRow(rowIdx)
                        LoadRowProperties(rowIdx)

                        ErrorControl.RaiseError(29478) '多选应该设置合并单元格填充
                    End If



                    opStd = New ESRtFldStd
                    With opStd
                        .StdId = CInt(Me.DynamicGrid.Text(rowIdx, StandardOption.StandardId))
                        .StdName = Me.DynamicGrid.Text(rowIdx, StandardOption.StdName)
                        .StdType = CInt(Me.DynamicGrid.Text(rowIdx, StandardOption.StdType))
                        .StdFilter = Me.DynamicGrid.Text(rowIdx, StandardOption.StdFilter)
                        .StdFilterSpec = Me.DynamicGrid.Text(rowIdx, StandardOption.StdFilterSpec)
                        .ListGrpSpec = Me.DynamicGrid.Text(rowIdx, StandardOption.StdFilterListGrp)
                        .DtName = Me.DynamicGrid.Text(rowIdx, StandardOption.DtName)
                        .TreeSeparateFill = CBool(Me.DynamicGrid.Text(rowIdx, StandardOption.TreeSeparateFill))
                        .MultiSel = Me.DynamicGrid.Text(rowIdx, StandardOption.MultiSel)
                        .ListFill = Me.DynamicGrid.Text(rowIdx, StandardOption.ListFill)
                        ' FilterNoMatch, TreeRtnType and DistinctFromSelf are set only by the text
                        ' "1". CheckDescendant is 0 only for "0", so an empty cell gives 1.
                        .FilterNoMatch = IIf(Me.DynamicGrid.Text(rowIdx, StandardOption.FilterNoMatch) = "1", True, False)
                        .TreeRtnType = IIf(Me.DynamicGrid.Text(rowIdx, StandardOption.TreeRtnType) = "1", 1, 0)
                        .DistinctFromSelf = IIf(Me.DynamicGrid.Text(rowIdx, StandardOption.DistinctFromSelf) = "1", 1, 0)
                        .CheckDescendant = IIf(Me.DynamicGrid.Text(rowIdx, StandardOption.CheckDescendant) = "0", 0, 1)
                        .StdMia = Me.DynamicGrid.Text(rowIdx, StandardOption.StandardMia)
                        .AutoPopup = Me.DynamicGrid.Text(rowIdx, StandardOption.AutoPopup)
                        .LimitExpand = Me.DynamicGrid.Text(rowIdx, StandardOption.LimitExpand)
                        .MergeFill = Me.DynamicGrid.Text(rowIdx, StandardOption.MergeFill)
                        .SeparatorChar = Me.DynamicGrid.Text(rowIdx, StandardOption.SeparatorChar)
                        .SortByNode = Me.DynamicGrid.Text(rowIdx, StandardOption.SortByNode)
                        .DropdownMode = Me.DynamicGrid.Text(rowIdx, StandardOption.DropdownMode)
                        .FillDirect = Me.DynamicGrid.Text(rowIdx, StandardOption.FillDirect)

                        ' FldFill numbering: a row with a condition gets its index minus the empty
                        ' rows seen before it, and the empty-condition row gets No = RowCount.
                        ' With four rows and row 1 empty, the Nos are 0, 4, 1, 2.
                        If _stdType = CESEnum_StdType.FldFill Then
                            .OpCond = Me.DynamicGrid.Text(rowIdx, StandardOption.OpCond)
                            If .OpCond = "" Then
                                ' A lone FldFill row without a condition shows a message and
                                ' leaves the sub directly, saving nothing and keeping the dialog
                                ' open.
                                If Me.DynamicGrid.RowCount = 1 Then
                                    ErrorControl.EchoMsg(DpiScaler.LocalizeText(CStr(29444), "请设置应用条件"))
                                    Exit Sub
                                Else
                                    emptyFillOpCondRowCount += 1
                                    If emptyFillOpCondRowCount > 1 Then
                                        ''不允许同时存在两个条件值都为空的情况
                                        ErrorControl.RaiseError(25685)
                                    End If
                                    .No = Me.DynamicGrid.RowCount

                                End If
                            Else
                                .No = rowIdx - emptyFillOpCondRowCount
                                ' A condition without its OpCondSpec forces the field's OpCondSpec
                                ' to be cleared.
                                If (Me.DynamicGrid.Text(rowIdx, StandardOption.OpCondSpec) = "") Then
                                    reSaveOpCond = True
                                End If
                            End If
                        Else
                            ' Non-FldFill rows always clear OpCondSpec and are numbered by row
                            ' index.
                            reSaveOpCond = True
                            .No = rowIdx
                        End If

                    End With
                    ' The empty-condition FldFill row is held back here so it can be appended
                    ' after all conditioned rows.
                    If opStd.OpCond = "" And _stdType = CESEnum_StdType.FldFill Then
                        opFldFillOpCond = opStd
                    Else
                        opFldStds.Add(opStd)
                    End If
                Next
                ' At most one empty-condition row gets past the check above, so this adds that
                ' single fallback standard last.
                If emptyFillOpCondRowCount > 0 Then
                    opFldStds.Add(opFldFillOpCond)
                End If

            End If

            With _currentField
                .FldStdList = opFldStds
                ' The field shows its standard (data spec column) by the chosen type, first id and names.
                .StdType = _stdType : .StdId = Val(_autoNumberCode) : .StdName = _stdName
                If reSaveOpCond Then
                    .OpCondSpec = ""
                End If
            End With

            ' A failed save is raised with the repository's error number and text, reaching
            ' SaveError before the dialog can close.
            If Not _fieldRepo.SaveStds(_currentField) Then
                Err.Raise(_fieldRepo.ErrNumber, Nothing, _fieldRepo.ErrDescription)

            End If

            ''修改条码自增id最大值
            If Not (_autoId Is Nothing) Then
                ' Runs only after the field's standards were saved. If InitMax fails, the
                ' Exception goes to SaveError, the dialog stays open and the saved standards are
                ' kept.
                Me._autoIdRepo.Connect(SessionContext.ConnState, "", "")
                If Not Me._autoIdRepo.InitMax(Me._autoId) Then
                    Throw New Exception(Me._autoIdRepo.ErrDescription)
                End If
            End If

            ' OK is set only after both saves succeeded.
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
' Common exit for normal completion and for the error handler.
SaveExit:
        opFldStds = Nothing
        Exit Sub
SaveError:
        ' The error is shown and Resume clears it before leaving through SaveExit, without closing
        ' the dialog.
        ErrorControl.EchoError(Err.Number, Err.Description, "save", True, 0)
        Resume SaveExit
    End Sub

End Class
End Namespace
