Option Compare Text

Imports ObtaTor.ErrorControl

Namespace ObtaTor
Partial Friend Class AttchFieldDialog
    Inherits BaseDialogForm

#Region "Variables"
#End Region

#Region "Structures"
    Private Sub InitializeGridColumns()
        With TableGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35943", "表名"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esTextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35944", "所在工作表"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esLabel, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35945", "已创建"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esCheck, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, False, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35946", "样式"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esLabel, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35947", "可向下扩展"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esCheck, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35948", "可向右扩展"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esCheck, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35949", "隐藏"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esCheck, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35950", "别名"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esTextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35966", "必填"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esCheck, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' These two columns have zero width, so they stay out of sight while their values can
            ' still be read.
            .AddCol("tableid", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esLabel, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("oldName", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esLabel, ControlLibrary.MyGrid.CESEnum_GridColDataType.esString, System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
            .Columns.Item(.ColumnIndex(TableColumn.Created)).ReadOnly = True
        End With

        LoadTableRows()
    End Sub
    Private Sub LoadTableRows()
        Dim i As Integer
        Dim s As String = ""
        Dim rc As Integer

        rc = _rtTables.Count
        ' The selected row's column 10 is read before the rows are reset so the same table can be
        ' selected again after reloading.
        If TableGrid.CurrentRowIndex >= 0 Then s = TableGrid.Text(TableGrid.CurrentRowIndex, TableColumn.TableId)
        TableGrid.RowCount = rc
        For i = 0 To rc - 1
            With _rtTables.Item(i)
                ' The style label comes from a resource id counted from 35981, so Style 1 shows
                ' "R35981" and Style 3 shows "R35983".
                TableGrid.SetRow(i, .Name, .SheetName, .Created, DpiScaler.LocalizeText("R" & CStr(35981 + .Style - 1)), .ExtDownward, .ExtRightward, .Hidden, .Alias, .Required, .Id, .Name)
                ' Columns 5 and 6 are locked by table style; a close table locks both and also has
                ' column 9 forced to False and locked.
                TableGrid.CellReadonly(i, TableColumn.ExtDown) = .Style = CESEnum_TabStyle.esCloseTable Or .Style = CESEnum_TabStyle.esRowHead
                TableGrid.CellReadonly(i, TableColumn.ExtRight) = .Style = CESEnum_TabStyle.esCloseTable Or .Style = CESEnum_TabStyle.esColHead
                If .Style = CESEnum_TabStyle.esCloseTable Then
                    TableGrid.Text(i, TableColumn.Required) = CStr(False)
                    TableGrid.CellReadonly(i, TableColumn.Required) = True
                End If
            End With
        Next
        TableGrid.AutoResizeColumns()
        If s <> "" Then
            TableGrid.SelectedRow(TableGrid.FindRow(TableColumn.TableId, s, 0))
        ElseIf _currentTable Is Nothing And _rtTables.Count > 0 Then
            TableGrid.SelectedRow(0)
        End If
        If TableGrid.RowCount > 0 AndAlso TableGrid.CurrentRow IsNot Nothing Then
            TableGrid.CurrentCell = TableGrid.CurrentRow.Cells.Item(2)
        End If
    End Sub
    Private Function GetCurrentTableName() As String
        Dim r As Integer

        r = TableGrid.CurrentRowIndex
        If r = -1 Then Return ""

        GetCurrentTableName = TableGrid.Text(r, TableColumn.TableId)
    End Function
    ''' <summary>
    ''' On close, a Yes to the save prompt saves; a No discards nothing and does not run
    ''' ExecuteTabAction, because answeryes stays False here.
    ''' </summary>
    Private Sub OnFormClosing(ByVal Sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With no tables loaded, the dialog closes without the save prompt, the version bump
            ' or storing the form settings.
            If _rtTables Is Nothing OrElse _rtTables.Count = 0 Then Exit Sub
            ConfirmSaveChanges(False)

            Dim tmpRepo As New cTmpRepo
            ' _templateChanged is set only after a clear in the field grid succeeds; then the
            ' template version goes up once on close, not once per clear.
            If _templateChanged Then
                tmpRepo.Connect(SessionContext.ConnState, "", "")
                ' If the version cannot be raised, the close is cancelled and the dialog stays
                ' open, so the form settings below are not saved either.
                If Not tmpRepo.IncrementVer(_rtId) Then
                    EchoError(tmpRepo.ErrNumber, tmpRepo.ErrDescription, Me.Text, True, 0)
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ObtaTor.SettingXmlHelper.SaveFormSettingsXml(Me, _rtId, 0)
        Catch ex As Exception
            EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Nothing happens unless there are unsaved changes. ExecuteTabAction runs on a No only when
    ''' answeryes is True and either noask is False or the third tab (index 2) is selected.
    ''' </summary>
    Private Sub ConfirmSaveChanges(ByVal noask As Boolean, Optional ByRef answeryes As Boolean = False)
        If _hasUnsavedChanges Then
            If MsgBox(GetErrMsg(DpiScaler.LocalizeText("R35951", "修改了 @ ,要保存吗?"), New Object() {GetActiveTabTitle()}), MsgBoxStyle.YesNo, DpiScaler.LocalizeText("R14")) = MsgBoxResult.Yes Then
                SaveCurrentTemplate()
            ElseIf answeryes AndAlso (Not noask Or MainTabs.SelectedIndex = 2) Then
                ExecuteTabAction()
            End If
        End If
    End Sub
    ''' <summary>
    ''' This handles CellContentClick, which fires before a checkbox edit is committed, so
    ''' EditedFormattedValue is read to get the state the user just clicked to.
    ''' </summary>
    Private Sub OnFieldGridCellContentClick(ByVal Sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FieldGrid.CellContentClick
        If FieldGrid.RowCount = 0 Then Exit Sub
        ' When column 1 is checked, column 6 is forced on and locked. Column 7 is editable only
        ' while column 6 is checked and column 1 is not.
        If e.ColumnIndex = FieldGrid.ColumnIndex(FieldColumn.Pk) Then
            If CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.Pk)) Then
                FieldGrid.Text(e.RowIndex, FieldColumn.NotNull) = CStr(True)
            End If
            FieldGrid.CellReadonly(e.RowIndex, FieldColumn.NotNull) = CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.Pk))
            FieldGrid.CellReadonly(e.RowIndex, FieldColumn.NotNullCond) = Not (CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.NotNull)) AndAlso Not CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.Pk)))
        End If

        ' Unchecking column 13 empties columns 14 and 15; column 15 stays locked until column 13
        ' is checked again.
        If e.ColumnIndex = FieldGrid.ColumnIndex(FieldColumn.IsMerge) Then
            If Not CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.IsMerge)) Then
                FieldGrid.Text(e.RowIndex, FieldColumn.MergeDependFld) = ""
                FieldGrid.Text(e.RowIndex, FieldColumn.MergeDependFldName) = ""
            End If
            FieldGrid.CellReadonly(e.RowIndex, FieldColumn.MergeDependFldName) = Not CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.IsMerge))
        End If


        ' Unchecking column 6 removes a stored required condition right away through the
        ' repository, not at save time; the field is looked up by the key in column 24.
        If e.ColumnIndex = FieldGrid.ColumnIndex(FieldColumn.NotNull) Then
            If Not CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.NotNull)) Then
                If Not String.IsNullOrEmpty(FieldGrid.Text(e.RowIndex, FieldColumn.NotNullCond)) Then
                    Dim fld As ESRtField, s As String

                    s = FieldGrid.Text(e.RowIndex, FieldColumn.OldName)
                    fld = _currentTable.Fields.Item(s)
                    If Not _fieldRepo.RemoveNotNullCond(fld) Then
                        EchoError(_fieldRepo.ErrNumber, _fieldRepo.ErrDescription, "grdFld Click", True, 0)
                        FieldGrid.CancelEdit()
                        Exit Sub
                    End If
                End If
                FieldGrid.Text(e.RowIndex, FieldColumn.NotNullCond) = ""
            End If
            FieldGrid.CellReadonly(e.RowIndex, FieldColumn.NotNullCond) = Not (CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.NotNull)) AndAlso Not CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.Pk)))
        End If
        ' Unchecking column 19 resets column 20 to False and locks it.
        If e.ColumnIndex = FieldGrid.ColumnIndex(FieldColumn.DataEncrypt) Then
            If Not CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.DataEncrypt)) Then
                FieldGrid.Text(e.RowIndex, FieldColumn.DataDecrypt) = CStr(False)
            End If
            FieldGrid.CellReadonly(e.RowIndex, FieldColumn.DataDecrypt) = Not CBool(FieldGrid.EditedFormattedValue(e.RowIndex, FieldColumn.DataEncrypt))
        End If

        ' Clicks on locked cells never mark the form dirty; RealColumnIndex maps the grid column
        ' to the index that CellReadonly expects.
        If FieldGrid.CellReadonly(e.RowIndex, FieldGrid.RealColumnIndex(e.ColumnIndex)) Then Exit Sub
        If TypeOf FieldGrid.Columns.Item(e.ColumnIndex) Is System.Windows.Forms.DataGridViewCheckBoxColumn Then
            ' While ChkMultiSelect is on, a click on column 0 does not count as an edit.
            If Not FieldGrid.ChkMultiSelect OrElse e.ColumnIndex <> 0 Then MarkDirty()
        End If
    End Sub
    ''' <summary>
    ''' Returns False and shows a message for the first field whose merge dependency breaks a rule.
    ''' A MergeDependFld of 0 means the field has no dependency.
    ''' </summary>
    Private Function ValidateMergeDependencies() As Boolean
        Dim i As Integer, fld, fldd As ESRtField

        For i = 1 To _currentTable.Fields.Count
            fld = _currentTable.Fields.Item(i - 1)
            If fld.IsMerge AndAlso fld.MergeDependFld <> 0 Then
                ' Only a field that depends on itself is tested here.
                If fld.Id = fld.MergeDependFld Then
                    EchoMsg(GetErrMsg(DpiScaler.LocalizeText("R21310", "字段 @ 之间存在循环依赖关系"), New Object() {fld.Name}))
                    Return False
                End If
                If _currentTable.Style = CESEnum_TabStyle.esMultiDataHead Then
                    ' Fields are keyed as "F" plus the id, so a dependency on id 12 is looked up
                    ' as "F12". Row-head and column-head fields may only depend on fields with the
                    ' same HeadMark.
                    fldd = _currentTable.Fields.Item("F" & CStr(fld.MergeDependFld))
                    If fld.HeadMark <> fldd.HeadMark Then
                        EchoMsg(GetErrMsg(DpiScaler.LocalizeText("R21313", "字段 @ 依赖错误。行标字段只能依赖行标字段，列标字段只能依赖列标字段。"), New Object() {fld.Name}))
                        Return False
                    End If
                End If
            End If
        Next
        ValidateMergeDependencies = True
    End Function

    Private Sub OnFieldGridCellChanged(ByVal Sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles FieldGrid.CellValueChanged
        On Error GoTo Eh
        If FieldGrid.RowCount = 0 Then Exit Sub
        ' With ChkMultiSelect on, the new value is copied to the other selected rows first; a
        ' change in column 0 is not treated as an edit.
        If FieldGrid.ChkMultiSelect Then
            PropagateCellValue(e.RowIndex, e.ColumnIndex)
            If e.ColumnIndex = 0 Then Exit Sub
        End If

        MarkDirty()
        Exit Sub
Eh:
        EchoError(Err.Number, Err.Description, "grdFld Changed", True, 0)
    End Sub
    Private Sub HandleAttachmentPopup(ByVal row As Integer, ByVal col As Integer)
        Dim hasAttch As Boolean
        ' Column 31 holds "0" for a row without an attached field; any other text counts as having
        ' one.
        hasAttch = Not (FieldGrid.Text(row, FieldColumn.AttchType) = "0")

        If col = FieldColumn.Attch Then
            Dim f As ESAttchField

            If hasAttch Then
                ' A row with an attached field is matched by its own id; otherwise the attached
                ' field bound to this row's field is searched.
                f = _currentTable.AttchFields.Find(AddressOf MatchesCurrentRowId)
            Else
                f = _currentTable.AttchFields.Find(AddressOf MatchesCurrentBindRtfId)
            End If

            ' Change tracking is off while the attached-field editor runs and is switched back on
            ' when it returns.
            _changeTrackingEnabled = False
            EditAttchField(f)
            _changeTrackingEnabled = True
        ElseIf col = FieldColumn.Link Then
            RefreshFieldLink()
        ElseIf col = FieldColumn.DataFormat Then
            EditFieldDataFormat()
        End If
    End Sub
    Private Sub ClearAttachmentCell(ByVal row As Integer, ByVal col As Integer)
        Dim hasAttch As Boolean, fl As ESAttchField, fr As ESAttchFieldRepo
        hasAttch = Not (FieldGrid.Text(row, FieldColumn.AttchType) = "0")

        fl = CType(FindAttchFieldAtRow(row), ESAttchField)

        If col = FieldColumn.Attch Then
            If hasAttch Then
                If MessageBox.Show(ErrMsg(35979, New Object() {FieldGrid.Text(row, FieldColumn.OldName)}), DpiScaler.LocalizeText("R14", "提示"), MessageBoxButtons.OKCancel) = DialogResult.Cancel Then Exit Sub
            Else
                If MessageBox.Show(DpiScaler.LocalizeText("R21340", "是否解除绑定附加字段?"), DpiScaler.LocalizeText("R14", "提示"), MessageBoxButtons.OKCancel) = DialogResult.Cancel Then Exit Sub
            End If

            DeleteAttchField(fl)
            ' An attached field bound to a grid field leaves its cell empty and locked after
            ' deletion.
            If fl.BindRtfId <> 0 Then
                FieldGrid.Text(row, col) = ""
                FieldGrid.CellReadonly(row, col) = True
            End If
            SyncAttachFields(_currentTable)
        ElseIf col = FieldColumn.Link Then
            If fl.LinkType = Enum_LinkType.esNoLink Then Exit Sub
            fr = New ESAttchFieldRepo
            fr.Connect(SessionContext.ConnState, "", "")
            If Not fr.RemoveLink(fl) Then Err.Raise(fr.ErrNumber, , fr.ErrDescription)
            FieldGrid.Text(row, col) = ""
        ElseIf col = FieldColumn.DataFormat Then
            If MessageBox.Show(DpiScaler.LocalizeText("21316", "是否清除数据格式?"), DpiScaler.LocalizeText("R14", "提示"), MessageBoxButtons.OKCancel) = DialogResult.Cancel Then Exit Sub
            fr = New ESAttchFieldRepo
            fr.Connect(SessionContext.ConnState, "", "")
            If Not fr.SaveDataFormat(fl.Id, "") Then Err.Raise(fr.ErrNumber, , fr.ErrDescription)
            FieldGrid.Text(row, col) = ""
            ' The cached DataFormat is cleared as well so it matches the stored empty format.
            fl.DataFormat = ""
        End If
    End Sub
    Private Sub ClearFieldCell(ByVal row As Integer, ByVal col As Integer) Handles FieldGrid.popClear
        On Error GoTo Eh
        Dim r As ESRtField, fn As String
        If FieldGrid.RowCount = 0 Then Exit Sub
        ' Rows that carry an attached field, and column 32 on any row, are cleared through
        ' ClearAttachmentCell instead.
        If FieldGrid.Text(row, FieldColumn.AttchType) <> "0" OrElse col = FieldColumn.Attch Then
            ClearAttachmentCell(row, col)
            Exit Sub
        End If

        ' Confirmation is asked only when the cell has content; an empty cell is cleared without a
        ' prompt.
        If FieldGrid.Text(row, col) <> "" Then
            If col = FieldColumn.Link Then
                If MessageBox.Show(DpiScaler.LocalizeText("21314", "是否清除链接?"), DpiScaler.LocalizeText("R14", "提示"), MessageBoxButtons.OKCancel) = DialogResult.Cancel Then Exit Sub
            ElseIf col = FieldColumn.StdName Then
                If MessageBox.Show(DpiScaler.LocalizeText("21315", "是否清除数据规范?"), DpiScaler.LocalizeText("R14", "提示"), MessageBoxButtons.OKCancel) = DialogResult.Cancel Then Exit Sub
            ElseIf col = FieldColumn.DataFormat Then
                If MessageBox.Show(DpiScaler.LocalizeText("21316", "是否清除数据格式?"), DpiScaler.LocalizeText("R14", "提示"), MessageBoxButtons.OKCancel) = DialogResult.Cancel Then Exit Sub
            ElseIf col = FieldColumn.NotNullCond Then
                If MessageBox.Show(DpiScaler.LocalizeText("R21325", "是否清除必填条件?"), DpiScaler.LocalizeText("R14", "提示"), MessageBoxButtons.OKCancel) = DialogResult.Cancel Then Exit Sub
            End If
        End If

        ' Change tracking stays off while cells are rewritten and is switched back on at the end
        ' and in the error handler.
        _changeTrackingEnabled = False

        fn = FieldGrid.Text(row, FieldColumn.OldName)
        r = _currentTable.Fields.Item(fn)
        If col = FieldColumn.StdName Then
            ' Column 25 is emptied along with column 11, even when the field has no standard to
            ' remove.
            FieldGrid.Text(row, FieldColumn.StdId) = ""
            If r.StdType = CESEnum_StdType.esNoStd Then _changeTrackingEnabled = True : Exit Sub
            If Not _fieldRepo.RemoveStds(r) Then Err.Raise(_fieldRepo.ErrNumber, , _fieldRepo.ErrDescription)
        ElseIf col = FieldColumn.Link Then
            If r.LinkType = Enum_LinkType.esNoLink Then _changeTrackingEnabled = True : Exit Sub
            If Not _fieldRepo.RemoveLink(r) Then Err.Raise(_fieldRepo.ErrNumber, , _fieldRepo.ErrDescription)
        ElseIf col = FieldColumn.DataFormat Then
            If r.DataFormat = "" Then _changeTrackingEnabled = True : Exit Sub
            If Not _fieldRepo.RemoveDataFormat(r) Then Err.Raise(_fieldRepo.ErrNumber, , _fieldRepo.ErrDescription)
        ElseIf col = FieldColumn.NotNullCond Then
            If r.NotNullCond.Cond = "" Then _changeTrackingEnabled = True : Exit Sub
            If Not _fieldRepo.RemoveNotNullCond(r) Then Err.Raise(_fieldRepo.ErrNumber, , _fieldRepo.ErrDescription)
        ElseIf col = FieldColumn.MergeDependFldName Then
            ' For column 15, tracking is switched on before column 14 is emptied, so that change
            ' counts as an edit.
            _changeTrackingEnabled = True
            FieldGrid.Text(row, FieldColumn.MergeDependFld) = ""
        End If

        FieldGrid.Text(row, col) = ""

        _changeTrackingEnabled = True
        _templateChanged = True
        Exit Sub
Eh:
        _changeTrackingEnabled = True
        EchoError(Err.Number, Err.Description, "grdFld ClickClear", True, 0)
    End Sub
    Private Sub OnFieldGridPopup(ByVal Sender As System.Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles FieldGrid.popup
        Try
            If FieldGrid.RowCount = 0 Then Exit Sub
            Dim hasAttch As Boolean = Not (FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.AttchType) = "0")
            If hasAttch OrElse e.ColumnIndex = FieldColumn.Attch Then
                HandleAttachmentPopup(e.RowIndex, e.ColumnIndex)
            Else
                ' Pending changes are offered for saving before any editor opens, with answeryes
                ' True so a No still runs ExecuteTabAction.
                If MainToolStrip.Items.Item("save").Enabled Then ConfirmSaveChanges(False, True)
                Dim op As Integer
                ' Popup columns map to operations: 11 data specification, 21 link, 30 data format,
                ' 7 required condition, 15 fill field. Column 0 is ignored and any other column
                ' shows a message.
                If e.ColumnIndex = FieldColumn.StdName Then
                    op = 1
                ElseIf e.ColumnIndex = FieldColumn.Link Then
                    op = 2
                ElseIf e.ColumnIndex = FieldColumn.DataFormat Then
                    op = 3
                ElseIf e.ColumnIndex = FieldColumn.NotNullCond Then
                    op = 4
                ElseIf e.ColumnIndex = FieldColumn.MergeDependFldName Then
                    op = 5
                ElseIf e.ColumnIndex = 0 Then
                    Exit Sub
                Else
                    MsgBox(DpiScaler.LocalizeText("R35952"))
                    Exit Sub
                End If

                ' The current column is remembered so focus can be put back on it after an editor
                ' has moved it.
                Dim col As Integer = FieldGrid.CurrentCell.ColumnIndex
                If op = 2 Then
                    RefreshFieldLink()
                ElseIf op = 3 Then
                    EditFieldDataFormat()
                ElseIf op = 4 Then
                    EditNotNullCondition()
                ElseIf op = 5 Then
                    Dim dt As New DataTable
                    dt.Columns.Add(DpiScaler.LocalizeText("R29460", "填充字段"))
                    dt.Columns.Add("rtfId")
                    ' The picker lists every field of the current table, name and id; the chosen
                    ' rows are handled by CopyRowNames.
                    For n As Integer = 0 To _currentTable.Fields.Count - 1
                        dt.Rows.Add(_currentTable.Fields.Item(n).Name, _currentTable.Fields.Item(n).Id)
                    Next
                    Dim frm As New frmPub_SearchGrid
                    AddHandler frm.OkHandler, AddressOf CopyRowNames
                    frm.ShowAndReturn(dt, "", False)
                Else
                    ' A row with column 29 set cannot get a data specification.
                    If CBool(FieldGrid.Text(e.RowIndex, FieldColumn.InputFinger)) Then
                        EchoMsg(DpiScaler.LocalizeText("R21300"))
                        Exit Sub
                    End If
                    ' Column 23 may hold the base type as a number or as its enum name, so both
                    ' forms are tested.
                    If IsNumeric(FieldGrid.Text(e.RowIndex, FieldColumn.BaseType)) Then
                        ' Picture items accept a data specification only when they are 2D barcode,
                        ' signature or OCR; link items never do, nor do items whose domain is not
                        ' on the master location.
                        If (CDbl(FieldGrid.Text(e.RowIndex, FieldColumn.BaseType)) = CESEnum_BaseType.esBaseTypePic AndAlso _
                            Not _dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)).Is2dBarcode AndAlso _
                            Not _dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)).IsSignature AndAlso _
                            Not _dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)).IsOCR) OrElse _
                            CDbl(FieldGrid.Text(e.RowIndex, FieldColumn.BaseType)) = CESEnum_BaseType.esBaseTypeLink OrElse _
                            Not (_dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)) Is Nothing OrElse _
                                 _dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)).LocType = CESEnum_LocType.esLoc_Master) Then
                            EchoMsg(DpiScaler.LocalizeText("R21308", "此数据项不允许设置数据规范。"))
                            Exit Sub
                        End If
                    ElseIf (FieldGrid.Text(e.RowIndex, FieldColumn.BaseType) = "esBaseTypePic" AndAlso _
                            Not _dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)).Is2dBarcode AndAlso _
                            Not _dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)).IsSignature AndAlso _
                            Not _dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)).IsOCR) OrElse _
                            FieldGrid.Text(e.RowIndex, FieldColumn.BaseType) = "esBaseTypeLink" OrElse _
                            Not (_dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)) Is Nothing OrElse _
                                 _dataDomains.Item(FieldGrid.Text(e.RowIndex, FieldColumn.DataType)).LocType = CESEnum_LocType.esLoc_Master) Then
                        EchoMsg(DpiScaler.LocalizeText("R21308", "此数据项不允许设置数据规范。"))
                        Exit Sub
                    End If
                    RefreshStdField()
                End If
                If FieldGrid.CurrentCell.ColumnIndex <> col Then FieldGrid.CurrentCell = FieldGrid.Rows.Item(e.RowIndex).Cells.Item(col)
            End If
        Catch ex As Exception
            EchoError(-1, ex.Message, "grdFld ClickPopup", True, 0)
        End Try
    End Sub
    ''' <summary>
    ''' An unknown domain code sets base type 0 and an empty inner type, and is handled like a
    ''' non-auto domain.
    ''' </summary>
    Private Sub ApplyDataDomain(ByVal rowIndex As Integer, ByVal dm_code As String)
        Dim dm As ESDataDomain
        dm = _dataDomains.Item(dm_code)
        If dm Is Nothing Then
            FieldGrid.Text(rowIndex, FieldColumn.BaseType) = CStr(0)
            FieldGrid.Text(rowIndex, FieldColumn.InnerType) = ""
        Else
            FieldGrid.Text(rowIndex, FieldColumn.BaseType) = CStr(CInt(dm.BaseType))
            FieldGrid.Text(rowIndex, FieldColumn.InnerType) = dm.InnerType
        End If
        ' An auto domain forces column 9 on and columns 8, 12 and 16 off, all locked. Otherwise
        ' column 9 is reset and the four columns unlocked, while 8, 12 and 16 keep their values.
        ' Column 29 is always reset.
        If dm IsNot Nothing AndAlso dm.BaseType = CESEnum_BaseType.esBaseTypeAuto Then
            FieldGrid.Value(rowIndex, FieldColumn.Hidden) = True
            FieldGrid.CellReadonly(rowIndex, FieldColumn.Hidden) = True
            FieldGrid.Value(rowIndex, FieldColumn.NoEdit) = False
            FieldGrid.CellReadonly(rowIndex, FieldColumn.NoEdit) = True
            FieldGrid.Value(rowIndex, FieldColumn.NoClear) = False
            FieldGrid.CellReadonly(rowIndex, FieldColumn.NoClear) = True
            FieldGrid.Value(rowIndex, FieldColumn.Special) = False
            FieldGrid.CellReadonly(rowIndex, FieldColumn.Special) = True
            FieldGrid.Value(rowIndex, FieldColumn.InputFinger) = False
        Else
            FieldGrid.Value(rowIndex, FieldColumn.Hidden) = False
            FieldGrid.CellReadonly(rowIndex, FieldColumn.Hidden) = False
            FieldGrid.CellReadonly(rowIndex, FieldColumn.NoEdit) = False
            FieldGrid.CellReadonly(rowIndex, FieldColumn.NoClear) = False
            FieldGrid.CellReadonly(rowIndex, FieldColumn.Special) = False
            FieldGrid.Value(rowIndex, FieldColumn.InputFinger) = False
        End If
    End Sub
    Private Sub OnTableGridCellClick(ByVal Sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TableGrid.CellContentClick
        If TableGrid.RowCount = 0 Then Exit Sub
        ' On the table grid only checkbox clicks on editable cells mark the form dirty here; any
        ' committed value change marks it dirty through CellValueChanged below.
        If TableGrid.CellReadonly(e.RowIndex, TableGrid.RealColumnIndex(e.ColumnIndex)) Then Exit Sub
        If TypeOf TableGrid.Columns.Item(e.ColumnIndex) Is System.Windows.Forms.DataGridViewCheckBoxColumn Then
            MarkDirty()
        End If
    End Sub

    Private Sub OnTableGridCellValueChanged(ByVal Sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles TableGrid.CellValueChanged
        If TableGrid.RowCount = 0 Then Exit Sub
        MarkDirty()
    End Sub
#End Region

End Class
End Namespace
