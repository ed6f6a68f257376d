Option Compare Text

Namespace ObtaTor
Partial Friend Class AttchFieldDialog
    Inherits ObtaTor.BaseDialogForm

    Private Sub LoadTable(ByRef b As ESRtTable, Optional ByRef c As Boolean = True)
        TableNameTextBox.Text = b.Name
        TableNameTextBox.Enabled = Not b.InLinkServer

        CreatedCheckBox.Checked = b.Created

        SheetCombo.ItemData = b.SheetId
        ' Style is 1-based while the combo index is 0-based.
        StyleComboBox.SelectedIndex = b.Style - 1
        ExtDownCheckBox.Enabled = (b.Style = CESEnum_TabStyle.ExpandZone Or b.Style = CESEnum_TabStyle.TransverseExpandZone)
        ExtRightCheckBox.Enabled = (b.Style = CESEnum_TabStyle.CrossTab Or b.Style = CESEnum_TabStyle.TransverseExpandZone)

        ExtDownCheckBox.Checked = b.ExtDownward
        ExtRightCheckBox.Checked = b.ExtRightward
        HiddenRadio.Checked = b.Hidden
        VisibleRadio.Checked = Not b.Hidden
        AliasTextBox.Text = b.Alias
        LabelColorBox.BackColor = Color.FromArgb(b.LabelColor)

        CrossShowTypeGroup.Visible = (b.Style = CESEnum_TabStyle.TransverseExpandZone)

        ByDataCountRadio.Checked = (b.ShowType = CESEnum_CrossTabShowType.OneData)
        ByRowColRadio.Checked = (b.ShowType = CESEnum_CrossTabShowType.OneGroup)
        StatisticAboveRadio.Checked = (b.StatisticPos = CESEnum_StatisticPos.Right)
        StatisticBelowRadio.Checked = (b.StatisticPos = CESEnum_StatisticPos.Down)
        SumCheck.Checked = (b.StatisticType = CESEnum_StatisticType.RowCol Or b.StatisticType = CESEnum_StatisticType.RowOnly)
        AverageCheck.Checked = (b.StatisticType = CESEnum_StatisticType.RowCol Or b.StatisticType = CESEnum_StatisticType.ColOnly)

        NotSaveEmptyValCheck.Visible = (b.Style = CESEnum_TabStyle.TransverseExpandZone)
        NotSaveEmptyValCheck.Checked = b.NotSaveEmptyVal

        If b.Style = CESEnum_TabStyle.ExcelRange Then
            RequiredGroup.Visible = False
            RequiredCheck.Checked = False
        Else
            RequiredGroup.Visible = True
            RequiredCheck.Checked = b.Required
        End If

        SelectRowById(b.Id)

        ' When c is False, only the header controls are refreshed, and the field grid, sort combos
        ' and group grid keep their contents.
        If c Then
            ' Both arrays get three slots, indexes 0 to 2, one per sort combo. They must be reset
            ' before LoadFields, because FillFieldRow writes into them. LoadSortCombos must then
            ' run after LoadFields.
            ReDim _orderFieldIds(2)
            ReDim _orderTypeIndexes(2)
            ConfigureGridColumns(b)
            LoadFields(b)
            LoadSortCombos(b)
            SetupGroupColumns(b)
        End If
    End Sub

    Private Sub LoadFields(ByRef b As ESRtTable)
        On Error GoTo L1

        TableNameLabel.Text = FormatTableCaption(b.Name)
        Dim c As List(Of Integer)
        Dim d As String = ""

        ' The name in column 24 of the current row is kept so the same field can be reselected
        ' after the grid is rebuilt.
        If Me.FieldGrid.CurrentRowIndex >= 0 Then
            d = Me.FieldGrid.Text(Me.FieldGrid.CurrentRowIndex, FieldColumn.OldName)
        End If

        c = _currentTable.AllFldIds

        Me.FieldGrid.RowCount = c.Count

        Dim i As Integer

        For i = 0 To c.Count - 1
            Dim e As Integer = c(i)

            If b.Fields.ContainsId(e) Then
                FillFieldRow(i, b.Fields.ItemById(e))
            Else
                FillAttachRow(i, b, e)
            End If
        Next

        SyncAttachFields(_currentTable)

        Me.FieldGrid.AutoResizeColumns()

        If d = "" Then
            Me.TableTree.Focus()
            Me.FieldGrid.SelectedRow(0)
        Else
            Me.FieldGrid.SelectedRow(Me.FieldGrid.FindRow(FieldColumn.OldName, d, 0))
        End If

        Me.FieldGrid.RowHeadersWidth = 40
