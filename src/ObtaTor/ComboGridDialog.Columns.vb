' Lets the user pick a field for a grid cell through a popup dialog and fills two adjacent cells
' with the pick, or clears both. The field's display text goes in the clicked column and its key
' in the column to its right. It also keeps the multi-list, merge-fill and fill-direct checkboxes
' and the separator box consistent with one another. Several enums give named integer positions
' starting at 1.
Imports ControlLibrary

Namespace ObtaTor
Partial Class ComboGridDialog
    Inherits ObtaTor.BaseDialogForm

    Private Sub OnPopupButtonClick(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles ScanFillGrid.popup
        Dim dialog As New frmPub_ComboToGrid
        Dim initialText As String = ""
        Dim initialValue = ""
        Dim selectedKey As String = ""
        ' The lookup is loaded only while it is empty, so it is filled on the first popup and
        ' reused after that.
        If _fieldLookup.Count = 0 Then
            LoadFieldLookup(_currentTemplateId)
        End If
        If dialog.ShowAndReturn(initialText, initialValue, _fieldLookup, selectedKey) = DialogResult.OK Then
            ' Pressing OK without choosing a key leaves both cells unchanged.
            If String.IsNullOrEmpty(selectedKey) Then
                Exit Sub
            End If
            ' Keeps only the text after the first dot: "Order.Total" gives "Total". With no dot,
            ' IndexOf returns -1, so the whole value is kept.
            ScanFillGrid.Text(e.RowIndex, e.ColumnIndex) = _fieldLookup(selectedKey).Substring(_fieldLookup(selectedKey).IndexOf("."c) + 1)
            ' ClearCellPair empties this same two-column pair.
            ScanFillGrid.Text(e.RowIndex, e.ColumnIndex + 1) = selectedKey
        End If
    End Sub

    Private Sub ClearCellPair(rowindex As Integer, colindex As Integer) Handles ScanFillGrid.popClear
        ScanFillGrid.Text(rowindex, colindex) = ""
        ScanFillGrid.Text(rowindex, colindex + 1) = ""
    End Sub

    Private Sub OnListMultiChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ListMultiCheckBox.CheckedChanged
        MergeFillCheckBox.Enabled = ListMultiCheckBox.Checked
        ' Unchecking ListMultiCheckBox also unchecks MergeFillCheckBox, which runs its handler. Both
        ' boxes then end unchecked.
        If MergeFillCheckBox.Enabled = False Then
            MergeFillCheckBox.Checked = False
            FillDirectRightCheck.Checked = False
        End If
        ' Fill-direct can be used only when multi-list is on and merge-fill is off.
        FillDirectRightCheck.Enabled = ListMultiCheckBox.Checked AndAlso Not MergeFillCheckBox.Checked

    End Sub
    Private Sub OnMergeFillChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MergeFillCheckBox.CheckedChanged
        SeparatorTextBox.Enabled = MergeFillCheckBox.Checked
        If MergeFillCheckBox.Checked Then
            ' Merge-fill and fill-direct exclude each other, so turning merge on clears
            ' fill-direct.
            FillDirectRightCheck.Checked = False
        End If
        FillDirectRightCheck.Enabled = ListMultiCheckBox.Checked AndAlso Not MergeFillCheckBox.Checked
    End Sub

    Private Enum ListColumn As Integer
        eColListFld = 1
        eColListFldName = 2
        eColEqual = 3
        eColThisRtfName = 4
        eColThisRtfid = 5
        eColLocked = 6
    End Enum

    Private Enum StandardOption As Integer
        StdName = 1
        StdTypeName = 2
        StdFilter = 3
        OpCond = 4
        StandardId = 5
        StdType = 6
        DtName = 7
        StdFilterSpec = 8
        StdFilterListGrp = 9
        TreeSeparateFill = 10
        MultiSel = 11
        ListFill = 12
        OpCondSpec = 13
        DefaultListFill = 14
        FilterNoMatch = 15
        TreeRtnType = 16
        DistinctFromSelf = 17
        CheckDescendant = 18
        StandardMia = 19
        AutoPopup = 20
        LimitExpand = 21
        MergeFill = 22
        SeparatorChar = 23
        SortByNode = 24
        DropdownMode = 25
        FillDirect = 26
    End Enum

    Private Enum BindingColumn As Integer
        TypeName = 1
        Content = 2
        BindRtfName = 3
        PartType = 4
        PartId = 5
        BindRtfId = 6
    End Enum

    Private Enum PartColumn As Integer
        PartName = 1
        FldName = 2
        PartId = 3
        RtfId = 4
    End Enum
    ''' <summary>
    ''' Value 3 has no member here, so ToFldName and ToFldId are 4 and 5.
    ''' </summary>
    Private Enum FieldMapColumn As Integer
        FldName = 1
        FldId = 2
        ToFldName = 4
        ToFldId = 5
    End Enum
    Private Enum PartFieldColumn As Integer
        PartName = 1
        FldName = 2
        PartId = 3
        RtfId = 4
    End Enum

    Private Enum PartContentColumn As Integer
        PartName = 1
        Content = 2
        FldName = 3
        PartId = 4
        PartType = 5
        RtfId = 6
    End Enum

End Class
End Namespace
