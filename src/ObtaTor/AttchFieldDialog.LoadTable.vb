' Fills the dialog's editors from one ESRtTable: the header controls, a field grid holding both
' regular fields and attach fields, three sort-order combo pairs and a group grid. LoadTable sets
' the order of work: it resets the sort slots, configures columns, then loads fields, sort combos
' and group columns, and the group columns load the group grid. The _orderFieldIds and
' _orderTypeIndexes slots are shared. FillFieldRow and the SysFldOrd string write to them, and the
' combo loaders read them. _currentTable supplies the field row order and the attach-field list.
' Option Compare Text makes every string "=" here case-insensitive.
Option Compare Text

Namespace ObtaTor
Partial Friend Class AttchFieldDialog
    Inherits ObtaTor.BaseDialogForm

    ''' <summary>
    ''' Copies the table's settings into the header controls, then rebuilds the grids and combos
    ''' unless reloadGrids is False. The table argument is only read, never reassigned, despite
    ''' ByRef.
    ''' </summary>
    Private Sub LoadTable(ByRef table As ESRtTable, Optional ByRef reloadGrids As Boolean = True)
        TableNameTextBox.Text = table.Name
        TableNameTextBox.Enabled = Not table.InLinkServer

        CreatedCheckBox.Checked = table.Created

        SheetCombo.ItemData = table.SheetId
        ' Style is 1-based and the combo index is 0-based, so Style 2 selects item 1.
        StyleComboBox.SelectedIndex = table.Style - 1
        ' Downward extension is available only for the two expand-zone styles. Rightward extension
        ' is available only for CrossTab and TransverseExpandZone.
        ExtDownCheckBox.Enabled = (table.Style = CESEnum_TabStyle.ExpandZone Or table.Style = CESEnum_TabStyle.TransverseExpandZone)
        ExtRightCheckBox.Enabled = (table.Style = CESEnum_TabStyle.CrossTab Or table.Style = CESEnum_TabStyle.TransverseExpandZone)

        ExtDownCheckBox.Checked = table.ExtDownward
        ExtRightCheckBox.Checked = table.ExtRightward
        HiddenRadio.Checked = table.Hidden
        VisibleRadio.Checked = Not table.Hidden
        AliasTextBox.Text = table.Alias
        ' LabelColor is used as a full 32-bit ARGB value, so its alpha byte decides transparency.
        LabelColorBox.BackColor = Color.FromArgb(table.LabelColor)

        CrossShowTypeGroup.Visible = (table.Style = CESEnum_TabStyle.TransverseExpandZone)

        ByDataCountRadio.Checked = (table.ShowType = CESEnum_CrossTabShowType.OneData)
        ByRowColRadio.Checked = (table.ShowType = CESEnum_CrossTabShowType.OneGroup)
        StatisticAboveRadio.Checked = (table.StatisticPos = CESEnum_StatisticPos.Right)
        StatisticBelowRadio.Checked = (table.StatisticPos = CESEnum_StatisticPos.Down)
        ' RowCol ticks both boxes. RowOnly ticks only SumCheck. ColOnly ticks only AverageCheck.
        ' Any other value leaves both unticked.
        SumCheck.Checked = (table.StatisticType = CESEnum_StatisticType.RowCol Or table.StatisticType = CESEnum_StatisticType.RowOnly)
        AverageCheck.Checked = (table.StatisticType = CESEnum_StatisticType.RowCol Or table.StatisticType = CESEnum_StatisticType.ColOnly)

        NotSaveEmptyValCheck.Visible = (table.Style = CESEnum_TabStyle.TransverseExpandZone)
        NotSaveEmptyValCheck.Checked = table.NotSaveEmptyVal

        ' ExcelRange tables hide the required option and force it off, whatever table.Required
        ' holds.
        If table.Style = CESEnum_TabStyle.ExcelRange Then
            RequiredGroup.Visible = False
            RequiredCheck.Checked = False
        Else
            RequiredGroup.Visible = True
            RequiredCheck.Checked = table.Required
        End If

        ' Keeps the table list's selection on the table being shown.
        SelectRowById(table.Id)

        ' When reloadGrids is False, only the header controls are refreshed, and the field grid, sort combos
        ' and group grid keep their contents.
        If reloadGrids Then
            ' ReDim (2) gives three zeroed slots, one per sort combo pair. This must run before
            ' LoadFields, because FillFieldRow writes into these slots and LoadSortCombos reads
            ' them afterwards.
            ReDim _orderFieldIds(2)
            ReDim _orderTypeIndexes(2)
            ConfigureGridColumns(table)
            LoadFields(table)
            LoadSortCombos(table)
            SetupGroupColumns(table)
        End If
    End Sub

    Private Sub LoadFields(ByRef table As ESRtTable)
        ' Any runtime error from here on, including one raised inside the helpers called below,
        ' jumps to L1.
        On Error GoTo L1

        TableNameLabel.Text = FormatTableCaption(table.Name)
        Dim fieldIds As List(Of Integer)
        Dim oldName As String = ""

        ' The edited field's original name is captured so the same field can be reselected once
        ' the rows are rebuilt.
        If Me.FieldGrid.CurrentRowIndex >= 0 Then
            oldName = Me.FieldGrid.Text(Me.FieldGrid.CurrentRowIndex, FieldColumn.OldName)
        End If

        ' Row order comes from _currentTable's full id list, which holds both regular and attach
        ' field ids.
        fieldIds = _currentTable.AllFldIds

        ' The row count is set up front so the fill methods can write to rows by index.
        Me.FieldGrid.RowCount = fieldIds.Count

        Dim i As Integer

        For i = 0 To fieldIds.Count - 1
            Dim fieldId As Integer = fieldIds(i)

            ' An id found among the table's regular fields gets a full field row. Any other id is
            ' treated as an attach field.
            If table.Fields.ContainsId(fieldId) Then
                FillFieldRow(i, table.Fields.ItemById(fieldId))
            Else
                FillAttachRow(i, table, fieldId)
            End If
        Next

        ' Runs after every row is filled, because it walks and edits the finished grid.
        SyncAttachFields(_currentTable)

        Me.FieldGrid.AutoResizeColumns()

        ' With no previously selected field, the first row is selected instead.
        If oldName = "" Then
            Me.TableTree.Focus()
            Me.FieldGrid.SelectedRow(0)
        Else
            ' FindRow searches the OldName column from row 0, so the first row with that name
            ' wins.
            Me.FieldGrid.SelectedRow(Me.FieldGrid.FindRow(FieldColumn.OldName, oldName, 0))
        End If

        Me.FieldGrid.RowHeadersWidth = 40
L0:
        Exit Sub
L1:
        ' The error is reported with the dialog title, and Resume L0 clears it and leaves the
        ' method normally.
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Reconciles grid rows with the table's attach fields. Regular virtual rows show the
    ''' expression of an attach field bound to them. Attach rows are kept or dropped. Unmatched
    ''' attach fields are inserted as new rows.
    ''' </summary>
    Private Sub SyncAttachFields(ByVal table As ESRtTable)
        Dim attchField As ESAttchField
        Dim pending As New List(Of ESAttchField)

        ' pending is a separate list, so removing entries here leaves table.AttchFields unchanged.
        pending.AddRange(table.AttchFields)

        Dim filter As FieldKeyFilter = Nothing

        ' The walk runs from the last row up, so RemoveAt only shifts rows that have already been
        ' visited.
        For i As Integer = Me.FieldGrid.RowCount - 1 To 0 Step -1
            ' Each row gets a new filter built from the previous one. Its key is set to this row's
            ' FldId.
            filter = New FieldKeyFilter(filter)

            filter._fieldKey = Me.FieldGrid.Text(i, FieldColumn.FldId)

            ' AttchType 0 marks a regular field row. By default, such a row has an editable
            ' IsVirtual flag and an empty, read-only Attch cell.
            If Me.FieldGrid.Text(i, FieldColumn.AttchType) = 0 Then
                Me.FieldGrid.CellReadonly(i, FieldColumn.IsVirtual) = False
                Me.FieldGrid.CellReadonly(i, FieldColumn.Attch) = True
                Me.FieldGrid.Text(i, FieldColumn.Attch) = ""

                ' Under Option Compare Text this also matches "true" or "TRUE".
                If Me.FieldGrid.Text(i, FieldColumn.IsVirtual) = "True" Then
                    attchField = pending.Find(AddressOf filter.MatchesBindRtfKey)

                    ' A virtual row with a bound attach field gets IsVirtual locked, and its Attch
                    ' cell opened and filled with that field's expression.
                    If attchField IsNot Nothing Then
                        Me.FieldGrid.CellReadonly(i, FieldColumn.IsVirtual) = True
                        Me.FieldGrid.CellReadonly(i, FieldColumn.Attch) = False
                        Me.FieldGrid.Text(i, FieldColumn.Attch) = attchField.AttchExpr
                    End If
                End If
            Else
                ' A nonzero AttchType marks an attach row, which is looked up by its own key.
                attchField = pending.Find(AddressOf filter.MatchesFieldKey)

                ' An attach row is kept only when an attach field matches it and has a BindRtfId
                ' of 0. The kept match is taken out of pending so it is not inserted a second time.
                If attchField Is Nothing OrElse attchField.BindRtfId <> 0 Then
                    Me.FieldGrid.Rows.RemoveAt(i)
                Else
                    pending.Remove(attchField)
                End If
            End If
        Next

        ' After the loop, pending holds only attach fields that matched no row. Entries accepted by
        ' HasBindRtfId are dropped, and the rest get new rows.
        pending.RemoveAll(New Predicate(Of ESAttchField)(AddressOf HasBindRtfId))

        If pending.Count > 0 Then
            InsertAttachFields(table, pending)
        End If

        ' RefreshTableFields runs after the rows change, then the tree selection is put back on
        ' the node recorded in _currentNode.
        RefreshTableFields(_currentTable, True)
        TableTree.SelectedNode = TableTree.GetNode(Me._currentNode.NodeKey)
    End Sub

    Private Sub FillAttachRow(ByVal row As Integer, ByVal table As ESRtTable, ByVal fieldId As Integer)
        Dim filter As New IdFilter

        filter._wantedId = fieldId

        ' If no attach field has this id, Find returns Nothing and the next line throws. Under
        ' LoadFields this lands in its error handler and ends the load.
        Dim attchField As ESAttchField = table.AttchFields.Find(AddressOf filter.MatchesWantedId)

        With Me.FieldGrid
            .Text(row, FieldColumn.FldName) = attchField.Name
            .Text(row, FieldColumn.FldId) = attchField.Id
            .Text(row, FieldColumn.OldName) = attchField.Name
            .Text(row, FieldColumn.AttchType) = attchField.AttchType
            .Text(row, FieldColumn.Attch) = attchField.AttchExpr
            .Text(row, FieldColumn.DataFormat) = ParseNumeralClass(attchField.DataFormat)
            .Text(row, FieldColumn.Link) = GetLinkText(attchField.LinkType, attchField.FldLinks)
        End With

        Dim editable As Boolean

        ' Only columns whose enum values lie between Pk and DataFormat are touched. Of these, only
        ' name, link and format stay editable, and any column outside the range keeps its current
        ' state.
        For i As Integer = FieldColumn.Pk To FieldColumn.DataFormat
            editable = False

            Select Case i
                Case FieldColumn.FldName, FieldColumn.Link, FieldColumn.DataFormat
                    editable = True
            End Select

            Me.FieldGrid.CellReadonly(row, i) = Not editable
        Next
    End Sub

    ''' <summary>
    ''' Inserts attach fields as new grid rows. Each row gets the same texts and editability that
    ''' FillAttachRow writes. Without a list, every attach field of the table is inserted.
    ''' </summary>
    Private Sub InsertAttachFields(ByVal table As ESRtTable, Optional ByVal fields As List(Of ESAttchField) = Nothing)
        Dim attchField As ESAttchField

        If fields Is Nothing Then
            fields = table.AttchFields
        End If

        Dim ordered As New List(Of ESAttchField)

        ' Fields are placed in descending order of the GetNumber key. The copy leaves the caller's
        ' list order untouched.
        ordered.AddRange(fields.OrderByDescending(AddressOf GetNumber))

        For Each attchField In ordered
            Dim i As Integer = -1

            ' The scan stops at the largest index below attchField.No - 1, so the row lands at position
            ' attchField.No, clipped to the end of the grid. For example, No = 3 in a 5-row grid stops at i
            ' = 1 and inserts at index 2. If the grid is empty, i ends at -1 and the row goes to
            ' index 0.
            For i = Me.FieldGrid.Rows.Count - 1 To 0 Step -1
                If attchField.No > i + 1 Then
                    Exit For
                End If
            Next

            i += 1

            ' Inserts one empty row at i, which pushes every later row down by one.
            Me.FieldGrid.Rows.Insert(i, 1)
            Me.FieldGrid.Text(i, FieldColumn.FldName) = attchField.Name
            Me.FieldGrid.Text(i, FieldColumn.Link) = GetLinkText(attchField.LinkType, attchField.FldLinks)
            Me.FieldGrid.Text(i, FieldColumn.DataFormat) = ParseNumeralClass(attchField.DataFormat)
            Me.FieldGrid.Text(i, FieldColumn.FldId) = attchField.Id
            Me.FieldGrid.Text(i, FieldColumn.OldName) = attchField.Name
            Me.FieldGrid.Text(i, FieldColumn.AttchType) = attchField.AttchType
            Me.FieldGrid.Text(i, FieldColumn.Attch) = attchField.AttchExpr

            For j As Integer = FieldColumn.Pk To FieldColumn.DataFormat
                Dim editable As Boolean = False

                Select Case j
                    Case FieldColumn.FldName, FieldColumn.Link, FieldColumn.DataFormat
                        editable = True
                End Select

                Me.FieldGrid.CellReadonly(i, j) = Not editable
            Next
        Next

    End Sub

    ''' <summary>
    ''' Returns False as soon as a regular row (AttchType "0") is unchecked. Attach rows are
    ''' ignored, and an empty grid returns True.
    ''' </summary>
    Private Function ValidateRequiredRows() As Boolean
        For i As Integer = 0 To Me.FieldGrid.RowCount - 1
            If Me.FieldGrid.Text(i, FieldColumn.AttchType) = "0" AndAlso Not Me.FieldGrid.Checked(i) Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub FillFieldRow(ByVal row As Integer, ByRef field As ESRtField)
        Dim linkText As String = ""
        Dim mergeLocked As Boolean
        Dim mergeFldId As String
        Dim mergeFldName As String

        With field
            linkText = GetLinkText(.LinkType, .FldLinks)

            ' When MultiSelectCheck is on, SetRow runs with multi-select off. The check states are
            ' saved before it and restored after it.
            If Me.MultiSelectCheck.Checked Then
                SaveOrRestoreChecks(False)
                Me.FieldGrid.ChkMultiSelect = False
            End If

            mergeFldId = ""
            mergeFldName = ""

            ' The merge-dependency cells are filled only when the dependency id is nonzero and
            ' names a field of _currentTable. Otherwise both stay empty.
            If .MergeDependFld <> 0 AndAlso _currentTable.Fields.ContainsId(.MergeDependFld) Then
                mergeFldId = .MergeDependFld
                mergeFldName = _currentTable.Fields.ItemById(.MergeDependFld).Name
            End If

            ' A blank or all-space DataType is passed as a single space rather than an empty
            ' string.
            Me.FieldGrid.SetRow( _
            row, _
            .IsPk, _
            .Name, _
            .DataRng, _
            IIf(Trim(.DataType) = "", " ", Trim(.DataType)), _
            .InnerType, _
            .NotNull, _
            .NotNullCond.Cond, _
            .Locked, _
            .Hidden, _
            .IsFindFld, _
            .StdName, _
            .NoClear, _
            .IsMerge, mergeFldId, mergeFldName, _
            .FldSpecial, _
            .IsVirtual, _
            .DateAutoPopup, _
            .DataEncrypt, _
            .DataDecrypt, _
            linkText, _
            .Id, _
            .BaseType, _
            .Name, _
            .StdId, _
            .Alias, _
            .Prompt, _
            .FillPrompt, _
            .InputFingerPrint, _
            ParseNumeralClass(.DataFormat), 0, _
            "" _
            )

            If Me.MultiSelectCheck.Checked Then
                Me.FieldGrid.ChkMultiSelect = True
                SaveOrRestoreChecks(True)
            End If

            ' IsMerge is editable only for the FillDate, Name, FillDateTime, Number and Text base
            ' types.
            mergeLocked = Not (.BaseType = CESEnum_BaseType.FillDate Or .BaseType = CESEnum_BaseType.Name _
                Or .BaseType = CESEnum_BaseType.FillDateTime Or .BaseType = CESEnum_BaseType.Number _
                Or .BaseType = CESEnum_BaseType.Text)

            ' In TransverseExpandZone tables, a row whose HeadMark is 0 is locked from merging
            ' even for those types.
            If Not mergeLocked AndAlso _currentTable.Style = CESEnum_TabStyle.TransverseExpandZone AndAlso .HeadMark = 0 Then
                mergeLocked = True
            End If

            Me.FieldGrid.CellReadonly(row, FieldColumn.IsMerge) = mergeLocked

            ' The dependency name is editable only while the row's IsMerge cell currently reads
            ' True.
            Me.FieldGrid.CellReadonly(row, FieldColumn.MergeDependFldName) = Not CBool(Me.FieldGrid.EditedFormattedValue(row, FieldColumn.IsMerge))
            ' A not-null condition can be edited only on a not-null field that is not a primary
            ' key.
            Me.FieldGrid.CellReadonly(row, FieldColumn.NotNullCond) = Not (.NotNull AndAlso Not .IsPk)
            ' Encryption can be chosen only for FillDate and FillDateTime fields. Decryption is
            ' open only once DataEncrypt is set.
            Me.FieldGrid.CellReadonly(row, FieldColumn.DataEncrypt) = Not (.BaseType = CESEnum_BaseType.FillDate Or .BaseType = CESEnum_BaseType.FillDateTime)
            Me.FieldGrid.CellReadonly(row, FieldColumn.DataDecrypt) = Not .DataEncrypt
            ' Regular rows never take an attach expression directly. SyncAttachFields may reopen
            ' this cell for a bound virtual field.
            Me.FieldGrid.CellReadonly(row, FieldColumn.Attch) = True

            If field.IsIdentity Then
                Me.FieldGrid.CellReadonly(row, FieldColumn.DataType) = True
            End If

            ' For the 其他 base type or fingerprint input, the NoEdit, NoClear and Special cells are
            ' locked. Hidden is locked only for 其他, so a fingerprint field keeps its previous
            ' Hidden state.
            If .BaseType = CESEnum_BaseType.其他 Or .InputFingerPrint Then
                Me.FieldGrid.CellReadonly(row, FieldColumn.NoEdit) = True
                Me.FieldGrid.CellReadonly(row, FieldColumn.NoClear) = True
                Me.FieldGrid.CellReadonly(row, FieldColumn.Special) = True

                If .BaseType = CESEnum_BaseType.其他 Then
                    Me.FieldGrid.CellReadonly(row, FieldColumn.Hidden) = True
                End If
            Else
                Me.FieldGrid.CellReadonly(row, FieldColumn.Hidden) = False
                Me.FieldGrid.CellReadonly(row, FieldColumn.NoEdit) = False
                Me.FieldGrid.CellReadonly(row, FieldColumn.NoClear) = False
                ' Special follows the same lock as merging for ordinary fields.
                Me.FieldGrid.CellReadonly(row, FieldColumn.Special) = mergeLocked
            End If

            ' OrdNo 1 to 3 maps to slots 0 to 2, and OrdType is stored as a combo index. For
            ' example, OrdNo 2 with OrdType 2 puts the field id in slot 1 with type index 1.
            If .OrdNo > 0 Then
                _orderFieldIds(.OrdNo - 1) = .Id
                _orderTypeIndexes(.OrdNo - 1) = .OrdType - 1
            End If

            ' A primary key's not-null flag cannot be changed.
            If field.IsPk Then
                Me.FieldGrid.CellReadonly(row, FieldColumn.NotNull) = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets the three sort pairs. Each number combo holds only a blank item with data 0. The type
    ''' combos get their two localized entries only the first time, when they are still empty.
    ''' </summary>
    Private Sub InitComboBoxes()
        Dim noCombos() As ControlLibrary.MyNoEditCbo = {Me.OrderNoCombo1, Me.OrderNoCombo2, Me.OrderNoCombo3}
        Dim typeCombos() As ControlLibrary.MyNoEditCbo = {Me.OrderTypeCombo1, Me.OrderTypeCombo2, Me.OrderTypeCombo3}
        Dim i As Integer

        For i = 0 To UBound(noCombos)
            noCombos(i).Clear()
            noCombos(i).Items.Add(New ControlLibrary.CboItem(" ", 0))
            noCombos(i).SelectedIndex = 0

            If typeCombos(i).Items.Count = 0 Then
                typeCombos(i).AddItem(DpiScaler.LocalizeText("R35960"), "", True)
                typeCombos(i).AddItem(DpiScaler.LocalizeText("R35961"), "", True)
            End If

            typeCombos(i).SelectedIndex = 0
        Next
    End Sub

    ''' <summary>
    ''' Puts the three sort pairs back to the saved slots. Only positive field ids are reselected,
    ''' by matching ItemData. A type index above 0 selects the second type entry.
    ''' </summary>
    Private Sub RestoreComboSelections()
        Dim noCombos() As ControlLibrary.MyNoEditCbo = {Me.OrderNoCombo1, Me.OrderNoCombo2, Me.OrderNoCombo3}
        Dim typeCombos() As ControlLibrary.MyNoEditCbo = {Me.OrderTypeCombo1, Me.OrderTypeCombo2, Me.OrderTypeCombo3}

        For i As Integer = 0 To UBound(noCombos)
            noCombos(i).SelectedIndex = 0
            typeCombos(i).SelectedIndex = 0

            If _orderFieldIds(i) > 0 Then
                noCombos(i).ItemData = _orderFieldIds(i)

                If _orderTypeIndexes(i) > 0 Then
                    typeCombos(i).SelectedIndex = 1
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the group grid from the fields' GrpNo values. GrpNo 3 grows the grid to at least
    ''' three rows and fills row 2. Rows for skipped numbers stay blank, and a later field with the
    ''' same GrpNo overwrites an earlier one.
    ''' </summary>
    Private Sub LoadGroupGrid(ByRef table As ESRtTable)
        With Me.GroupGrid
            .RowCount = 0

            Dim fieldCount As Integer = table.Fields.Count, i As Integer
            Dim field As ESRtField

            For i = 0 To fieldCount - 1
                field = table.Fields.Item(i)

                If field.GrpNo > 0 Then
                    If .RowCount < field.GrpNo Then
                        .RowCount = field.GrpNo
                    End If

                    .SetRow(field.GrpNo - 1, _
                    field.Id, CInt(field.GrpOrdType))
                End If
            Next

            ' With no grouped field, one placeholder row is added with field 0 and order 1, the
            ' first order item that SetupGroupColumns defines.
            If Me.GroupGrid.RowCount = 0 Then
                Me.GroupGrid.RowCount = 1
                Me.GroupGrid.SetRow(0, 0, 1)
            End If

            UpdateGridButtons()
        End With
    End Sub

    ''' <summary>
    ''' Fills the three sort-field combos and selects the saved entries. Slots come from
    ''' FillFieldRow's OrdNo values, then from SysFldOrd, which overrides a slot's field id for the
    ''' three system entries.
    ''' </summary>
    Private Sub LoadSortCombos(ByRef table As ESRtTable)
        InitComboBoxes()

        Dim fieldCount As Integer = table.Fields.Count
        Dim noCombos() As ControlLibrary.MyNoEditCbo = {Me.OrderNoCombo1, Me.OrderNoCombo2, Me.OrderNoCombo3}
        Dim typeCombos() As ControlLibrary.MyNoEditCbo = {Me.OrderTypeCombo1, Me.OrderTypeCombo2, Me.OrderTypeCombo3}
        Dim entries() As String
        Dim parts() As String
        Dim entry As String
        Dim j As Integer, i As Integer
        Dim field As ESRtField

        ' SysFldOrd is a comma list of "position:type:name" entries. For example, "2:2:PrintTime"
        ' sets slot 1 to -3 and its type index to 1. The name test is case-insensitive, and an
        ' unrecognized name still sets the type index.
        If Not String.IsNullOrEmpty(table.SysFldOrd) Then
            entries = table.SysFldOrd.Split(",")

            For Each entry In entries
                parts = entry.Split(":")

                If parts(2).ToLower = "filldate" Then
                    _orderFieldIds(parts(0) - 1) = -1
                ElseIf parts(2).ToLower = "lstfilldate" Then
                    _orderFieldIds(parts(0) - 1) = -2
                ElseIf parts(2).ToLower = "printtime" Then
                    _orderFieldIds(parts(0) - 1) = -3
                End If

                _orderTypeIndexes(parts(0) - 1) = parts(1) - 1
            Next

        End If

        ' Each combo lists a blank item (0), every non-virtual field, then the three system
        ' entries -1, -2 and -3. An item is selected when its data equals the slot's id.
        For j = 0 To UBound(noCombos)
            noCombos(j).Items.Clear()
            noCombos(j).Items.Add(New ControlLibrary.CboItem(" ", 0))

            For i = 1 To fieldCount
                field = table.Fields.Item(i - 1)

                If field.IsVirtual Then
                    Continue For
                End If

                noCombos(j).Items.Add(New ControlLibrary.CboItem(field.Name, field.Id))

                If _orderFieldIds(j) = field.Id Then
                    noCombos(j).SelectedIndex = noCombos(j).Items.Count - 1
                    typeCombos(j).SelectedIndex = _orderTypeIndexes(j)
                End If
            Next

            noCombos(j).Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R5412", "填报时间"), -1))

            If _orderFieldIds(j) = -1 Then
                noCombos(j).SelectedIndex = noCombos(j).Items.Count - 1
                typeCombos(j).SelectedIndex = _orderTypeIndexes(j)
            End If

            noCombos(j).Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R5424", "最后修改时间"), -2))

            If _orderFieldIds(j) = -2 Then
                noCombos(j).SelectedIndex = noCombos(j).Items.Count - 1
                typeCombos(j).SelectedIndex = _orderTypeIndexes(j)
            End If

            noCombos(j).Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R5423", "打印时间"), -3))

            If _orderFieldIds(j) = -3 Then
                noCombos(j).SelectedIndex = noCombos(j).Items.Count - 1
                typeCombos(j).SelectedIndex = _orderTypeIndexes(j)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recreates the group grid's field and order columns. The field list holds a blank item (0)
    ''' and the non-virtual fields. The order list holds values 1 and 2. LoadGroupGrid comes last
    ''' because its rows use these columns.
    ''' </summary>
    Private Sub SetupGroupColumns(ByRef table As ESRtTable)
        Dim fieldItems As New ArrayList
        fieldItems.Add(New ControlLibrary.CboItem("", 0))

        Dim fieldCount As Integer = table.Fields.Count
        Dim i As Integer

        For i = 0 To fieldCount - 1
            Dim field As ESRtField = table.Fields.Item(i)

            If field.IsVirtual Then
                Continue For
            End If

            fieldItems.Add(New ControlLibrary.CboItem(field.Name, field.Id))
        Next

        Dim orderItems As New ArrayList
        orderItems.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R35960", "升序"), 1))
        orderItems.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R35961", "降序"), 2))

        With Me.GroupGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R21306", "分组字段"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egsDropDownListList _
            , ControlLibrary.MyGrid.CESEnum_GridColDataType.egdtString, DataGridViewContentAlignment.MiddleCenter _
            , -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R21307", "排序"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egsDropDownListList _
            , ControlLibrary.MyGrid.CESEnum_GridColDataType.egdtString, DataGridViewContentAlignment.MiddleCenter _
            , -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .SetDropDown(1, fieldItems)
            .SetDropDown(2, orderItems)
        End With

        LoadGroupGrid(table)
    End Sub

    ''' <summary>
    ''' Selects the first table-grid row whose TableId text equals tableId. It does nothing if the
    ''' current row already matches or if no row matches.
    ''' </summary>
    Private Sub SelectRowById(ByVal tableId As Integer)
        Dim row As Integer = Me.TableGrid.CurrentRowIndex

        If Me.TableGrid.Text(row, TableColumn.TableId) = CStr(tableId) Then Exit Sub

        For i As Integer = 0 To Me.TableGrid.RowCount - 1
            If Me.TableGrid.Text(i, TableColumn.TableId) = CStr(tableId) Then
                Me.TableGrid.SelectedRow(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Selects the field row for rtfId. If rtfId belongs to an attach field bound to another field,
    ''' that bound field's row is selected instead. For example, attach field 15 bound to 7 selects
    ''' the row whose FldId is 7.
    ''' </summary>
    Private Sub SelectRowByRtfId(ByVal rtfId As Integer)
        Dim filter As New NumericIdFilter

        filter._numericId = rtfId

        Dim row As Integer = Me.FieldGrid.CurrentRowIndex

        ' The early exit compares the current row against the id as given, before any redirection
        ' to a bound field.
        If Me.FieldGrid.Text(row, FieldColumn.FldId) = CStr(filter._numericId) Then Exit Sub

        Dim attchField As ESAttchField = _currentTable.AttchFields.FirstOrDefault(AddressOf filter.MatchesNumericId)

        If attchField IsNot Nothing AndAlso attchField.BindRtfId <> 0 Then
            filter._numericId = attchField.BindRtfId
        End If

        For i As Integer = 0 To Me.FieldGrid.RowCount - 1
            If Me.FieldGrid.Text(i, FieldColumn.FldId) = CStr(filter._numericId) Then
                Me.FieldGrid.SelectedRow(i)
                Exit For
            End If
        Next
    End Sub

End Class
End Namespace
