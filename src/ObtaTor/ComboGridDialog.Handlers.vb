' Event handlers for a dialog that configures how a field is filled: checkbox and radio changes
' are written into the current row of DynamicGrid, popups and "match" buttons link rows in
' ListGrid, BarcodeBindGrid and the two OCR grids to fields by name and id, and the Delete key
' clears those links again. The field candidates come from _tables and _currentTable, filtered
' against _currentField. Choosing a template sets _currentTemplateId and rebuilds _fieldLookup,
' which batch add then searches to pre-fill target columns in ScanFillGrid. Option Compare Text
' makes every `=` and `<>` string comparison here case-insensitive, so name matching ignores case.
Option Compare Text

Namespace ObtaTor
Partial Friend Class ComboGridDialog
    Inherits ObtaTor.BaseDialogForm

#Region " 变量、属性定义 "



#End Region

#Region "--自动编号配置（添加行）"
    ''' <summary>
    ''' Stores 1 or 0 in the FilterNoMatch column of the current DynamicGrid row. It returns early
    ''' when there is no current row, so a CheckedChanged raised while the grid is empty writes
    ''' nothing.
    ''' </summary>
    Private Sub OnFlagBoxChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoMatchTreeCheckBox.CheckedChanged
        If DynamicGrid.CurrentRow Is Nothing Then Return
        If NoMatchTreeCheckBox.Checked Then
            DynamicGrid.[Text](DynamicGrid.CurrentRowIndex, StandardOption.FilterNoMatch) = 1
        Else
            DynamicGrid.[Text](DynamicGrid.CurrentRowIndex, StandardOption.FilterNoMatch) = 0
        End If

    End Sub

    ''' <summary>
    ''' One CheckedChanged covers both directions, because the event fires when RadioText gains or
    ''' loses its check. A checked RadioText stores "0" and an unchecked one stores "1".
    ''' </summary>
    Private Sub OnRadioChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioText.CheckedChanged
        DynamicGrid.Text(DynamicGrid.CurrentRowIndex, StandardOption.TreeRtnType) = CStr(IIf(RadioText.Checked, 0, 1))
    End Sub
    ''' <summary>
    ''' 清空设置
    ''' </summary>
    Private Sub ResetRowValues(ByVal rowIndex As Integer, ByVal colIndex As Integer) Handles BarcodeBindGrid.popClear
        ' Resets the clicked cell and the row's RtfId together, the same pair that
        ' OnBarcodeBindGridDelete clears, so a name is never left without its id.
        BarcodeBindGrid.Text(rowIndex, colIndex) = ""
        BarcodeBindGrid.Text(rowIndex, PartColumn.RtfId) = 0
    End Sub

    ''' <summary>
    ''' 字段选择
    ''' </summary>
    Private Sub OnFieldPickerPopup(ByVal b As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles BarcodeBindGrid.popup
        ' Collects the candidate fields as groups. Each list-style table gives one ESRtFields
        ' group, and _currentTable gives one more when it is not list style. A field qualifies
        ' only if it is not _currentField and its base type is TextBox, TextArea or DataBox.
        Dim flds As List(Of ESRtFields)
        Dim selectFldForm As frmDgn_SelectFields2
        Dim stid As String = ""
        Dim tab As ESRtTable
        flds = New List(Of ESRtFields)
        For i As Integer = 0 To _tables.Count - 1
            tab = _tables.Item(i)
            If tab.Style = CESEnum_TabStyle.List Then
                Dim templFlds As New ESRtFields
                For j As Integer = 0 To tab.Fields.Count - 1
                    Dim pfld As ESRtField = tab.Fields.Item(j)
                    If pfld.Id <> _currentField.Id Then
                        '加入判断 只显示单选择和文本输入的填充字段
                        If pfld.BaseType = CESEnum_BaseType.TextBox OrElse pfld.BaseType = CESEnum_BaseType.TextArea OrElse pfld.BaseType = CESEnum_BaseType.DataBox Then
                            templFlds.Add(tab.Fields.Item(j))
                        End If

                    End If
                Next
                ' Tables with no qualifying field add no group, so the picker never receives an
                ' empty group.
                If templFlds.Count > 0 Then flds.Add(templFlds)
            End If
        Next
        ' The loop above took only list-style tables from _tables, so the current table is added
        ' here only when it is of another style.
        If _currentTable.Style <> CESEnum_TabStyle.List Then
            Dim templFlds As New ESRtFields
            For j As Integer = 0 To _currentTable.Fields.Count - 1
                Dim pfld As ESRtField = _currentTable.Fields.Item(j)
                If pfld.Id <> _currentField.Id Then
                    '加入判断 只显示单选择和文本输入的填充字段
                    If pfld.BaseType = CESEnum_BaseType.TextBox OrElse pfld.BaseType = CESEnum_BaseType.TextArea OrElse pfld.BaseType = CESEnum_BaseType.DataBox Then
                        templFlds.Add(_currentTable.Fields.Item(j))
                    End If

                End If
            Next
            If templFlds.Count > 0 Then flds.Add(templFlds)
        End If
        ' When nothing qualifies, no picker is shown and the row is unchanged.
        If flds.Count = 0 Then
            Return
        End If

        selectFldForm = New frmDgn_SelectFields2
        ' The chosen field comes back through stid. A result other than OK, or an empty stid,
        ' leaves the row untouched.
        If selectFldForm.ShowAndReturn(flds, stid, _currentField.Id.ToString, False) <> Windows.Forms.DialogResult.OK Then Return
        If stid = "" Then Return
        ' RealColumnIndex turns the displayed column index into the grid's data column, so the
        ' name lands in the cell the user clicked rather than in a fixed column.
        Dim tmpColindex2 As Integer = BarcodeBindGrid.RealColumnIndex(BarcodeBindGrid.CurrentCell.ColumnIndex)
        ' stid is split on "|": the first part goes into the clicked cell and the second into
        ' RtfId. For example, "Qty|42" writes "Qty" and 42.
        BarcodeBindGrid.Text(BarcodeBindGrid.CurrentRowIndex, tmpColindex2) = stid.Split("|")(0)
        BarcodeBindGrid.Text(BarcodeBindGrid.CurrentRowIndex, PartColumn.RtfId) = stid.Split("|")(1)
    End Sub

    ''' <summary>
    ''' Reacts only to the FldName drop-down: the selected item's value becomes the RtfId of the
    ''' current row, which keeps the shown name and the stored id in step.
    ''' </summary>
    Private Sub OnCellValueSet(ByVal rowIndex As Integer, ByVal colIndex As Integer, ByVal vl As Object, ByVal tx As String) Handles InfoCollectionGrid.SelectedIndexChanged
        If colIndex <> PartFieldColumn.FldName Then Return
        InfoCollectionGrid.Text(InfoCollectionGrid.CurrentRowIndex, PartFieldColumn.RtfId) = vl
    End Sub

    Private Sub UpdateBindingControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TreeMultiSelCheckBox.CheckedChanged
        ' The two fill radios are usable only when the current table is not list style and
        ' multi-select is on. In every other case they are disabled.
        If Not (_currentTable.Style = CESEnum_TabStyle.List) And TreeMultiSelCheckBox.Checked Then
            TreeFillOneRadio.Enabled = True
            TreeFillTwoRadio.Enabled = True
        Else
            TreeFillOneRadio.Enabled = False
            TreeFillTwoRadio.Enabled = False
        End If

        If TreeMultiSelCheckBox.Checked Then
            CheckDescendantCheckBox.Enabled = True
            ' Restores the box from the row. Any value other than "0" counts as checked, so both
            ' "1" and "" show as checked.
            CheckDescendantCheckBox.Checked = DynamicGrid.Text(DynamicGrid.CurrentRowIndex, StandardOption.CheckDescendant) <> "0"
            SortByNodeCheckBox.Enabled = True
            ' The cell value is converted to Boolean implicitly, so the column must hold something
            ' convertible, such as "0" or "1".
            SortByNodeCheckBox.Checked = DynamicGrid.Text(DynamicGrid.CurrentRowIndex, StandardOption.SortByNode)
        Else
            ' Checked is cleared before Enabled is turned off. Setting it to False raises
            ' OnCheckDescendantChanged, which writes "0" into column 18.
            CheckDescendantCheckBox.Checked = False
            CheckDescendantCheckBox.Enabled = False
            SortByNodeCheckBox.Checked = False
            SortByNodeCheckBox.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Handles both radios, so one toggle runs it twice and both runs end in the same state.
    ''' RefreshCheckBox is enabled only in mode one. InputStrCheckBox and ContainFldNameCheckBox are
    ''' each cleared whenever they are disabled.
    ''' </summary>
    Private Sub OnSourceModeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UseTypeOneRadio.CheckedChanged, UseTypeTwoRadio.CheckedChanged
        RefreshCheckBox.Enabled = UseTypeOneRadio.Checked
        If UseTypeTwoRadio.Checked Then
            RefreshCheckBox.Checked = False
            InputStrCheckBox.Enabled = True
            ContainFldNameCheckBox.Enabled = False
            ContainFldNameCheckBox.Checked = False
        Else
            InputStrCheckBox.Enabled = False
            InputStrCheckBox.Checked = False
            ContainFldNameCheckBox.Enabled = True
        End If
    End Sub
    ''' <summary>全库自动编号配置</summary>
    Private Sub OnGenerateAutoNumber(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitAutoIdButton.Click
        ' Throwing here sends the "already initialised" message through the same EchoError call
        ' used for failures from the check or from the dialog.
        Try
            If Not IsAutoNumberUnused() Then Throw New Exception(DpiScaler.LocalizeText("R58803", "该自动编号已被初始化。"))
            CMControl.ShowAutoIdDialog(_autoNumberCode, CStr(_currentField.Id), _autoId)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub
    ''' <summary>确认自动编号是否已被初始化</summary>
    Private Function IsAutoNumberUnused() As Boolean
        ' Connects the repository on every call before querying. CInt on _autoNumberCode raises on
        ' a non-numeric code, and the caller's Try reports that as an error.
        _autoIdRepo.Connect(SessionContext.ConnState, "", "")
        ' True means CheckBeenUsed found no use of this code, so initialisation may go ahead.
        Return Not _autoIdRepo.CheckBeenUsed(CInt(_autoNumberCode))
    End Function

    Private Sub SetDistinctFromSelfVisible(ByVal visible As Boolean)
        DistinctFromSelfCheckBox.Visible = visible
    End Sub

    Private Sub SetDistinctFromSelfEnabled(ByVal enabled As Boolean)
        DistinctFromSelfCheckBox.Enabled = enabled
    End Sub
    Private Sub OnDistinctFromSelfChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistinctFromSelfCheckBox.CheckedChanged

        Dim rowIndex As Integer
        rowIndex = DynamicGrid.CurrentRowIndex
        ' Stores the flag as the string "1" or "0" in the DistinctFromSelf column of the current
        ' row.
        DynamicGrid.[Text](rowIndex, StandardOption.DistinctFromSelf) = IIf(DistinctFromSelfCheckBox.Checked, "1", "0")

    End Sub
    ''' <summary>
    ''' Writes "1" or "0" to the CheckDescendant column. UpdateBindingControls reads it back and
    ''' treats anything but "0" as checked.
    ''' </summary>
    Private Sub OnCheckDescendantChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckDescendantCheckBox.CheckedChanged

        If CheckDescendantCheckBox.Checked Then
            DynamicGrid.Text(DynamicGrid.CurrentRowIndex, StandardOption.CheckDescendant) = "1"
        Else
            DynamicGrid.Text(DynamicGrid.CurrentRowIndex, StandardOption.CheckDescendant) = "0"
        End If

    End Sub
    ''' <summary>
    ''' Copies a node's check state to its direct children. Each child's assignment raises
    ''' AfterCheck again, so the change runs down the whole subtree. Parent nodes are never updated.
    ''' </summary>
    Private Sub PropagateNodeCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles SignTree.AfterCheck
        If e.Node.Nodes.Count > 0 Then
            Dim NewTreeNode As TreeNode
            If e.Node.Checked = True Then
                '全选 
                For Each NewTreeNode In e.Node.Nodes
                    NewTreeNode.Checked = True
                Next
            Else
                '全不选 
                For Each NewTreeNode In e.Node.Nodes
                    NewTreeNode.Checked = False
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Every ListGrid row whose eColThisRtfid equals the current field id gets eColLocked set to
    ''' the inverse of ListMiaCheckBox. Rows for other fields keep their lock state.
    ''' </summary>
    Private Sub ApplyRowFlag(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListMiaCheckBox.CheckedChanged
        Dim myRow As Integer
        For myRow = 0 To ListGrid.RowCount - 1
            If ListGrid.Text(myRow, ListColumn.eColThisRtfid) = _currentField.Id Then
                ListGrid.Text(myRow, ListColumn.eColLocked) = Not ListMiaCheckBox.Checked
            End If
        Next
    End Sub

    Private Sub OnUseCheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SignPadCheckBox.CheckedChanged
        If SignPadCheckBox.Checked Then
            HwCheckBox.Enabled = True
        Else
            HwCheckBox.Enabled = False
            ' Unchecking also clears HwCheckBox, so a disabled box is never left checked.
            HwCheckBox.Checked = False
        End If
    End Sub

    ''' <summary>设置填充值</summary>
    Private Sub ResolveFieldNames(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchButton.Click
        ' Auto-matches ListGrid rows against the standard list chosen in the current DynamicGrid
        ' row. Only rows whose list-field column is empty or "0" are touched, so links the user
        ' has already set survive.
        Dim lst As ESStdList = Me.GetStdList(DynamicGrid.Text(DynamicGrid.CurrentRowIndex, StandardOption.StandardId))
        Dim myRow, iRow As Integer

        For myRow = 0 To ListGrid.Rows.Count - 1
            If ListGrid.Text(myRow, ListColumn.eColListFld) = "" OrElse ListGrid.Text(myRow, ListColumn.eColListFld) = "0" Then

                For iRow = 0 To lst.CountListFld - 1
                    ' The first list field whose display name equals the row's own field name
                    ' wins, ignoring case. For example, row "Amount" and list field "amount" with
                    ' FldId 7 give 7 and "amount".
                    If lst.ListFld(iRow).DispName = ListGrid.Text(myRow, ListColumn.eColThisRtfName) Then
                        ListGrid.Text(myRow, ListColumn.eColListFld) = lst.ListFld(iRow).FldId
                        ListGrid.Text(myRow, ListColumn.eColListFldName) = lst.ListFld(iRow).DispName
                        Exit For
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills BarcodeBindGrid rows that have no FldName by comparing each row's PartName with the
    ''' field part of every item's "table.field" text. It stops at the first match.
    ''' </summary>
    Private Sub ResolveTableFieldNames(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchBarcodeButton.Click
        Dim cboItmLst As ArrayList = Me.GetFieldItems(CESEnum_StdType.Stdlist)
        If cboItmLst.Count = 0 Then Return
        Dim i, iItem, bkLstFldId As Integer
        Dim bkLstFld As String
        Dim cboItmCur As ControlLibrary.CboItem

        For i = 0 To BarcodeBindGrid.Rows.Count - 1
            If BarcodeBindGrid.Text(i, PartColumn.FldName) <> "" Then Continue For
            For iItem = 0 To cboItmLst.Count - 1
                cboItmCur = CType(cboItmLst.Item(iItem), ControlLibrary.CboItem)
                If cboItmCur.Text = "" Then Continue For
                ' Split(".")(1) takes the text between the first and second dot: "Order.Qty" gives
                ' "Qty", and "A.B.C" gives "B".
                bkLstFld = cboItmCur.Text.Split(".")(1)
                bkLstFldId = CType(cboItmCur.Item, Integer)
                ' Example: an item with text "Order.Qty" and value 12 matches PartName "qty", and
                ' the row gets FldName "Qty" and RtfId 12.
                If bkLstFld = BarcodeBindGrid.Text(i, PartColumn.PartName) Then
                    BarcodeBindGrid.Text(i, PartColumn.FldName) = bkLstFld
                    BarcodeBindGrid.Text(i, PartColumn.RtfId) = bkLstFldId
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the FldName drop-down each time the table text changes. Argument 0 selects the
    ''' main-table lookup, and 1 is used for the detail grid below.
    ''' </summary>
    Private Sub LoadOcrMainDropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OcrMainComboBox.TextChanged
        Dim cboItmLst As New ArrayList
        cboItmLst = GetFieldItemsForTable(0, OcrMainComboBox.Text)
        OcrMainGrid.SetDropDown(PartContentColumn.FldName, cboItmLst)
    End Sub

    Private Sub LoadOcrDetailDropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OcrDetailComboBox.TextChanged
        Dim cboItmLst As New ArrayList
        cboItmLst = GetFieldItemsForTable(1, OcrDetailComboBox.Text)
        OcrDetailGrid.SetDropDown(PartContentColumn.FldName, cboItmLst)
    End Sub

    ''' <summary>
    ''' Matches only rows whose FldName is "0", the unset marker written by OnOcrDetailGridDelete.
    ''' The comparison uses the row's Content column.
    ''' </summary>
    Private Sub FillOcrDetailRows(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchOcrDetailButton.Click
        Dim cboItmLst As New ArrayList
        cboItmLst = GetFieldItemsForTable(1, OcrDetailComboBox.Text)
        If cboItmLst.Count = 0 Then Return
        Dim i, iItem As Integer
        Dim bkLstFld As String
        Dim cboItmCur As ControlLibrary.CboItem
        For i = 0 To OcrDetailGrid.Rows.Count - 1
            If OcrDetailGrid.Text(i, PartContentColumn.FldName) <> "0" Then Continue For
            For iItem = 0 To cboItmLst.Count - 1
                cboItmCur = CType(cboItmLst.Item(iItem), ControlLibrary.CboItem)
                If cboItmCur.Text = "" Then Continue For
                bkLstFld = cboItmCur.Text.Split(".")(1)
                If bkLstFld = OcrDetailGrid.Text(i, PartContentColumn.Content) Then
                    With OcrDetailGrid
                        ' The item value goes into column 3 and also into column 6, the same
                        ' pairing that OnOcrDetailCellEdited keeps.
                        .SetRow(i, .Text(i, PartContentColumn.PartName), .Text(i, PartContentColumn.Content), cboItmCur.Item, .Text(i, PartContentColumn.PartId), .Text(i, PartContentColumn.PartType), cboItmCur.Item)
                    End With
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Works like FillOcrDetailRows but compares against PartName with full-width parentheses
    ''' removed, so "Total（USD）" matches a field named "TotalUSD".
    ''' </summary>
    Private Sub FillOcrMainRows(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MatchOcrMainButton.Click
        Dim cboItmLst As New ArrayList
        cboItmLst = GetFieldItemsForTable(0, OcrMainComboBox.Text)
        If cboItmLst.Count = 0 Then Return
        Dim i, iItem As Integer
        Dim bkLstFld As String
        Dim cboItmCur As ControlLibrary.CboItem
        For i = 0 To OcrMainGrid.Rows.Count - 1
            If OcrMainGrid.Text(i, PartContentColumn.FldName) <> "0" Then Continue For
            For iItem = 0 To cboItmLst.Count - 1
                cboItmCur = CType(cboItmLst.Item(iItem), ControlLibrary.CboItem)
                If cboItmCur.Text = "" Then Continue For
                bkLstFld = cboItmCur.Text.Split(".")(1)
                If bkLstFld = OcrMainGrid.Text(i, PartContentColumn.PartName).Replace("（", "").Replace("）", "") Then
                    With OcrMainGrid
                        ' Rewrites the whole row, keeping the other columns, and puts the item
                        ' value into both FldName and RtfId.
                        .SetRow(i, .Text(i, PartContentColumn.PartName), .Text(i, PartContentColumn.Content), cboItmCur.Item, .Text(i, PartContentColumn.PartId), .Text(i, PartContentColumn.PartType), cboItmCur.Item)
                    End With
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Copies the drop-down value into RtfId only for the FldName column, which mirrors the pairing
    ''' that FillOcrMainRows writes.
    ''' </summary>
    Private Sub OnOcrMainCellEdited(ByVal rowIndex As Integer, ByVal colIndex As Integer, ByVal vl As Object, ByVal tx As String) Handles OcrMainGrid.SelectedIndexChanged
        If colIndex = PartContentColumn.FldName Then
            OcrMainGrid.Text(OcrMainGrid.CurrentRowIndex, PartContentColumn.RtfId) = vl
        End If
    End Sub

    Private Sub OnOcrDetailCellEdited(ByVal rowIndex As Integer, ByVal colIndex As Integer, ByVal vl As Object, ByVal tx As String) Handles OcrDetailGrid.SelectedIndexChanged
        If colIndex = PartContentColumn.FldName Then
            OcrDetailGrid.Text(OcrDetailGrid.CurrentRowIndex, PartContentColumn.RtfId) = vl
        End If
    End Sub

    Private Sub OnListGridDelete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListGrid.KeyDown
        ' The Delete key clears the link columns of each selected row but keeps the
        ' rows.
        If e.KeyCode = Keys.Delete Then

            Dim iRow As Integer
            For iRow = 0 To ListGrid.SelectedRows.Count - 1
                ListGrid.Text(ListGrid.SelectedRows.Item(iRow).Index, ListColumn.eColListFld) = ""
                ListGrid.Text(ListGrid.SelectedRows.Item(iRow).Index, ListColumn.eColListFldName) = ""
            Next

        End If
    End Sub

    ''' <summary>
    ''' Clears FldName to "" and RtfId to 0 on each selected row, the same reset as the popClear
    ''' handler.
    ''' </summary>
    Private Sub OnBarcodeBindGridDelete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BarcodeBindGrid.KeyDown
        If e.KeyCode = Keys.Delete Then

            Dim iRow As Integer
            For iRow = 0 To BarcodeBindGrid.SelectedRows.Count - 1
                BarcodeBindGrid.Text(BarcodeBindGrid.SelectedRows.Item(iRow).Index, PartColumn.FldName) = ""
                BarcodeBindGrid.Text(BarcodeBindGrid.SelectedRows.Item(iRow).Index, PartColumn.RtfId) = 0
            Next

        End If
    End Sub

    Private Sub OnOcrMainGridDelete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OcrMainGrid.KeyDown
        If e.KeyCode = Keys.Delete Then

            Dim iRow As Integer
            For iRow = 0 To OcrMainGrid.SelectedRows.Count - 1
                ' A cleared row gets "0" in columns 3 and 6, the marker FillOcrMainRows treats as
                ' unset.
                OcrMainGrid.Text(OcrMainGrid.SelectedRows.Item(iRow).Index, PartContentColumn.FldName) = "0"
                OcrMainGrid.Text(OcrMainGrid.SelectedRows.Item(iRow).Index, PartContentColumn.RtfId) = "0"
            Next

        End If
    End Sub

    ''' <summary>
    ''' Uses the same "0" marker as the main grid, which is the value FillOcrDetailRows looks for.
    ''' </summary>
    Private Sub OnOcrDetailGridDelete(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OcrDetailGrid.KeyDown
        If e.KeyCode = Keys.Delete Then

            Dim iRow As Integer
            For iRow = 0 To OcrDetailGrid.SelectedRows.Count - 1
                OcrDetailGrid.Text(OcrDetailGrid.SelectedRows.Item(iRow).Index, PartContentColumn.FldName) = "0"
                OcrDetailGrid.Text(OcrDetailGrid.SelectedRows.Item(iRow).Index, PartContentColumn.RtfId) = "0"
            Next

        End If
    End Sub

    ''' <summary>
    ''' Acts only when the clear came from the list-field-name column. Both the id and the name are
    ''' emptied so they stay paired.
    ''' </summary>
    Private Sub OnRowCleared(ByVal rowIndex As Integer, ByVal colIndex As Integer) Handles ListGrid.popClear
        If colIndex <> ListColumn.eColListFldName Then Return
        ListGrid.Text(rowIndex, ListColumn.eColListFld) = ""
        ListGrid.Text(rowIndex, ListColumn.eColListFldName) = ""
    End Sub

    ''' <summary>
    ''' Lists the display names of the chosen standard list in a single-column table. It also maps
    ''' each name to its field id in a FieldSearchState, which receives the OK event through
    ''' CopyRowFromGrid. Duplicate display names would make Dictionary.Add throw.
    ''' </summary>
    Private Sub OnFieldSearchPopup(ByVal b As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles ListGrid.popup
        Dim state As New FieldSearchState
        state.Owner = Me
        ' Popups from any other column return before anything is built.
        If e.ColumnIndex <> ListColumn.eColListFldName Then Exit Sub
        Dim tabs As New DataTable
        tabs.Columns.Add(DpiScaler.LocalizeText("R29460", "填充字段"))
        Dim selectStdFrm As ObtaTor.frmPub_SearchGrid
        Dim tab As ESStdList = GetStdList(DynamicGrid.Text(_currentRow, StandardOption.StandardId))
        state.LookupMap = New Dictionary(Of String, String)
        For i As Integer = 0 To tab.CountListFld - 1
            Dim listFld As CESType_ListFld
            listFld = tab.ListFld(i)
            tabs.Rows.Add(listFld.DispName)
            state.LookupMap.Add(listFld.DispName, listFld.FldId)
        Next

        selectStdFrm = New ObtaTor.frmPub_SearchGrid
        AddHandler selectStdFrm.OkHandler, AddressOf state.CopyRowFromGrid
        ' The return value is ignored: the selection is applied by the state object's OkHandler,
        ' not here.
        selectStdFrm.ShowAndReturn(tabs, "", False)
    End Sub

    ''' <summary>
    ''' Setting RowCount to 0 first drops every old row. Each bind then fills one row with name, id,
    ''' the "--&gt;" marker, content and part id.
    ''' </summary>
    Private Sub LoadBindingRows()
        ScanFillGrid.RowCount = 0
        ScanFillGrid.RowCount = _currentField.FldIdBinds.Count
        For i As Integer = 0 To _currentField.FldIdBinds.Count - 1
            With _currentField.FldIdBinds.Item(i)
                ScanFillGrid.SetRow(i, .BindRtfName, .BindRtfId, "-->", .Content, .PartId)
            End With
        Next
    End Sub

    Private Sub OnLoadTemplate(ByVal b As Object, ByVal e As System.EventArgs) Handles LinkTmpButton.Click

        Try
            Dim isAuto As Boolean
            Dim tmpls As TemplateList
            Dim uRecent As String
            Dim eppTId As String = ""
            Dim eppName As String = ""
            isAuto = False
            tmpls = TemplateService.GetTemplates(SessionContext.ConnState.loginInfo.userId, False, True, False, False, True, False)
            ' With no templates available, a message is shown and the current template is left
            ' unchanged.
            If tmpls.Count = 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText(CStr(25650)))
                Return
            End If
            ' The most recently chosen template is passed to the selector as its preselection.
            uRecent = SessionContext.Esm.GetURecent(SessionContext.ConnState.loginInfo.userId, Enum_URecType.Tmpls_UrlId) ' 历史最近一次选择的模板。
            ' The selector returns the chosen id and name through eppTId and eppName. Cancelling
            ' leaves every setting as it was.
            If Not CMControl.ShowForm_SelectTmpToFill(tmpls, uRecent, eppTId, eppName, isAuto) Then Return

            ' 改变当前模板ID时，清除当前已配置好的 设置内容。
            If _currentTemplateId <> eppTId Then ClearTemplateFields()

            _currentTemplateId = eppTId '' 保存当前操作的模板ID
            LinkTmpTextBox.Text = eppName
            SessionContext.Esm.SaveURecent(SessionContext.ConnState.loginInfo.userId, Enum_URecType.Tmpls_UrlId, eppTId, 10)

            ' Rebuilds _fieldLookup for the new template, which batch add uses to fill target
            ' columns.
            LoadFieldLookup(eppTId)

        Catch ex As Exception
            ' Errors, including the one LoadFieldLookup raises when tables cannot be read, end up
            ' here.
            ErrorControl.EchoError(Err.Number, ex.Message, Me.Text, True, 0)
        End Try

    End Sub

    ''' <summary>
    ''' 清除grid列表中已设置好的 内容，不能清楚标签名和显示按钮，以便重新设置内容
    ''' </summary>
    Private Sub ClearTemplateFields()
        ' Empties only the target id and name columns. The source field columns stay, so rows can
        ' be re-targeted against a new template.
        Dim i As Integer

        For i = 0 To ScanFillGrid.Rows.Count - 1
            ScanFillGrid.Text(i, FieldMapColumn.ToFldId) = ""
            ScanFillGrid.Text(i, FieldMapColumn.ToFldName) = ""
        Next
    End Sub

    ''' <summary>
    ''' 批量添加
    ''' </summary>
    Private Sub OnBatchAddClicked(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        ' Builds an id-to-full-name map using the same qualifying rules as OnFieldPickerPopup. A
        ' field id seen twice would make Add throw.
        Dim objDic As New Dictionary(Of String, String)
        Dim intNum As Integer = 0
        Dim frmCombox2Grid As frmPub_ComboToGrid
        Dim tabCur As ESRtTable
        Dim tabFldName As String

        For intNum = 0 To _tables.Count - 1
            tabCur = _tables.Item(intNum)
            If tabCur.Style = CESEnum_TabStyle.List Then
                For itemnum As Integer = 0 To tabCur.Fields.Count - 1
                    If tabCur.Fields.Item(itemnum).Id <> _currentField.Id Then

                        If tabCur.Fields.Item(itemnum).BaseType = CESEnum_BaseType.TextBox _
                            OrElse tabCur.Fields.Item(itemnum).BaseType = CESEnum_BaseType.TextArea _
                            OrElse tabCur.Fields.Item(itemnum).BaseType = CESEnum_BaseType.DataBox Then
                            objDic.Add(tabCur.Fields.Item(itemnum).Id, tabCur.Fields.Item(itemnum).FullName)
                        End If
                    End If
                Next

            End If
        Next

        If _currentTable.Style <> CESEnum_TabStyle.List Then
            For itemnum As Integer = 0 To _currentTable.Fields.Count - 1
                If _currentTable.Fields.Item(itemnum).Id <> _currentField.Id Then
                    If _currentTable.Fields.Item(itemnum).BaseType = CESEnum_BaseType.TextBox _
                        OrElse _currentTable.Fields.Item(itemnum).BaseType = CESEnum_BaseType.TextArea _
                        OrElse _currentTable.Fields.Item(itemnum).BaseType = CESEnum_BaseType.DataBox Then
                        objDic.Add(_currentTable.Fields.Item(itemnum).Id, _currentTable.Fields.Item(itemnum).FullName)
                    End If
                End If
            Next
        End If

        If objDic.Count = 0 Then Return
        ' Loads the lookup lazily when it is empty. With no template chosen it stays empty and no
        ' target is pre-filled.
        If _fieldLookup.Count = 0 Then LoadFieldLookup(_currentTemplateId)

        frmCombox2Grid = New frmPub_ComboToGrid
        Dim strname As String = ""

        If frmCombox2Grid.ShowAndReturn(DpiScaler.LocalizeText("R53963", "批量添加"), "", objDic, strname, True) = DialogResult.OK Then
            If String.IsNullOrEmpty(strname) Then Return
            ' The chosen ids come back as one comma-separated string.
            Dim strfld() As String = strname.Split(",")
            '遍历添加表格数据
            For itran As Integer = 0 To strfld.Length - 1
                Dim ishave As Boolean = False
                For ivar As Integer = 0 To ScanFillGrid.Rows.Count - 1
                    ' Ids already present in the grid are skipped, so repeating a batch add adds
                    ' no duplicate rows.
                    If strfld(itran) = ScanFillGrid.GetText(ivar, FieldMapColumn.FldId) Then '有相同的则跳出循环
                        ishave = True
                        Exit For
                    End If
                Next


                If ishave = True Then Continue For
                ScanFillGrid.Rows.Add()
                ' The new row takes the field part of the full name, for example "Qty" from
                ' "Order.Qty", with empty content and part id.
                ScanFillGrid.SetRow(ScanFillGrid.RowCount - 1, objDic(strfld(itran)).Split(".")(1), strfld(itran), "-->", "", "")
                tabFldName = ""
                For Each tabfldid As String In _fieldLookup.Keys
                    ' The target is the first lookup entry, in dictionary order, whose
                    ' "table.field" ends with "." and the same field name. For example, {"31":
                    ' "Items.Qty"} gives ToFldId "31" and ToFldName "Qty". EndsWith is
                    ' case-sensitive, unlike the `=` comparisons in this file.
                    If _fieldLookup(tabfldid).EndsWith("." & objDic(strfld(itran)).Split(".")(1)) Then
                        ScanFillGrid.Text(ScanFillGrid.RowCount - 1, FieldMapColumn.ToFldId) = tabfldid

                        ScanFillGrid.Text(ScanFillGrid.RowCount - 1, FieldMapColumn.ToFldName) = _fieldLookup(tabfldid).Substring(_fieldLookup(tabfldid).IndexOf("."c) + 1)
                        Exit For
                    End If
                Next
            Next
        End If

    End Sub
    ''' <summary>
    ''' 删除行
    ''' </summary>
    Private Sub OnRemoveRowClicked(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteButton.Click
        ' Does nothing when no row is current.
        If ScanFillGrid.CurrentRow Is Nothing Then Exit Sub
        ScanFillGrid.Rows.Remove(ScanFillGrid.CurrentRow)
    End Sub

    ''' <summary>
    ''' Maps each field id of every list-style table in the template to "table.field". It clears
    ''' first, so an empty templateId leaves the map empty.
    ''' </summary>
    Private Sub LoadFieldLookup(ByVal templateId As String)
        _fieldLookup.Clear()
        If String.IsNullOrEmpty(templateId) Then Return
        Dim tabRepo As New ESRtTableRepo
        tabRepo.Connect(SessionContext.ConnState, "", "")
        Dim tabs As ESRtTables = tabRepo.GetAll(templateId, True, False, False, False)
        ' A failed read is raised as a VB error carrying the repository's number and description.
        ' OnLoadTemplate catches it and reports it.
        If tabs Is Nothing Then Err.Raise(tabRepo.ErrNumber, , tabRepo.ErrDescription)
        Dim tab As ESRtTable
        Dim i As Integer
        For Each tab In tabs
            If tab.Style = CESEnum_TabStyle.List Then
                For i = 0 To tab.Fields.Count - 1
                    _fieldLookup.Add(CStr(tab.Fields.Item(i).Id), tab.Name & "." & tab.Fields.Item(i).Name)
                Next
            End If
        Next
    End Sub
#End Region

End Class
End Namespace
