' Keeps a grid of per-row binding options (DynamicGrid) in step with one shared set of option
' controls, which always show the row that was last loaded. Clicking a row runs LoadRowProperties.
' It first calls SaveRowProperties to write the controls back into the previously loaded row
' (_currentRow), then fills the controls from the new row. Rows of type SrtpTableCell use the tree
' controls, and all other rows use the list controls plus the ListGrid field mapping. That mapping
' is stored in the grid as a comma-separated string built by BuildKeySetFormula and parsed again
' by LoadKeySetMapping, with dictionary definitions cached by GetStdList. Option Compare Text
' makes every = and <> between strings here, including table-name matches, ignore letter case.
Option Compare Text

Namespace ObtaTor
Partial Friend Class ComboGridDialog
    Inherits ObtaTor.BaseDialogForm


#Region "====表格相关函数===="


    ''' <summary>
    ''' 新创建一个控件，显示出来。
    ''' </summary>
    Private Sub DynamicGrid_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DynamicGrid.EditingControlShowing
        ' All cell editing in DynamicGrid is routed through the pop-button setup; read-only cells
        ' keep the grid's own editor.
        Me.ShowPopButtonEditingControl(sender, e)
    End Sub

    ''' <summary>
    ''' Places a DataGridViewPopButtonEditingControl over the grid's TextBox editor, inside the
    ''' panel that hosts that editor. The casts assume the editor is a TextBox whose parent is a
    ''' Panel; any other editor type raises InvalidCastException. The panel is cleared and the
    ''' previous pop-button control is released first, so the field never holds two live controls
    ''' with handlers attached.
    ''' </summary>
    Private Sub ShowPopButtonEditingControl(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        If Me.DynamicGrid.CurrentCell.ReadOnly Then Exit Sub
        Dim tbc As TextBox = CType(e.Control, TextBox)
        Dim editPanel As Panel = CType(tbc.Parent, Panel)
        editPanel.Controls.Clear()
        Me.ReleasePopButtonEditingControl()
        editPanel.Dock = DockStyle.Fill
        Me._popButtonEditingControl = New ControlLibrary.DataGridViewPopButtonEditingControl
        ' Seeds the pop-button control with the cell's current text, so it opens showing the
        ' existing value.
        Me._popButtonEditingControl.EditingControlFormattedValue = tbc.Text
        editPanel.Controls.Add(Me._popButtonEditingControl)
        Me._popButtonEditingControl.EditingControlDataGridView = CType(sender, DataGridView)
        ' These two handlers are removed again in ReleasePopButtonEditingControl; the two lists
        ' must stay matched, or a disposed control keeps a delegate pointing back at the dialog.
        AddHandler Me._popButtonEditingControl.Popup, AddressOf Me.DynamicGrid_Popup
        AddHandler Me._popButtonEditingControl.popClear, AddressOf Me.DynamicGrid_PopClear
        Me._popButtonEditingControl.Dock = DockStyle.Fill
        Me._popButtonEditingControl.BringToFront()
        ' Controls.Clear above detached tbc. Re-adding it keeps the grid's own editor in the
        ' panel, filling the same area behind the pop-button control.
        editPanel.Controls.Add(tbc)
        tbc.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' 将弹出控件中的值放到表格中，另外删除弹出的控件
    ''' </summary>
    Private Sub CommitPopButtonValue()
        ' Writes the pop-button control's formatted value into the current cell, then removes and
        ' disposes the control; does nothing when no control is active. The visible column index
        ' goes through RealColumnIndex before indexing Text, the same mapping the popup handlers
        ' use.
        If Not Me._popButtonEditingControl Is Nothing Then
            Dim i As Integer
            i = Me.DynamicGrid.RealColumnIndex(Me.DynamicGrid.CurrentCell.ColumnIndex)
            Me.DynamicGrid.Text(Me.DynamicGrid.CurrentRowIndex, i) = Me._popButtonEditingControl.EditingControlFormattedValue
            Dim pan As Panel = CType(Me._popButtonEditingControl.Parent, Panel)
            ' The control is removed from its panel before Release disposes it, so the panel is
            ' not left holding a disposed child.
            pan.Controls.Remove(Me._popButtonEditingControl)
            Me._comboEditingControl = Nothing
            Me.ReleasePopButtonEditingControl()
        End If

    End Sub

    Private Sub ReleasePopButtonEditingControl()
        ' Returns when no control is active, so ShowPopButtonEditingControl can call it
        ' unconditionally. Handlers are detached before Dispose, and the field is cleared so a
        ' second call is a no-op.
        If Me._popButtonEditingControl Is Nothing Then Exit Sub
        RemoveHandler Me._popButtonEditingControl.Popup, AddressOf Me.DynamicGrid_Popup
        RemoveHandler Me._popButtonEditingControl.popClear, AddressOf Me.DynamicGrid_PopClear
        Me._popButtonEditingControl.Dispose()
        Me._popButtonEditingControl = Nothing
    End Sub

    ''' <summary>
    ''' Empties the clicked cell, mapping the visible columnIndex through RealColumnIndex. Clearing
    ''' StdFilter also empties StdFilterSpec and StdFilterListGrp and resets the no-match boxes.
    ''' Clearing OpCond also empties OpCondSpec. Clearing any other column touches only that cell.
    ''' </summary>
    Private Sub DynamicGrid_PopClear(ByVal rowIndex As Integer, ByVal columnIndex As Integer) Handles DynamicGrid.popClear
        Me.DynamicGrid.Text(rowIndex, Me.DynamicGrid.RealColumnIndex(columnIndex)) = ""
        If Me.DynamicGrid.RealColumnIndex(columnIndex) = StandardOption.StdFilter Then
            Me.DynamicGrid.Text(rowIndex, StandardOption.StdFilterSpec) = ""
            Me.DynamicGrid.Text(rowIndex, StandardOption.StdFilterListGrp) = ""
            Me.ResetConditionCheckBoxes()
        ElseIf Me.DynamicGrid.RealColumnIndex(columnIndex) = StandardOption.OpCond Then
            Me.DynamicGrid.Text(rowIndex, StandardOption.OpCondSpec) = ""
        End If
    End Sub


#End Region


    ''' <summary>
    ''' Opens the expression editor on the StdFilter or OpCond cell at e.RowIndex, passing its
    ''' current text. For StdFilter the editor also receives the row's DtName value as rtfid. For
    ''' OpCond rtfid stays empty, and for any other column both the description and rtfid stay
    ''' empty.
    ''' </summary>
    Private Sub DynamicGrid_Popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles DynamicGrid.popup
        Dim rtfid As String = ""
        Dim sCptFmla As String
        Dim tmpFmla As String
        Dim cptDesc As String = ""

        sCptFmla = Me.DynamicGrid.Text(e.RowIndex, Me.DynamicGrid.RealColumnIndex(e.ColumnIndex))
        ' tmpFmla keeps the text from before the editor runs, so the cell and its companion
        ' columns are written only when the editor returns a different string.
        tmpFmla = sCptFmla
        If Me.DynamicGrid.RealColumnIndex(e.ColumnIndex) = StandardOption.StdFilter Then
            cptDesc = DpiScaler.LocalizeText("R25649")
            rtfid = Me.DynamicGrid.Text(e.RowIndex, StandardOption.DtName)
        ElseIf Me.DynamicGrid.RealColumnIndex(e.ColumnIndex) = StandardOption.OpCond Then
            cptDesc = DpiScaler.LocalizeText("R25688", "应用条件")
        End If

        RuleFormulaHelper.ShowExpressionEditor(sCptFmla, False, Enum_ExpDataType.BOOL_EXPR, Enum_esExpUseFor.ForCRtFldCondition, Enum_ExpDataType.BOOL_EXPR, rtfid, Me._currentTable.RtId, cptDesc, False, 0, "", "")

        If tmpFmla <> sCptFmla Then
            Me.DynamicGrid.Text(e.RowIndex, Me.DynamicGrid.RealColumnIndex(e.ColumnIndex)) = sCptFmla
            If Me.DynamicGrid.RealColumnIndex(e.ColumnIndex) = StandardOption.StdFilter Then
                ' A changed filter discards StdFilterSpec and StdFilterListGrp, the same columns
                ' DynamicGrid_PopClear empties.
                Me.DynamicGrid.Text(e.RowIndex, StandardOption.StdFilterSpec) = ""
                Me.DynamicGrid.Text(e.RowIndex, StandardOption.StdFilterListGrp) = ""
                ' An empty filter unchecks and disables the no-match box of each visible group. A
                ' non-empty filter only re-enables those boxes and leaves their checked state as
                ' it was. Hidden groups are left untouched in both cases.
                If sCptFmla = "" Then
                    If Me.TreeGroupBox.Visible = True Then
                        Me.NoMatchTreeCheckBox.Checked = False
                        Me.NoMatchTreeCheckBox.Enabled = False
                    End If
                    If Me.ListGroupBox.Visible = True Then
                        Me.NoMatchListCheckBox.Checked = False
                        Me.NoMatchListCheckBox.Enabled = False
                    End If
                Else
                    If Me.TreeGroupBox.Visible = True Then
                        Me.NoMatchTreeCheckBox.Enabled = True
                    End If
                    If Me.ListGroupBox.Visible = True Then
                        Me.NoMatchListCheckBox.Enabled = True
                    End If
                End If
            ElseIf Me.DynamicGrid.RealColumnIndex(e.ColumnIndex) = StandardOption.OpCond Then
                ' OpCond follows the same rule: OpCondSpec is emptied whenever the condition text
                ' changes.
                Me.DynamicGrid.Text(e.RowIndex, StandardOption.OpCondSpec) = ""
            End If
        End If

    End Sub


    Private Sub DynamicGrid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DynamicGrid.CellMouseClick
        ' Loads the grid's current row, not e.RowIndex, into the controls.
        Me.LoadRowProperties(Me.DynamicGrid.CurrentRowIndex)
    End Sub

    ''' <summary>
    ''' The flush through SaveRowProperties must come first, because the controls still hold the old
    ''' row's edits and the loads below would overwrite them. _currentRow is set only at the end, so
    ''' the save inside this call still targets the old row. If _currentRow is still negative, the
    ''' save does nothing.
    ''' </summary>
    Private Sub LoadRowProperties(ByVal rowIndex As Integer)

        Me.SaveRowProperties()
        Dim fType As CESEnum_StdType
        ' The StdType cell must convert with CInt. Its value picks the tree branch (SrtpTableCell)
        ' or the list branch, and UpdateRadioPanels receives the same type.
        fType = CInt(Me.DynamicGrid.Text(rowIndex, StandardOption.StdType))
        Me.UpdateRadioPanels(fType)
        If fType = CESEnum_StdType.SrtpTableCell Then

            '修改字段，主要重新设置一下各种属性
            If Me._currentTable.Style = CESEnum_TabStyle.SrtsMaster Then
                ' For master tables the one-fill radio is forced, and TreeSeparateFill,
                ' FilterNoMatch and the tree no-match box are not read or changed.
                Me.TreeFillOneRadio.Checked = True
            Else
                ' The cell text is used directly as an If condition, so it must convert to
                ' Boolean; VB accepts numeric text such as "1" or "0" as well as "True" or
                ' "False".
                If Me.DynamicGrid.Text(rowIndex, StandardOption.TreeSeparateFill) Then
                    Me.TreeFillTwoRadio.Checked = True
                Else
                    Me.TreeFillOneRadio.Checked = True
                End If
                '单元格的属性

                If Me.DynamicGrid.Text(rowIndex, StandardOption.FilterNoMatch) = "1" Then
                    Me.NoMatchTreeCheckBox.Checked = True
                    Me.NoMatchTreeCheckBox.Enabled = True
                Else
                    Me.NoMatchTreeCheckBox.Checked = False
                    ' When FilterNoMatch is not "1", the box is enabled only if the row has a
                    ' StdFilter formula. An empty filter leaves it unchecked and disabled, the
                    ' same state DynamicGrid_Popup sets when a filter becomes empty.
                    If Me.DynamicGrid.Text(rowIndex, StandardOption.StdFilter) = "" Then
                        Me.NoMatchTreeCheckBox.Enabled = False
                    Else
                        Me.NoMatchTreeCheckBox.Enabled = True
                    End If
                End If
            End If

            '单元格属性
            Select Case Me.GetTreeStyle(CInt(Me.DynamicGrid.Text(rowIndex, StandardOption.StandardId)))
                ' The return-type group is hidden for name trees and shown for code-divided and
                ' list-field trees. For those two styles, RadioKey and RadioText are set as a pair
                ' from TreeRtnType: "1" selects the key radio, and any other value, including
                ' empty, selects the text radio. A style not listed here leaves the group as it
                ' was.
                Case CESEnum_TreeStyle.StdTreeName
                    Me.ReturnGroupBox.Visible = False
                Case CESEnum_TreeStyle.StdCodeDivide
                    Me.ReturnGroupBox.Visible = True
                    Me.RadioKey.Text = DpiScaler.LocalizeText("54363", "编码字段:")
                    Me.RadioKey.Checked = (Me.DynamicGrid.Text(rowIndex, StandardOption.TreeRtnType) = "1")
                    Me.RadioText.Checked = Not (Me.DynamicGrid.Text(rowIndex, StandardOption.TreeRtnType) = "1")
                Case CESEnum_TreeStyle.StdListFldValue
                    Me.ReturnGroupBox.Visible = True
                    Me.RadioKey.Text = DpiScaler.LocalizeText("R54362", "关键字段:")
                    Me.RadioKey.Checked = (Me.DynamicGrid.Text(rowIndex, StandardOption.TreeRtnType) = "1")
                    Me.RadioText.Checked = Not (Me.DynamicGrid.Text(rowIndex, StandardOption.TreeRtnType) = "1")
            End Select

            ' MultiSel and StandardMia are read with CBool, so these cells must hold Boolean or
            ' numeric text.
            Me.TreeMultiSelCheckBox.Checked = CBool(Me.DynamicGrid.Text(rowIndex, StandardOption.MultiSel))

            Me.TreeMiaCheckBox.Checked = CBool(Me.DynamicGrid.Text(rowIndex, StandardOption.StandardMia))
            Me.TreeAutoPopupComboBox.ItemData = Me.DynamicGrid.Text(rowIndex, StandardOption.AutoPopup)
            '设置补下限和自动补0
            If Me.TreeMultiSelCheckBox.Checked Then
                ' Descendant checking and node sorting apply only with multi-select; otherwise
                ' both boxes are cleared and disabled. CheckDescendant counts as checked for any
                ' value except "0", so an empty cell gives a checked box: "" → Not ("" = "0") →
                ' True.
                Me.CheckDescendantCheckBox.Enabled = True
                Me.CheckDescendantCheckBox.Checked = Not (Me.DynamicGrid.Text(rowIndex, StandardOption.CheckDescendant) = "0")
                Me.SortByNodeCheckBox.Enabled = True
                Me.SortByNodeCheckBox.Checked = CBool(Me.DynamicGrid.Text(rowIndex, StandardOption.SortByNode))
            Else
                Me.CheckDescendantCheckBox.Checked = False
                Me.CheckDescendantCheckBox.Enabled = False
                Me.SortByNodeCheckBox.Checked = False
                Me.SortByNodeCheckBox.Enabled = False
            End If
        Else
            '单元格的属性
            If Me.DynamicGrid.Text(rowIndex, StandardOption.FilterNoMatch) = "1" Then
                ' Setting NoMatchListCheckBox.Checked raises its CheckedChanged handler when the
                ' value changes. That handler writes 1 or 0 back into FilterNoMatch of the grid's
                ' current row.
                Me.NoMatchListCheckBox.Checked = True
                Me.NoMatchListCheckBox.Enabled = True
            Else
                Me.NoMatchListCheckBox.Checked = False
                If Me.DynamicGrid.Text(rowIndex, StandardOption.StdFilter) = "" Then
                    Me.NoMatchListCheckBox.Enabled = False
                Else
                    Me.NoMatchListCheckBox.Enabled = True
                End If
            End If
            Me.ListMultiCheckBox.Checked = CBool(Me.DynamicGrid.Text(rowIndex, StandardOption.MultiSel))
            ' DistinctFromSelf and FillDirect are read with CDbl, so they must hold numeric text.
            ' Any nonzero value checks the box; for example, "2" → 2 ≠ 0 → checked.
            Me.DistinctFromSelfCheckBox.Checked = Not (CDbl(Me.DynamicGrid.Text(rowIndex, StandardOption.DistinctFromSelf)) = 0)
            Me.ListMiaCheckBox.Checked = CBool(Me.DynamicGrid.Text(rowIndex, StandardOption.StandardMia))
            Me.ListAutoPopupComboBox.ItemData = Me.DynamicGrid.Text(rowIndex, StandardOption.AutoPopup)
            Me.LimitExpandCheckBox.Checked = CBool(Me.DynamicGrid.Text(rowIndex, StandardOption.LimitExpand))
            Me.MergeFillCheckBox.Checked = CBool(Me.DynamicGrid.Text(rowIndex, StandardOption.MergeFill))
            Me.SeparatorTextBox.Text = Me.DynamicGrid.Text(rowIndex, StandardOption.SeparatorChar)
            Me.ListDropdownCheck.Checked = CBool(Me.DynamicGrid.Text(rowIndex, StandardOption.DropdownMode))
            Me.FillDirectRightCheck.Checked = Not (CDbl(Me.DynamicGrid.Text(rowIndex, StandardOption.FillDirect)) = 0)
            ' Must run after ListMiaCheckBox is set above, because LoadKeySetMapping derives the
            ' current field's lock flag from that box.
            Me.LoadKeySetMapping(rowIndex)
        End If
        ' From here on, the loaded row is the target of the next SaveRowProperties.
        Me._currentRow = rowIndex
    End Sub

    ''' <summary>
    ''' Fetches the tree definition through TemplateService on every call, with no caching, and
    ''' returns its Style.
    ''' </summary>
    Private Function GetTreeStyle(ByVal streeId As Integer) As CESEnum_TreeStyle
        Dim eTree As New ESStdTree
        eTree = TemplateService.GetOneStdTree(streeId)
        Return eTree.Style
    End Function


    '将界面上的属性拷贝到表格中
    Private Sub SaveRowProperties()
        ' Copies the shared controls back into the row last loaded (_currentRow), the reverse of
        ' LoadRowProperties. It does nothing when the dialog's _stdType is below SrtpTableCell or
        ' equals SrtpElseFld or SrtpDot, or when no row has been loaded yet. The branch follows
        ' the stored row's StdType, not which group box is visible.
        If Me._stdType >= CESEnum_StdType.SrtpTableCell Then
            If Me._stdType = CESEnum_StdType.SrtpElseFld Then   '未知数据项
                Exit Sub
            ElseIf Me._stdType = CESEnum_StdType.SrtpDot Then   '停泊
                Exit Sub
            End If
            If Me._currentRow < 0 Then Exit Sub
            Dim fType As CESEnum_StdType = CInt(Me.DynamicGrid.Text(Me._currentRow, StandardOption.StdType))
            If fType = CESEnum_StdType.SrtpTableCell Then
                Dim fldForList As Integer = 0
                If Me.TreeFillTwoRadio.Checked Then fldForList = 1
                ' Column 10 holds 1 when TreeFillTwoRadio is selected and 0 otherwise.
                ' LoadRowProperties reads it back as a Boolean.
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.TreeSeparateFill) = fldForList
                '更新单元格的属性
                Me.NoMatchTreeCheckBox.Checked = IIf(Me.DynamicGrid.Text(Me._currentRow, StandardOption.FilterNoMatch) = "1", True, False)
                ' The no-match flag is not written from the controls here; instead, the box is
                ' refreshed from FilterNoMatch. Check-box states are stored as Booleans, which
                ' LoadRowProperties reads back with CBool.
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.MultiSel) = Me.TreeMultiSelCheckBox.Checked
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.StandardMia) = Me.TreeMiaCheckBox.Checked
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.AutoPopup) = Me.TreeAutoPopupComboBox.ItemData
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.SortByNode) = Me.SortByNodeCheckBox.Checked
            Else
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.MultiSel) = Me.ListMultiCheckBox.Checked
                '条件
                Dim conTag As String = Me.BuildKeySetFormula()
                ' The ListGrid mapping is serialized into ListFill. An empty ListGrid stores "",
                ' which LoadKeySetMapping treats as "fill only the current field with the
                ' dictionary's return-text field".
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.ListFill) = conTag
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.StandardMia) = Me.ListMiaCheckBox.Checked
                Me.NoMatchListCheckBox.Checked = IIf(Me.DynamicGrid.Text(Me._currentRow, StandardOption.FilterNoMatch) = "1", True, False)
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.AutoPopup) = Me.ListAutoPopupComboBox.ItemData
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.LimitExpand) = Me.LimitExpandCheckBox.Checked
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.MergeFill) = Me.MergeFillCheckBox.Checked
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.SeparatorChar) = Me.SeparatorTextBox.Text
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.DropdownMode) = Me.ListDropdownCheck.Checked
                ' FillDirect is stored as 1 or 0, the numeric form that LoadRowProperties reads
                ' back with CDbl.
                Me.DynamicGrid.Text(Me._currentRow, StandardOption.FillDirect) = IIf(Me.FillDirectRightCheck.Checked, 1, 0)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Serializes ListGrid into the ListFill string, with one comma-separated entry per row that
    ''' names a dictionary field (not "0", not empty, and known to the dictionary). Each entry has
    ''' the form "listFldId-&gt;thisRtfId". ListGrid row i is checked against the current table's
    ''' field i, so both must list fields in the same order. Example: rows (5, 101, locked) and (7,
    ''' 102 = current field) give "5:1-&gt;101,7-&gt;102".
    ''' </summary>
    Private Function BuildKeySetFormula() As String
        Dim result As String = ""
        Dim i As Integer
        Dim rowCount As Integer
        Dim sFmla As String = ""
        rowCount = Me.ListGrid.RowCount
        ' An empty ListGrid returns "" before GetStdList is called, so no dictionary is loaded.
        If rowCount = 0 Then
            Return result
        End If
        Dim sdl As ESStdList = Me.GetStdList(CInt(Me.DynamicGrid.Text(Me._currentRow, StandardOption.StandardId)))

        For i = 0 To rowCount - 1
            If Not Me.ListGrid.Text(i, ListColumn.eColListFld) = "0" AndAlso Not Me.ListGrid.Text(i, ListColumn.eColListFld) = "" AndAlso Not IsNothing(sdl.ListFld(Me.ListGrid.Text(i, ListColumn.eColListFld))) Then
                ' A type mismatch is reported through EchoMsg but does not stop the loop. The row
                ' is still written, with list field 0, as "0->thisRtfId".
                If Me._currentTable.Fields.Item(i).BaseType <> CESEnum_BaseType.SbtBool AndAlso sdl.ListFld(Me.ListGrid.Text(i, ListColumn.eColListFld)).BaseType = CESEnum_BaseType.SbtBool Then
                    '停泊字段是普通的数据类型，而该字典的字段为BOOL
                    ObtaTor.ErrorControl.EchoMsg(ObtaTor.ErrorControl.ErrMsg(25690, New Object() {Me.ListGrid.Text(i, ListColumn.eColThisRtfName)}), Me.Text)
                    If Len(sFmla) > 0 Then
                        sFmla = sFmla & ","
                    End If
                    sFmla = sFmla & "0->" & Me.ListGrid.Text(i, ListColumn.eColThisRtfid)
                Else
                    ' A numeric field bound to a non-numeric dictionary field gets the same
                    ' treatment: a message, then "0->thisRtfId".
                    If Me._currentTable.Fields.Item(i).BaseType = CESEnum_BaseType.SbtNumber AndAlso sdl.ListFld(Me.ListGrid.Text(i, ListColumn.eColListFld)).BaseType <> CESEnum_BaseType.SbtNumber Then
                        Dim sTmp As String = DpiScaler.LocalizeText(CStr(29456), "@ 只能与数据类型为数字的字段绑定")
                        ObtaTor.ErrorControl.EchoMsg(ObtaTor.ErrorControl.GetErrMsg(sTmp, New Object() {Me._currentTable.Fields.Item(i).Name}), Me.Text)
                        If Len(sFmla) > 0 Then
                            sFmla = sFmla & ","
                        End If
                        sFmla = sFmla & "0->" & Me.ListGrid.Text(i, ListColumn.eColThisRtfid)
                    Else
                        If Len(sFmla) > 0 Then
                            sFmla = sFmla & ","
                        End If
                        sFmla = sFmla & Me.ListGrid.Text(i, ListColumn.eColListFld)
                        ' The ":1" flag is written only for rows other than the current field.
                        ' That field's column 6 is set from ListMiaCheckBox when the mapping is
                        ' loaded.
                        If Not CDbl(Me.ListGrid.Text(i, ListColumn.eColThisRtfid)) = Me._currentField.Id AndAlso CBool(Me.ListGrid.Text(i, ListColumn.eColLocked)) Then
                            sFmla = sFmla & ":1"
                        End If
                        sFmla = sFmla & "->" & Me.ListGrid.Text(i, ListColumn.eColThisRtfid)
                    End If
                End If

            End If
        Next
        result = sFmla
        Return result
    End Function


    ''' <summary>
    ''' Reads the column 12 mapping back into ListGrid and rebuilds column 14 from the
    ''' dictionary's return-text field.
    ''' </summary>
    Private Sub LoadKeySetMapping(ByVal rowIndex As Integer)
        ' Rebuilds ListGrid for grid row rowIndex in four steps. First, it stores
        ' "returnTextFldId->currentFieldId" in DefaultListFill. Second, it parses ListFill into a
        ' dictionary keyed by target field id. Third, it clears every ListGrid row. Fourth, it
        ' fills rows from the parsed entries, or, when ListFill is empty, fills only the current
        ' field's row with the return-text field.
        Dim cellFlds() As String
        Dim dctFld As Dictionary(Of String, String)
        Dim i As Integer
        Dim iFld As Integer = 0
        Dim retFld As String = ""
        Dim crIdx As Integer
        Dim colsCnt As Integer
        '修改字典串
        Dim vsd As ESStdList = Me.GetStdList(CInt(Me.DynamicGrid.Text(rowIndex, StandardOption.StandardId)))
        colsCnt = vsd.CountListFld
        Dim tmpSet As String
        Dim sRetFormat As String = Me.DynamicGrid.Text(rowIndex, StandardOption.ListFill)
        tmpSet = ""

        Dim strCols As String = "0:"
        Dim listFld As CESType_ListFld
        ' When several list fields are return-text, the last one wins. When none is,
        ' DefaultListFill becomes "" and the fallback fills field 0 with an empty name.
        For i = 0 To colsCnt - 1
            listFld = vsd.ListFld(i)
            strCols = strCols & "," & CStr(vsd.ListFld(i).FldId) & ":" & vsd.ListFld(i).DispName
            If listFld.IsReturnText Then
                iFld = listFld.FldId
                retFld = listFld.DispName
                tmpSet = listFld.FldId & "->" & Me._currentField.Id
            End If
            listFld = Nothing
        Next

        Me.DynamicGrid.Text(rowIndex, StandardOption.DefaultListFill) = tmpSet    '表中的语法作为副表的父关联

        '获取同步列
        dctFld = New Dictionary(Of String, String)
        If Len(sRetFormat) > 0 Then
            ' Parsing example: "5:1->101,7->102" gives key "101" → "5:1" and key "102" → "7". An
            ' entry without "->" fails at index 1, and two entries with the same target id make
            ' Dictionary.Add throw.
            cellFlds = Split(sRetFormat, ",")
            '生成字典
            For i = 0 To UBound(cellFlds)
                dctFld.Add(Split(cellFlds(i), "->")(1), Split(cellFlds(i), "->")(0))
            Next
        End If

        '对停泊设置属性(字典串的值)
        For i = 0 To Me.ListGrid.RowCount - 1
            '重置字典串的填充
            Me.ListGrid.Text(i, ListColumn.eColLocked) = False
            ' Each row starts with list field 0 and no name. The current field's row is locked
            ' exactly when ListMiaCheckBox is unchecked, and its lock cell is made read-only.
            ' Other rows start unlocked and take a lock only from a ":1" flag below.
            Me.ListGrid.Value(i, ListColumn.eColListFld) = 0
            Me.ListGrid.Value(i, ListColumn.eColListFldName) = ""
            If Not CDbl(Me.ListGrid.Text(i, ListColumn.eColThisRtfid)) = Me._currentField.Id Then
                Me.ListGrid.Text(i, ListColumn.eColLocked) = False
            Else
                Me.ListGrid.Text(i, ListColumn.eColLocked) = Not Me.ListMiaCheckBox.Checked
                Me.ListGrid.CellReadonly(i, ListColumn.eColLocked) = True
            End If
        Next

        ' With no saved mapping, only the current field's row is filled, and the method returns
        ' there.
        If Len(sRetFormat) = 0 Then
            For i = 0 To Me.ListGrid.RowCount - 1
                If CDbl(Me.ListGrid.Text(i, ListColumn.eColThisRtfid)) = Me._currentField.Id Then
                    '最后一定填充
                    Me.ListGrid.Value(i, ListColumn.eColListFld) = CLng(iFld)
                    Me.ListGrid.Value(i, ListColumn.eColListFldName) = retFld
                    Exit Sub
                End If
            Next
        Else
            ' Walks the rows in order and counts those found among the parsed entries, returning
            ' once every entry has been matched. The Dictionary compares keys ordinally, so Option
            ' Compare Text does not apply and the ListGrid id text must match the stored text
            ' exactly.
            crIdx = 0
            For i = 0 To Me.ListGrid.RowCount - 1
                If dctFld.ContainsKey(Me.ListGrid.Text(i, ListColumn.eColThisRtfid)) Then
                    cellFlds = Split(dctFld.Item(Me.ListGrid.Text(i, ListColumn.eColThisRtfid)), ":")
                    '由于可能列被合并掉，所以要增加检查
                    If Not IsNothing(vsd.ListFld(cellFlds(0))) Then
                        Me.ListGrid.Value(i, ListColumn.eColListFld) = CLng(cellFlds(0))
                        Me.ListGrid.Value(i, ListColumn.eColListFldName) = vsd.ListFld(cellFlds(0)).DispName
                        '设置停泊分栏的值
                        If CDbl(Me.ListGrid.Text(i, ListColumn.eColThisRtfid)) <> Me._currentField.Id Then
                            ' A stored ":1" locks the row, and an entry without a flag, such as
                            ' "7", unlocks it. The current field's row keeps the lock derived from
                            ' ListMiaCheckBox.
                            If UBound(cellFlds) = 1 Then
                                Me.ListGrid.Text(i, ListColumn.eColLocked) = CDbl(cellFlds(1)) = 1
                            Else
                                Me.ListGrid.Text(i, ListColumn.eColLocked) = False
                            End If
                        End If
                    End If
                    ' The count also advances for entries whose list field is no longer in the
                    ' dictionary, so those entries still count as matched.
                    crIdx = crIdx + 1
                    If crIdx = dctFld.Count Then
                        Exit Sub
                    End If
                End If
            Next
        End If

        Me.ListGrid.AutoResizeColumns()

    End Sub

    ''' <summary>
    ''' Returns the dictionary definition for the id. It loads the definition once through
    ''' ESStdListRepo with SessionContext.ConnState and caches it in _listCache under the id's
    ''' string form. When GetOne returns Nothing, the repo's error number and description are raised
    ''' with Err.Raise and nothing is cached, so the next call tries again.
    ''' </summary>
    Private Function GetStdList(ByVal streeId As Integer) As ESStdList
        Dim vsd As ESStdList
        Dim listRepo As New ESStdListRepo
        If Me._listCache.ContainsKey(CStr(streeId)) Then
            vsd = Me._listCache.Item(CStr(streeId))
        Else
            vsd = New ESStdList
            listRepo.Connect(SessionContext.ConnState, "", "")
            vsd = listRepo.GetOne(streeId)
            If vsd Is Nothing Then
                Err.Raise(listRepo.ErrNumber, , listRepo.ErrDescription)
            End If
            Me._listCache.Add(CStr(streeId), vsd)
        End If
        Return vsd
    End Function

    Private Sub AutoIdGenRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoIdGenRadioOne.CheckedChanged, AutoIdGenRadioTwo.CheckedChanged, AutoIdGenRadioZero.CheckedChanged
        ' The three radios share this handler. CheckedChanged fires both for the radio turning off
        ' and for the one turning on, so a switch runs the update twice with the same outcome.
        Me.UpdateBindChangeCheckBox()
    End Sub

    Private Sub UpdateBindChangeCheckBox()
        ' The box is enabled only for radio One or Two on a current field that has a bind field.
        ' Its checked state follows HasBindFld alone, so with radio Zero it can be checked while
        ' disabled. With no current field it is unchecked and disabled.
        Me.NewIdBindChangeCheckBox.Enabled = (Me.AutoIdGenRadioTwo.Checked Or Me.AutoIdGenRadioOne.Checked) AndAlso Not (Me._currentField Is Nothing) AndAlso Me._currentField.HasBindFld
        Me.NewIdBindChangeCheckBox.Checked = Not (Me._currentField Is Nothing) AndAlso Me._currentField.HasBindFld
    End Sub

    Private Sub AutoIdGrid_Popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles AutoIdGrid.popup
        ' Collects the same tables GetFieldItems uses for non-dot types (every master table, plus
        ' the current table when it is not a master) and passes them to the field selector. The
        ' result is split on "|": part 0 goes into the current cell and part 1 into BindRtfId. For
        ' example, "x|12" writes "x" and "12". A result without "|" has no part 1, and the
        ' indexing throws.
        Dim exceptTabs As New List(Of ESRtFields)
        '选择要修改的栏目
        Dim retValue As String = ""
        Dim rIndex As Integer
        For rIndex = 0 To Me._tables.Count - 1
            If Me._tables.Item(rIndex).Style = CESEnum_TabStyle.SrtsMaster Then
                exceptTabs.Add(Me._tables.Item(rIndex).Fields)
            End If
        Next
        If Not Me._currentTable.Style = CESEnum_TabStyle.SrtsMaster Then
            exceptTabs.Add(Me._currentTable.Fields)
        End If

        Dim frmSele As New ObtaTor.frmDgn_SelectFields2
        If frmSele.ShowAndReturn(exceptTabs, retValue, Me._currentField.Id.ToString, False) = DialogResult.OK Then
            If retValue <> "" Then
                Dim nwcolidx As Integer
                nwcolidx = Me.AutoIdGrid.RealColumnIndex(Me.AutoIdGrid.CurrentCell.ColumnIndex)
                Me.AutoIdGrid.Text(Me.AutoIdGrid.CurrentRowIndex, nwcolidx) = retValue.Split("|"c)(0)
                Me.AutoIdGrid.Text(Me.AutoIdGrid.CurrentRowIndex, BindingColumn.BindRtfId) = retValue.Split("|"c)(1)

            End If
        End If
    End Sub

    Private Sub AutoIdGrid_PopClear(ByVal rowIndex As Integer, ByVal colIndex As Integer) Handles AutoIdGrid.popClear
        ' Clears the column exactly as passed, without RealColumnIndex, together with BindRtfId.
        Me.AutoIdGrid.Text(rowIndex, colIndex) = ""
        Me.AutoIdGrid.Text(rowIndex, BindingColumn.BindRtfId) = ""
    End Sub

    '得到不同显示场景中的字典列集合
    Private Function GetFieldItems(ByVal eStdType As CESEnum_StdType) As System.Collections.ArrayList
        ' Builds combo items of candidate fields. SrtpDot draws only on the current table; any
        ' other type draws on all master tables, then on the current table if it is not a master.
        ' Each AddFieldItems call appends its own blank item (except for SrtpFldCheckBox), so the
        ' list may hold more than one blank.
        Dim destCboItems As New System.Collections.ArrayList
        If eStdType = CESEnum_StdType.SrtpDot Then
            Me.AddFieldItems(Me._currentTable, eStdType, destCboItems)
        Else
            Dim rIndex As Integer
            For rIndex = 0 To Me._tables.Count - 1
                If Me._tables.Item(rIndex).Style = CESEnum_TabStyle.SrtsMaster Then
                    Me.AddFieldItems(Me._tables.Item(rIndex), eStdType, destCboItems)
                End If
            Next
            If Not Me._currentTable.Style = CESEnum_TabStyle.SrtsMaster Then
                Me.AddFieldItems(Me._currentTable, eStdType, destCboItems)
            End If
        End If
        Return destCboItems
    End Function
    '得到不同显示场景中的字典列集合
    Private Function GetFieldItemsForTable(ByVal flagIndex As Integer, Optional ByVal sFlag As String = "") As System.Collections.ArrayList
        ' With flagIndex 0, an sFlag equal to the localized all-master-tables label selects every
        ' master table; any other sFlag selects the tables whose Name equals it, ignoring case.
        ' flagIndex 1 uses the same name match, but only when the current table is a master. Any
        ' other flagIndex, or no matching name, yields an empty list.
        Dim destCboItems As New System.Collections.ArrayList
        Dim rIndex As Integer
        Dim iRT As ESRtTable
        Dim iRT2 As ESRtTable

        If flagIndex = 0 Then
            If sFlag = DpiScaler.LocalizeText("R58813", "全部主表") Then
                For rIndex = 0 To Me._tables.Count - 1
                    If Me._tables.Item(rIndex).Style = CESEnum_TabStyle.SrtsMaster Then
                        Me.AddFieldItems(Me._tables.Item(rIndex), CESEnum_StdType.SrmpMainVSCell, destCboItems)
                    End If
                Next
            Else
                For Each iRT In Me._tables
                    If iRT.Name = sFlag Then
                        Me.AddFieldItems(iRT, CESEnum_StdType.SrmpMainVSCell, destCboItems)
                    End If
                Next
            End If
        ElseIf flagIndex = 1 Then
            If Me._currentTable.Style = CESEnum_TabStyle.SrtsMaster Then
                For Each iRT2 In Me._tables
                    If iRT2.Name = sFlag Then
                        Me.AddFieldItems(iRT2, CESEnum_StdType.SrmpMainVSCell, destCboItems)
                    End If
                Next
            End If
        End If
        Return destCboItems
    End Function


    '添加关键字段
    Private Sub AddFieldItems(ByVal rTable As ESRtTable, ByVal rtType As CESEnum_StdType, ByRef destCbo As System.Collections.ArrayList)
        ' Appends one "Table.Field" item per accepted field, with the field Id as value, filtered
        ' by rtType. SrtpFldCheckBox takes String and Number fields. SrtpElseFld and
        ' SrmpMainVSCell take String, Memo and Number fields. Those three types skip the current
        ' field itself. SrtpDot takes String, Memo and Bool fields and may include the current
        ' field. Any other type adds no fields, and every type except SrtpFldCheckBox ends with
        ' the blank item ("", 0).
        Dim iLop As Integer

        For iLop = 0 To rTable.Fields.Count - 1
            Dim rtf As ESRtField = rTable.Fields.Item(iLop)
            Select Case rtType
                Case CESEnum_StdType.SrtpFldCheckBox
                    If rtf.Id <> Me._currentField.Id Then
                        If rtf.BaseType = CESEnum_BaseType.SbtString OrElse rtf.BaseType = CESEnum_BaseType.SbtNumber Then
                            destCbo.Add(New ControlLibrary.CboItem(rTable.Name & "." & rtf.Name, rtf.Id))
                        End If
                    End If
                Case CESEnum_StdType.SrtpElseFld, CESEnum_StdType.SrmpMainVSCell
                    If rtf.Id <> Me._currentField.Id Then
                        If rtf.BaseType = CESEnum_BaseType.SbtString OrElse rtf.BaseType = CESEnum_BaseType.SbtMemo OrElse rtf.BaseType = CESEnum_BaseType.SbtNumber Then
                            destCbo.Add(New ControlLibrary.CboItem(rTable.Name & "." & rtf.Name, rtf.Id))
                        End If
                    End If
                Case CESEnum_StdType.SrtpDot
                    If rtf.BaseType = CESEnum_BaseType.SbtString OrElse rtf.BaseType = CESEnum_BaseType.SbtMemo OrElse rtf.BaseType = CESEnum_BaseType.SbtBool Then
                        destCbo.Add(New ControlLibrary.CboItem(rTable.Name & "." & rtf.Name, rtf.Id))
                    End If
            End Select
            rtf = Nothing
        Next

        If rtType <> CESEnum_StdType.SrtpFldCheckBox Then
            destCbo.Add(New ControlLibrary.CboItem("", 0))
        End If

    End Sub

    Private Function GetFieldBaseType(ByVal lFldId As Integer) As CESEnum_BaseType
        Dim rtf1 As ESRtField
        ' Searches all tables for the id; an unknown id falls back to SbtString.
        rtf1 = Me._tables.FindFld(lFldId)
        If Not rtf1 Is Nothing Then
            Return rtf1.BaseType
        End If
        Return CESEnum_BaseType.SbtString
    End Function


    Private Sub ResetConditionCheckBoxes()
        ' In a visible group, the no-match box is unchecked and disabled. In a hidden group, the
        ' box is only enabled, and its checked state is kept.
        If Me.TreeGroupBox.Visible Then
            Me.NoMatchTreeCheckBox.Checked = False
            Me.NoMatchTreeCheckBox.Enabled = False
        Else
            Me.NoMatchTreeCheckBox.Enabled = True
        End If
        If Me.ListGroupBox.Visible Then
            Me.NoMatchListCheckBox.Checked = False
            Me.NoMatchListCheckBox.Enabled = False
        Else
            Me.NoMatchListCheckBox.Enabled = True
        End If
    End Sub

    Private Sub NoMatchListCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoMatchListCheckBox.CheckedChanged
        ' Writes the list no-match state straight into FilterNoMatch of the grid's current row as
        ' 1 or 0, which is the "1" that LoadRowProperties tests for. Without a current row,
        ' nothing is written.
        If DynamicGrid.CurrentRow Is Nothing Then Exit Sub
        If Me.NoMatchListCheckBox.Checked Then
            Me.DynamicGrid.Text(Me.DynamicGrid.CurrentRowIndex, StandardOption.FilterNoMatch) = 1
        Else
            Me.DynamicGrid.Text(Me.DynamicGrid.CurrentRowIndex, StandardOption.FilterNoMatch) = 0
        End If
    End Sub
End Class
End Namespace
