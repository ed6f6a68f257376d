Option Compare Text

Namespace ObtaTor
Partial Friend Class AttchFieldDialog

#Region "查找条件"

    ''' <summary>Matches attached fields against the field id (grid column 22) of one row.</summary>
    Private Class FieldKeyFilter
        Public _fieldKey As String

        Public Sub New(ByVal previous As FieldKeyFilter)
            If previous IsNot Nothing Then _fieldKey = previous._fieldKey
        End Sub

        ''' <summary>The attached field bound to the row's field.</summary>
        Public Function MatchesBindRtfKey(ByVal a As ESAttchField) As Boolean
            Return CStr(a.BindRtfId) = _fieldKey
        End Function

        ''' <summary>The attached field shown in the row itself.</summary>
        Public Function MatchesFieldKey(ByVal a As ESAttchField) As Boolean
            Return CStr(a.Id) = _fieldKey
        End Function
    End Class

    Private Class IdFilter
        Public _wantedId As Integer

        Public Function MatchesWantedId(ByVal a As ESAttchField) As Boolean
            Return a.Id = _wantedId
        End Function
    End Class

    Private Class NumericIdFilter
        Public _numericId As Integer

        Public Function MatchesNumericId(ByVal a As ESAttchField) As Boolean
            Return a.Id = _numericId
        End Function
    End Class

    ''' <summary>Matches attached fields against a row of the owner's field grid.</summary>
    Private Class GridRowFilter
        Public RowIndex As Integer
        Public Dialog As AttchFieldDialog

        Public Function MatchesRowFieldId(ByVal a As ESAttchField) As Boolean
            Return CStr(a.Id) = Dialog.FieldGrid.Text(RowIndex, FieldColumn.FldId)
        End Function

        Public Function MatchesRowBindRtfId(ByVal a As ESAttchField) As Boolean
            Return CStr(a.BindRtfId) = Dialog.FieldGrid.Text(RowIndex, FieldColumn.FldId)
        End Function
    End Class

    ''' <summary>Progress of turning picture fields into link fields.</summary>
    Private Class PicConversionState
        Public FieldNames As List(Of String)
        Public ConvertedCount As Integer

        Public Sub ReportProgress(ByVal percent As Integer)
            Application.DoEvents()
        End Sub
    End Class

    Private Shared Function GetNumber(ByVal a As ESAttchField) As Integer
        Return a.No
    End Function

    Private Shared Function HasBindRtfId(ByVal a As ESAttchField) As Boolean
        Return a.BindRtfId <> 0
    End Function

    Private Shared Function IsSlotEmpty(ByVal dep As FieldDependency) As Boolean
        Return dep.DependFieldId = 0
    End Function

    Private Function MatchesCurrentRowId(ByVal a As ESAttchField) As Boolean
        Return CStr(a.Id) = FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.FldId)
    End Function

    Private Function MatchesCurrentBindRtfId(ByVal a As ESAttchField) As Boolean
        Return CStr(a.BindRtfId) = FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.FldId)
    End Function

#End Region

#Region "修改状态"

    ''' <summary>Marks the open page changed (once loading is over) and enables saving.</summary>
    Private Sub MarkDirty()
        If Not _changeTrackingEnabled Then Exit Sub
        _hasUnsavedChanges = True
        MainToolStrip.Items("save").Enabled = True
    End Sub

    Private Sub ClearDirty()
        _hasUnsavedChanges = False
        MainToolStrip.Items("save").Enabled = False
    End Sub

    Private Function GetActiveTabTitle() As String
        Return MainTabs.SelectedTab.Text
    End Function

    ''' <summary>The table of the table list's current row on the list page, else the open table.</summary>
    Private Function GetSelectedTable() As ESRtTable
        If MainTabs.SelectedIndex = 2 AndAlso TableGrid.RowCount > 0 AndAlso TableGrid.CurrentRowIndex >= 0 Then
            Return _rtTables.ItemById(CInt(Val(TableGrid.Text(TableGrid.CurrentRowIndex, TableColumn.TableId))))
        End If
        Return _currentTable
    End Function

    ''' <summary>Saves the open page: table, fields, table list, groups or sort order.</summary>
    Private Sub SaveCurrentTemplate()
        Try
            ' The page reloads itself after a save; what that marks is not a change of the user's.
            Select Case MainTabs.SelectedIndex
                Case 0 : SaveCurrentTable() : ClearDirty()
                Case 1 : If SaveFields() Then ClearDirty()
                Case 2 : SaveGridTables() : ClearDirty()
                Case 3, 4 : SaveOrderAndGroups() : ClearDirty()
            End Select
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "save", 0)
        End Try
    End Sub

    ''' <summary>The default sort (three slots) and the grouping of the open table go into its fields.</summary>
    Private Sub SaveOrderAndGroups()
        Dim nos() As ControlLibrary.MyNoEditCbo = {Me.OrderNoCombo1, Me.OrderNoCombo2, Me.OrderNoCombo3}
        Dim types() As ControlLibrary.MyNoEditCbo = {Me.OrderTypeCombo1, Me.OrderTypeCombo2, Me.OrderTypeCombo3}
        Dim sys As String = ""
        For Each f As ESRtField In _currentTable.Fields
            f.OrdNo = 0 : f.OrdType = 0 : f.GrpNo = 0 : f.GrpOrdType = 0
        Next
        For j As Integer = 0 To 2
            Dim id As Integer = CInt(Val(nos(j).ItemData))
            Dim ordType As Integer = Math.Max(types(j).SelectedIndex, 0) + 1
            If id > 0 AndAlso _currentTable.Fields.ContainsId(id) Then
                _currentTable.Fields.ItemById(id).OrdNo = j + 1
                _currentTable.Fields.ItemById(id).OrdType = ordType
            ElseIf id < 0 Then
                PubFunc.AppItemToList((j + 1) & ":" & ordType & ":" & Choose(-id, "filldate", "lstfilldate", "printtime"), sys, ",", False)
            End If
            _orderFieldIds(j) = id : _orderTypeIndexes(j) = ordType - 1
        Next
        _currentTable.SysFldOrd = sys
        For r As Integer = 0 To GroupGrid.RowCount - 1
            Dim id As Integer = CInt(Val(GroupGrid.Text(r, 1)))
            If id > 0 AndAlso _currentTable.Fields.ContainsId(id) Then
                _currentTable.Fields.ItemById(id).GrpNo = r + 1
                _currentTable.Fields.ItemById(id).GrpOrdType = CInt(Val(GroupGrid.Text(r, 2)))
            End If
        Next
        Dim m As New FieldStore
        m.Connect(SessionContext.ConnState, "", "")
        If Not m.SaveTabFlds(_currentTable, _rtTables) Then Err.Raise(m.ErrNumber, , m.ErrDescription)
        _hasUnsavedChanges = False
    End Sub

#End Region

#Region "字段弹出编辑"

    ''' <summary>The field of the grid's current row (Nothing on an attached-field row).</summary>
    Private Function CurrentRowField() As ESRtField
        If FieldGrid.CurrentRowIndex < 0 OrElse FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.AttchType) <> "0" Then Return Nothing
        Return _currentTable.Fields.ItemById(CInt(Val(FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.FldId))))
    End Function

    ''' <summary>Edits the hyperlink of the current row's field (column 21).</summary>
    Private Sub RefreshFieldLink()
        Dim row As Integer = FieldGrid.CurrentRowIndex
        If row < 0 Then Exit Sub
        Dim id As Integer = CInt(Val(FieldGrid.Text(row, FieldColumn.FldId)))
        If Not ReportDialogHelpers.ShowTableSettingsDialog(_currentTable, id) Then Exit Sub
        Dim f As ESRtField = _currentTable.Fields.ItemById(id)
        If f IsNot Nothing Then
            FieldGrid.Text(row, FieldColumn.Link) = GetLinkText(f.LinkType, f.FldLinks)
        Else
            Dim a As ESAttchField = _currentTable.AttchFields.Find(Function(x) x.Id = id)
            If a IsNot Nothing Then FieldGrid.Text(row, FieldColumn.Link) = GetLinkText(a.LinkType, a.FldLinks)
        End If
    End Sub

    ''' <summary>Edits the number format of the current row (column 30); an attached field keeps it in its own store.</summary>
    Private Sub EditFieldDataFormat()
        Dim row As Integer = FieldGrid.CurrentRowIndex
        If row < 0 Then Exit Sub
        Dim id As Integer = CInt(Val(FieldGrid.Text(row, FieldColumn.FldId)))
        Dim fmtType As CellFormats.CellDataType
        Dim dlg As New DataFormatDialog
        If FieldGrid.Text(row, FieldColumn.AttchType) <> "0" Then
            Dim a As ESAttchField = _currentTable.AttchFields.Find(Function(x) x.Id = id)
            If a Is Nothing Then Exit Sub
            Dim tmp As New ESRtField With {.Id = a.Id, .Name = a.Name, .DataFormat = a.DataFormat, .DFApplyToStdList = a.DFApplyToStdList}
            If dlg.ShowEditor(tmp, fmtType, CESEnum_DataFormat_Usefor.RuleFields, CESEnum_BaseType.Number) <> DialogResult.OK Then Exit Sub
            Dim repo As New ESAttchFieldRepo
            repo.Connect(SessionContext.ConnState, "", "")
            If Not repo.SaveDataFormat(a.Id, tmp.DataFormat) Then Err.Raise(repo.ErrNumber, , repo.ErrDescription)
            a.DataFormat = tmp.DataFormat
        Else
            Dim f As ESRtField = _currentTable.Fields.ItemById(id)
            If f Is Nothing Then Exit Sub
            If dlg.ShowEditor(f, fmtType, CESEnum_DataFormat_Usefor.RtFields, f.BaseType) <> DialogResult.OK Then Exit Sub
        End If
        FieldGrid.Text(row, FieldColumn.DataFormat) = ParseNumeralClass(If(FieldGrid.Text(row, FieldColumn.AttchType) <> "0", _currentTable.AttchFields.Find(Function(x) x.Id = id).DataFormat, _currentTable.Fields.ItemById(id).DataFormat))
    End Sub

    ''' <summary>Edits the not-null condition of the current row's field (column 7); the dialog hands the expression editor the field's template.</summary>
    Private Sub EditNotNullCondition()
        Dim f As ESRtField = CurrentRowField()
        If f Is Nothing Then Exit Sub
        If New NotNullCondDialog().ShowForField(f, f.RtId) = DialogResult.OK Then
            FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.NotNullCond) = f.NotNullCond.Cond
        End If
    End Sub

    ''' <summary>Opens the field-standard editor for the current row's field (column 11).</summary>
    Private Sub RefreshStdField()
        Dim f As ESRtField = CurrentRowField()
        If f Is Nothing Then Exit Sub
        If ReportDialogHelpers.ShowFieldOverlapDialog(_currentTable, _rtTables, f) Then
            FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.StdName) = f.StdName
            FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.StdId) = f.StdId
        End If
    End Sub

    ''' <summary>The fill field picked in the search grid goes into columns 14 (id) and 15 (name).</summary>
    Private Sub CopyRowNames(ByVal grid As ControlLibrary.MyGrid)
        If grid.CurrentRowIndex < 0 OrElse FieldGrid.CurrentRowIndex < 0 Then Exit Sub
        FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.MergeDependFld) = grid.Text(grid.CurrentRowIndex, 2)
        FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.MergeDependFldName) = grid.Text(grid.CurrentRowIndex, 1)
        MarkDirty()
    End Sub

#End Region

#Region "工具栏"

    ''' <summary>The toolbar: each button is found by its name.</summary>
    Private Sub OnToolbarItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles MainToolStrip.ItemClicked
        Try
            Select Case e.ClickedItem.Name
                Case "back"
                    If TableTree.SelectedNode IsNot Nothing AndAlso TableTree.SelectedNode.Parent IsNot Nothing Then TableTree.SelectedNode = TableTree.SelectedNode.Parent
                Case "flds"
                    Dim t As ESRtTable = GetSelectedTable()
                    If t IsNot Nothing Then SelectTreeNode(BuildNodeKey(NodeKind.FieldsFolder, t.Id))
                Case "prop"
                    If MainTabs.SelectedIndex = 1 AndAlso FieldGrid.CurrentRowIndex >= 0 Then
                        EditField(FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.OldName), 0, FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.AttchType) <> "0")
                    ElseIf GetSelectedTable() IsNot Nothing Then
                        SelectTreeNode(BuildNodeKey(NodeKind.Table, GetSelectedTable().Id))
                    End If
                Case "link" : RefreshFieldLink()
                Case "up", "down"
                    Dim up As Boolean = e.ClickedItem.Name = "up"
                    Dim g As ControlLibrary.MyGrid = If(MainTabs.SelectedIndex = 2, TableGrid, FieldGrid)
                    If g.ChkMultiSelect Then
                        MoveCheckedRows(up)
                    ElseIf up AndAlso g.CurrentRowIndex > 0 Then
                        g.UpRow(g.CurrentRowIndex)
                    ElseIf Not up AndAlso g.CurrentRowIndex >= 0 AndAlso g.CurrentRowIndex < g.RowCount - 1 Then
                        g.DownRow(g.CurrentRowIndex)
                    End If
                    _changeTrackingEnabled = True
                    MarkDirty()
                    RefreshGridState()
                Case "refInfo"
                    Dim t As ESRtTable = GetSelectedTable()
                    If t Is Nothing Then Exit Sub
                    Dim code As String = t.Name
                    If MainTabs.SelectedIndex = 1 AndAlso FieldGrid.CurrentRowIndex >= 0 Then code &= "." & FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.OldName)
                    ReportDialogHelpers.ShowNoticeDialog(code, True, code)
                Case "delete" : DeleteSelected()
                Case "create", "unCreate"
                    Dim t As ESRtTable = GetSelectedTable()
                    If t Is Nothing Then Exit Sub
                    ConfirmSaveChanges(True)
                    If e.ClickedItem.Name = "unCreate" AndAlso ErrorControl.EchoMsg("删除数据表将同时删除其中的数据，是否继续？", MessageBoxButtons.YesNo) <> DialogResult.Yes Then Exit Sub
                    If Not If(e.ClickedItem.Name = "create", _tableRepo.CreateTable(t), _tableRepo.DropTable(t)) Then Err.Raise(_tableRepo.ErrNumber, , _tableRepo.ErrDescription)
                    RefreshTableSpec(t)
                    RefreshIndexSpec()
                    _isDirty = True
                    _changeTrackingEnabled = False
                    If MainTabs.SelectedIndex = 2 Then InitializeGridColumns()
                    If t Is _currentTable Then CreatedCheckBox.Checked = t.Created
                    UpdateTableToolbar(t)
                    _changeTrackingEnabled = True
                Case "save" : SaveCurrentTemplate()
            End Select
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, e.ClickedItem.Name, 0)
        End Try
    End Sub

#End Region

End Class
End Namespace