L0:
        Exit Sub
L1:
        ' Any error shows a message and leaves the rest of the load, including the reselection,
        ' undone.
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    Private Sub SyncAttachFields(ByVal b As ESRtTable)
        Dim c As ESAttchField
        Dim d As New List(Of ESAttchField)

        d.AddRange(b.AttchFields)

        Dim a As FieldKeyFilter = Nothing

        ' Rows are walked from the bottom up because attach rows may be removed inside the loop.
        ' Counting down keeps the indexes of rows not yet visited valid.
        For i As Integer = Me.FieldGrid.RowCount - 1 To 0 Step -1
            a = New FieldKeyFilter(a)

            a._fieldKey = Me.FieldGrid.Text(i, FieldColumn.FldId)

            ' Column 31 is 0 for ordinary field rows, since FillFieldRow writes 0 there. Attach
            ' rows hold their attach type in it.
            If Me.FieldGrid.Text(i, FieldColumn.AttchType) = 0 Then
                Me.FieldGrid.CellReadonly(i, FieldColumn.IsVirtual) = False
                Me.FieldGrid.CellReadonly(i, FieldColumn.Attch) = True
                Me.FieldGrid.Text(i, FieldColumn.Attch) = ""

                ' A checked column 17 that matches an attach field by MatchesBindRtfKey makes the
                ' row show that expression. Column 17 is then locked and column 32 becomes
                ' editable.
                If Me.FieldGrid.Text(i, FieldColumn.IsVirtual) = "True" Then
                    c = d.Find(AddressOf a.MatchesBindRtfKey)

                    If c IsNot Nothing Then
                        Me.FieldGrid.CellReadonly(i, FieldColumn.IsVirtual) = True
                        Me.FieldGrid.CellReadonly(i, FieldColumn.Attch) = False
                        Me.FieldGrid.Text(i, FieldColumn.Attch) = c.AttchExpr
                    End If
                End If
            Else
                c = d.Find(AddressOf a.MatchesFieldKey)

                ' An attach row is kept only when an attach field matches it and has a BindRtfId
                ' of 0. The kept match is taken out of d so it is not inserted a second time.
                If c Is Nothing OrElse c.BindRtfId <> 0 Then
                    Me.FieldGrid.Rows.RemoveAt(i)
                Else
                    d.Remove(c)
                End If
            End If
        Next

        ' After the loop, d holds only attach fields that matched no row. Entries accepted by
        ' HasBindRtfId are dropped, and the rest get new rows.
        d.RemoveAll(New Predicate(Of ESAttchField)(AddressOf HasBindRtfId))

        If d.Count > 0 Then
            InsertAttachFields(b, d)
        End If

        RefreshTableFields(_currentTable, True)
        TableTree.SelectedNode = TableTree.GetNode(Me._currentNode.NodeKey)
    End Sub

    Private Sub FillAttachRow(ByVal b As Integer, ByVal c As ESRtTable, ByVal e As Integer)
        Dim g As New IdFilter

        g._wantedId = e

        Dim h As ESAttchField = c.AttchFields.Find(AddressOf g.MatchesWantedId)

        With Me.FieldGrid
            .Text(b, FieldColumn.FldName) = h.Name
            .Text(b, FieldColumn.FldId) = h.Id
            .Text(b, FieldColumn.OldName) = h.Name
            .Text(b, FieldColumn.AttchType) = h.AttchType
            .Text(b, FieldColumn.Attch) = h.AttchExpr
            .Text(b, FieldColumn.DataFormat) = ParseNumeralClass(h.DataFormat)
            .Text(b, FieldColumn.Link) = GetLinkText(h.LinkType, h.FldLinks)
        End With

        Dim j As Boolean

        ' Of columns 1 to 30, only 2, 21 and 30 stay editable on attach rows. Columns 31 and 32
        ' are left as they are.
        For i As Integer = FieldColumn.Pk To FieldColumn.DataFormat
            j = False

            Select Case i
                Case FieldColumn.FldName, FieldColumn.Link, FieldColumn.DataFormat
                    j = True
            End Select

            Me.FieldGrid.CellReadonly(b, i) = Not j
        Next
    End Sub

    Private Sub InsertAttachFields(ByVal b As ESRtTable, Optional ByVal c As List(Of ESAttchField) = Nothing)
        Dim e As ESAttchField

        If c Is Nothing Then
            c = b.AttchFields
        End If

        Dim d As New List(Of ESAttchField)

        ' Attach fields are inserted from the highest No down.
        d.AddRange(c.OrderByDescending(AddressOf GetNumber))

        For Each e In d
            Dim i As Integer = -1

            ' The scan stops at the largest index below e.No - 1, so the row lands at position
            ' e.No, clipped to the end of the grid. For example, No = 3 in a 5-row grid stops at i
            ' = 1 and inserts at index 2. If the grid is empty, i ends at -1 and the row goes to
            ' index 0.
            For i = Me.FieldGrid.Rows.Count - 1 To 0 Step -1
                If e.No > i + 1 Then
                    Exit For
                End If
            Next

            i += 1

            Me.FieldGrid.Rows.Insert(i, 1)
            Me.FieldGrid.Text(i, FieldColumn.FldName) = e.Name
            Me.FieldGrid.Text(i, FieldColumn.Link) = GetLinkText(e.LinkType, e.FldLinks)
            Me.FieldGrid.Text(i, FieldColumn.DataFormat) = ParseNumeralClass(e.DataFormat)
            Me.FieldGrid.Text(i, FieldColumn.FldId) = e.Id
            Me.FieldGrid.Text(i, FieldColumn.OldName) = e.Name
            Me.FieldGrid.Text(i, FieldColumn.AttchType) = e.AttchType
            Me.FieldGrid.Text(i, FieldColumn.Attch) = e.AttchExpr

            For j As Integer = FieldColumn.Pk To FieldColumn.DataFormat
                Dim k As Boolean = False

                Select Case j
                    Case FieldColumn.FldName, FieldColumn.Link, FieldColumn.DataFormat
                        k = True
                End Select

                Me.FieldGrid.CellReadonly(i, j) = Not k
            Next
        Next

    End Sub

    Private Function ValidateRequiredRows() As Boolean
        For i As Integer = 0 To Me.FieldGrid.RowCount - 1
            ' Only ordinary field rows are checked here. An empty grid passes.
            If Me.FieldGrid.Text(i, FieldColumn.AttchType) = "0" AndAlso Not Me.FieldGrid.Checked(i) Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub FillFieldRow(ByVal b As Integer, ByRef c As ESRtField)
        Dim d As String = ""
        Dim e As Boolean
        Dim h As String
        Dim k As String

        With c
            d = GetLinkText(.LinkType, .FldLinks)

            ' When MultiSelectCheck is on, SetRow runs with multi-select off. The check states are
            ' saved before it and restored after it.
            If Me.MultiSelectCheck.Checked Then
                SaveOrRestoreChecks(False)
                Me.FieldGrid.ChkMultiSelect = False
            End If

            h = ""
            k = ""

            ' A merge dependency is shown only if that field still exists in the table. Otherwise
            ' columns 14 and 15 stay empty.
            If .MergeDependFld <> 0 AndAlso _currentTable.Fields.ContainsId(.MergeDependFld) Then
                h = .MergeDependFld
                k = _currentTable.Fields.ItemById(.MergeDependFld).Name
            End If

            Me.FieldGrid.SetRow( _
            b, _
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
            .IsMerge, h, k, _
            .FldSpecial, _
            .IsVirtual, _
            .DateAutoPopup, _
            .DataEncrypt, _
            .DataDecrypt, _
            d, _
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

            ' The merge column (13) is editable only for the FillDate, Name, FillDateTime, Number
            ' and Text base types. In a transverse expand zone it is also locked when HeadMark is
            ' 0.
            e = Not (.BaseType = CESEnum_BaseType.FillDate Or .BaseType = CESEnum_BaseType.Name _
                Or .BaseType = CESEnum_BaseType.FillDateTime Or .BaseType = CESEnum_BaseType.Number _
                Or .BaseType = CESEnum_BaseType.Text)

            If Not e AndAlso _currentTable.Style = CESEnum_TabStyle.TransverseExpandZone AndAlso .HeadMark = 0 Then
                e = True
            End If

            Me.FieldGrid.CellReadonly(b, FieldColumn.IsMerge) = e

            ' This reads the value SetRow just wrote to column 13, so it must follow SetRow.
            Me.FieldGrid.CellReadonly(b, FieldColumn.MergeDependFldName) = Not CBool(Me.FieldGrid.EditedFormattedValue(b, FieldColumn.IsMerge))
            Me.FieldGrid.CellReadonly(b, FieldColumn.NotNullCond) = Not (.NotNull AndAlso Not .IsPk)
            Me.FieldGrid.CellReadonly(b, FieldColumn.DataEncrypt) = Not (.BaseType = CESEnum_BaseType.FillDate Or .BaseType = CESEnum_BaseType.FillDateTime)
            Me.FieldGrid.CellReadonly(b, FieldColumn.DataDecrypt) = Not .DataEncrypt
            Me.FieldGrid.CellReadonly(b, FieldColumn.Attch) = True

            If c.IsIdentity Then
                Me.FieldGrid.CellReadonly(b, FieldColumn.DataType) = True
            End If

            ' Column 9 is locked only for 其他. For fingerprint input it keeps its earlier state.
            If .BaseType = CESEnum_BaseType.其他 Or .InputFingerPrint Then
                Me.FieldGrid.CellReadonly(b, FieldColumn.NoEdit) = True
                Me.FieldGrid.CellReadonly(b, FieldColumn.NoClear) = True
                Me.FieldGrid.CellReadonly(b, FieldColumn.Special) = True

                If .BaseType = CESEnum_BaseType.其他 Then
                    Me.FieldGrid.CellReadonly(b, FieldColumn.Hidden) = True
                End If
            Else
                Me.FieldGrid.CellReadonly(b, FieldColumn.Hidden) = False
                Me.FieldGrid.CellReadonly(b, FieldColumn.NoEdit) = False
                Me.FieldGrid.CellReadonly(b, FieldColumn.NoClear) = False
                Me.FieldGrid.CellReadonly(b, FieldColumn.Special) = e
            End If

            ' OrdNo is a 1-based sort slot, and only three slots exist. OrdType 1 or 2 is stored
            ' as 0 or 1, which is the order-type combo index (for example, OrdType 2 → 1).
            If .OrdNo > 0 Then
                _orderFieldIds(.OrdNo - 1) = .Id
                _orderTypeIndexes(.OrdNo - 1) = .OrdType - 1
            End If

            If c.IsPk Then
                Me.FieldGrid.CellReadonly(b, FieldColumn.NotNull) = True
            End If
        End With
    End Sub

    Private Sub InitComboBoxes()
        Dim b() As ControlLibrary.MyNoEditCbo = {Me.OrderNoCombo1, Me.OrderNoCombo2, Me.OrderNoCombo3}
        Dim c() As ControlLibrary.MyNoEditCbo = {Me.OrderTypeCombo1, Me.OrderTypeCombo2, Me.OrderTypeCombo3}
        Dim i As Integer

        For i = 0 To UBound(b)
            b(i).Clear()
            b(i).Items.Add(New ControlLibrary.CboItem(" ", 0))
            b(i).SelectedIndex = 0

            ' Order-type items are added only once, so repeated loads do not duplicate them.
            If c(i).Items.Count = 0 Then
                c(i).AddItem(DpiScaler.LocalizeText("R35960"), "", True)
                c(i).AddItem(DpiScaler.LocalizeText("R35961"), "", True)
            End If

            c(i).SelectedIndex = 0
        Next
    End Sub

    Private Sub RestoreComboSelections()
        Dim b() As ControlLibrary.MyNoEditCbo = {Me.OrderNoCombo1, Me.OrderNoCombo2, Me.OrderNoCombo3}
        Dim c() As ControlLibrary.MyNoEditCbo = {Me.OrderTypeCombo1, Me.OrderTypeCombo2, Me.OrderTypeCombo3}

        For i As Integer = 0 To UBound(b)
            b(i).SelectedIndex = 0
            c(i).SelectedIndex = 0

            If _orderFieldIds(i) > 0 Then
                b(i).ItemData = _orderFieldIds(i)

                ' Any nonzero column index selects the second order type. Slots with negative or
                ' zero ids keep the blank selection.
                If _orderTypeIndexes(i) > 0 Then
                    c(i).SelectedIndex = 1
                End If
            End If
        Next
    End Sub

    Private Sub LoadGroupGrid(ByRef b As ESRtTable)
        With Me.GroupGrid
            .RowCount = 0

            Dim c As Integer = b.Fields.Count, i As Integer
            Dim d As ESRtField

            For i = 0 To c - 1
                d = b.Fields.Item(i)

                ' GrpNo is the 1-based row, and the grid grows to the largest GrpNo. If no field
                ' is grouped, one blank row with id 0 and order 1 is left.
                If d.GrpNo > 0 Then
                    If .RowCount < d.GrpNo Then
                        .RowCount = d.GrpNo
                    End If

                    .SetRow(d.GrpNo - 1, _
                    d.Id, CInt(d.GrpOrdType))
                End If
            Next

            If Me.GroupGrid.RowCount = 0 Then
                Me.GroupGrid.RowCount = 1
                Me.GroupGrid.SetRow(0, 0, 1)
            End If

            UpdateGridButtons()
        End With
    End Sub

    Private Sub LoadSortCombos(ByRef b As ESRtTable)
        InitComboBoxes()

        Dim c As Integer = b.Fields.Count
        Dim d() As ControlLibrary.MyNoEditCbo = {Me.OrderNoCombo1, Me.OrderNoCombo2, Me.OrderNoCombo3}
        Dim e() As ControlLibrary.MyNoEditCbo = {Me.OrderTypeCombo1, Me.OrderTypeCombo2, Me.OrderTypeCombo3}
        Dim g() As String
        Dim h() As String
        Dim k As String
        Dim j As Integer, i As Integer
        Dim f As ESRtField

        ' This runs after LoadFields has filled the slots from field OrdNo values. System columns
        ' named here overwrite those slots.
        If Not String.IsNullOrEmpty(b.SysFldOrd) Then
            g = b.SysFldOrd.Split(",")

            For Each k In g
                h = k.Split(":")

                ' SysFldOrd entries have the form "slot:type:name", for example "1:2:filldate".
                ' That entry gives slot 0 the id -1 and column index 1. Names are compared without
                ' case. An unknown name still sets the type but leaves the slot's id unchanged.
                If h(2).ToLower = "filldate" Then
                    _orderFieldIds(h(0) - 1) = -1
                ElseIf h(2).ToLower = "lstfilldate" Then
                    _orderFieldIds(h(0) - 1) = -2
                ElseIf h(2).ToLower = "printtime" Then
                    _orderFieldIds(h(0) - 1) = -3
                End If

                _orderTypeIndexes(h(0) - 1) = h(1) - 1
            Next

        End If

        For j = 0 To UBound(d)
            d(j).Items.Clear()
            d(j).Items.Add(New ControlLibrary.CboItem(" ", 0))

            For i = 1 To c
                f = b.Fields.Item(i - 1)

                ' Virtual fields are never offered for sorting.
                If f.IsVirtual Then
                    Continue For
                End If

                d(j).Items.Add(New ControlLibrary.CboItem(f.Name, f.Id))

                If _orderFieldIds(j) = f.Id Then
                    d(j).SelectedIndex = d(j).Items.Count - 1
                    e(j).SelectedIndex = _orderTypeIndexes(j)
                End If
            Next

            ' The negative ids -1, -2 and -3 stand for fill time, last-modified time and print
            ' time. They are always appended after the fields.
            d(j).Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R5412", "填报时间"), -1))

            If _orderFieldIds(j) = -1 Then
                d(j).SelectedIndex = d(j).Items.Count - 1
                e(j).SelectedIndex = _orderTypeIndexes(j)
            End If

            d(j).Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R5424", "最后修改时间"), -2))

            If _orderFieldIds(j) = -2 Then
                d(j).SelectedIndex = d(j).Items.Count - 1
                e(j).SelectedIndex = _orderTypeIndexes(j)
            End If

            d(j).Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R5423", "打印时间"), -3))

            If _orderFieldIds(j) = -3 Then
                d(j).SelectedIndex = d(j).Items.Count - 1
                e(j).SelectedIndex = _orderTypeIndexes(j)
            End If
        Next
    End Sub

    Private Sub SetupGroupColumns(ByRef b As ESRtTable)
        Dim c As New ArrayList
        c.Add(New ControlLibrary.CboItem("", 0))

        Dim d As Integer = b.Fields.Count
        Dim e As Integer

        For e = 0 To d - 1
            Dim f As ESRtField = b.Fields.Item(e)

            If f.IsVirtual Then
                Continue For
            End If

            c.Add(New ControlLibrary.CboItem(f.Name, f.Id))
        Next

        Dim g As New ArrayList
        ' Order values 1 and 2 match the GrpOrdType values written by LoadGroupGrid.
        g.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R35960", "升序"), 1))
        g.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R35961", "降序"), 2))

        With Me.GroupGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R21306", "分组字段"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egsDropDownListList _
            , ControlLibrary.MyGrid.CESEnum_GridColDataType.egdtString, DataGridViewContentAlignment.MiddleCenter _
            , -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R21307", "排序"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egsDropDownListList _
            , ControlLibrary.MyGrid.CESEnum_GridColDataType.egdtString, DataGridViewContentAlignment.MiddleCenter _
            , -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .SetDropDown(1, c)
            .SetDropDown(2, g)
        End With

        LoadGroupGrid(b)
    End Sub

    Private Sub SelectRowById(ByVal b As Integer)
        Dim c As Integer = Me.TableGrid.CurrentRowIndex

        ' Column 10 holds the table id. Reselecting the current row is skipped.
        If Me.TableGrid.Text(c, TableColumn.TableId) = CStr(b) Then Exit Sub

        For i As Integer = 0 To Me.TableGrid.RowCount - 1
            If Me.TableGrid.Text(i, TableColumn.TableId) = CStr(b) Then
                Me.TableGrid.SelectedRow(i)
                Exit For
            End If
        Next
    End Sub

    Private Sub SelectRowByRtfId(ByVal b As Integer)
        Dim c As New NumericIdFilter

        c._numericId = b

        Dim d As Integer = Me.FieldGrid.CurrentRowIndex

        If Me.FieldGrid.Text(d, FieldColumn.FldId) = CStr(c._numericId) Then Exit Sub

        Dim e As ESAttchField = _currentTable.AttchFields.FirstOrDefault(AddressOf c.MatchesNumericId)

        ' An attach field with a nonzero BindRtfId is selected through its bound field's row.
        If e IsNot Nothing AndAlso e.BindRtfId <> 0 Then
            c._numericId = e.BindRtfId
        End If

        For i As Integer = 0 To Me.FieldGrid.RowCount - 1
            If Me.FieldGrid.Text(i, FieldColumn.FldId) = CStr(c._numericId) Then
                Me.FieldGrid.SelectedRow(i)
                Exit For
            End If
        Next
    End Sub

End Class
End Namespace
