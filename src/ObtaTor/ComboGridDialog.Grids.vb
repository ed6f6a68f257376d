' Builds the column layouts of the dialog's grids and lets a caller edit one field of a table
' modally. InitializeGrids clears and redefines each grid, pairing visible localized headers with
' width-0 columns that hold ids and option values, and fills the list-return grid with one row per
' field of the current table. EditField stores the field, table and table set in dialog state,
' shows the dialog, and puts back the field's original standard list unless the result is OK.
' InitializeGrids reads _currentTable, so that field must be set before it runs.
Option Compare Text

Imports ESCommonLB
Imports ControlLibrary

Namespace ObtaTor
Partial Friend Class ComboGridDialog
    Inherits ObtaTor.BaseDialogForm

    ''' <summary>
    ''' Every grid is rebuilt with ClearCols first, so running this again replaces earlier columns
    ''' rather than appending to them.
    ''' </summary>
    Private Sub InitializeGrids()
        'refresh rtlist
        Dim nC As Integer
        Dim I As Integer
        With ListGrid
            .ClearCols()
            .AddCol("listFillId", 0)
            .AddCol(DpiScaler.LocalizeText("R25652", "列表返回字段"), 120, MyGrid.CESEnum_GridColEditStyle.EditPopBrowse)
            .AddCol("", 60)
            .AddCol(DpiScaler.LocalizeText("R25653", "本表字段"), 100)
            .AddCol("rtfId", 0)
            .AddCol(DpiScaler.LocalizeText("R25846", "锁定"), 80, MyGrid.CESEnum_GridColEditStyle.EditCheckbox)


            ' Zeroing RowCount before resizing drops old rows. A table with 3 fields then gets
            ' exactly 3 rows.
            .RowCount = 0
            nC = _currentTable.Fields.Count
            .RowCount = nC
            For I = 0 To nC - 1
                ' Values follow column order: listFillId and return field start blank, then the
                ' arrow, the field's name and its id in rtfId. The lock checkbox is not set here.
                .SetRow(I, "", "", "-->", _currentTable.Fields(I).Name, _currentTable.Fields(I).Id)
            Next

        End With

        With DynamicGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R25686", "规范名称"), 100)
            .AddCol(DpiScaler.LocalizeText("R25687", "类别"), 80)
            .AddCol(DpiScaler.LocalizeText("R25649", "动态条件"), 150, MyGrid.CESEnum_GridColEditStyle.EditText)
            .AddCol(DpiScaler.LocalizeText("R25688", "应用条件"), 150, MyGrid.CESEnum_GridColEditStyle.EditText)

            ' From stdId onward the columns have width 0 and hold each standard's settings beside
            ' the four visible columns. No rows are added here.
            .AddCol("stdId", 0)
            .AddCol("stdType", 0)
            .AddCol("dtName", 0)
            .AddCol("stdFilterSpec", 0)   'opSpec
            .AddCol(" stdFilterListGrp", 0)
            .AddCol("treeSeparateFill", 0)
            .AddCol("MultiSel", 0)
            .AddCol("listFill", 0)    'list Fill 
            .AddCol("opCondSpec", 0)
            .AddCol("defaultListFill", 0)    'list Fill default
            .AddCol("filterNoMatch", 0)
            .AddCol("treeRtnType", 0)
            .AddCol("DistinctFromSelf", 0)
            .AddCol("CheckDescendant", 0)
            .AddCol("StdMia", 0)
            .AddCol("AutoPopup", 0)
            .AddCol("LimitExpand", 0)
            .AddCol("MergeFill", 0)
            .AddCol("SeparatorChar", 0)
            .AddCol("SortByNode", 0)
            .AddCol("ListDropdown", 0)
            .AddCol("FillDirect", 0)
            .RowCount = 0

        End With

        ' The ID-composition, barcode and scan-fill grids only get columns here. Their partId,
        ' fldId, rtfId and toId columns hold the ids behind the visible text.
        With AutoIdGrid

            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R53642", "组成类别"), 100)
            .AddCol(DpiScaler.LocalizeText("R53643", "选项"), 200)
            .AddCol(DpiScaler.LocalizeText("R25689", "绑定字段"), 200, MyGrid.CESEnum_GridColEditStyle.EditPopBrowse)
            .AddCol("Type", 0)
            .AddCol("partId", 0)
            .AddCol("fldId", 0)

        End With

        With BarcodeBindGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R29442", "二维码内容"), 200)
            .AddCol(DpiScaler.LocalizeText("R29443", "绑定字段"), 230, MyGrid.CESEnum_GridColEditStyle.EditPopBrowse)
            .AddCol("partId", 0)
            .AddCol("rtfId", 0)

        End With

        With ScanFillGrid

            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R58825", "本模板数据项"), 200)
            .AddCol("rtfId", 0)
            .AddCol("-->", 40)
            .AddCol(DpiScaler.LocalizeText("R58826", "目的模板数据项"), 200, MyGrid.CESEnum_GridColEditStyle.EditPopBrowse)
            .AddCol("toId", 0)
        End With

        With InfoCollectionGrid
            .ClearCols()

            .AddCol(DpiScaler.LocalizeText("R29449", "身份证信息"), 180)
            .AddCol(DpiScaler.LocalizeText("R58817", "填充至"), 280, MyGrid.CESEnum_GridColEditStyle.EditDropDown)
            .AddCol("partId", 0)
            .AddCol("rtfId", 0)
            .AddCol(DpiScaler.LocalizeText("R58814", "移动端"), 90)

            Dim cbDatas As ArrayList
            ' The fill-to dropdown offers field items for the IdCard standard type and is attached
            ' to the column indexed by PartFieldColumn.FldName.
            cbDatas = GetFieldItems(CESEnum_StdType.IdCard)

            .SetDropDown(PartFieldColumn.FldName, cbDatas)

        End With

        With OcrMainGrid

            .ClearCols()
            .AddCol("OCRPartName", 0)
            .AddCol(DpiScaler.LocalizeText("R58815", "单项返回信息"), 225)
            .AddCol(DpiScaler.LocalizeText("R58817", "填充至"), 225, MyGrid.CESEnum_GridColEditStyle.EditDropDown)
            .AddCol("partId", 0)
            .AddCol("partType", 0)
            .AddCol("rtfId", 0)

            Dim cbCellData As ArrayList
            cbCellData = New ArrayList()
            ' The choices come from OcrMainComboBox.Text as it stands when the grids are built.
            cbCellData = GetFieldItemsForTable(1, OcrMainComboBox.Text)
            .SetDropDown(PartContentColumn.FldName, cbCellData)

        End With

        With OcrDetailGrid

            .ClearCols()
            .AddCol("OCRPartName", 0)
            .AddCol(DpiScaler.LocalizeText("R58816", "明细返回信息"), 225)
            .AddCol(DpiScaler.LocalizeText("R58817", "填充至"), 225, MyGrid.CESEnum_GridColEditStyle.EditDropDown)
            .AddCol("partId", 0)
            .AddCol("partType", 0)
            .AddCol("rtfId", 0)

            Dim cbCellDataI As ArrayList
            cbCellDataI = New ArrayList()
            ' The detail grid takes its choices from OcrDetailComboBox.Text in the same way.
            cbCellDataI = GetFieldItemsForTable(1, OcrDetailComboBox.Text)
            .SetDropDown(PartContentColumn.FldName, cbCellDataI)

        End With

    End Sub

    ''' <summary>
    ''' Returns the dialog result and hands the field back through the ByRef parameter on OK.
    ''' </summary>
    Public Function EditField(tb As ESRtTable, rtTbs As ESRtTables, ByRef fld As ESRtField) As DialogResult

        ' The field's standard list is copied before the dialog opens, so a cancel can restore it.
        Dim SaveStds As New List(Of ESRtFldStd)
        For Each s As ESRtFldStd In fld.FldStdList
            SaveStds.Add(s)

        Next

        _currentField = fld
        _currentTable = tb
        _tables = rtTbs

        EditField = ShowDialog()
        If EditField = Windows.Forms.DialogResult.OK Then
            ' On OK the caller's variable receives _currentField.
            fld = _currentField
        Else
            ' Clearing and re-adding from the copy restores the list's original members and their
            ' order after any adds or removals made in the dialog.
            _currentField.FldStdList.Clear()
            For Each s As ESRtFldStd In SaveStds
                _currentField.FldStdList.Add(s)
            Next
        End If

    End Function

    ''' <summary>
    ''' When a DynamicGrid cell edit ends, the key-set mapping is reloaded for the current row, but
    ''' only if that row's dtName cell is not empty.
    ''' </summary>
    Private Sub OnCellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DynamicGrid.CellEndEdit
        If DynamicGrid.Text(DynamicGrid.CurrentRowIndex, StandardOption.DtName) <> "" Then
            LoadKeySetMapping(DynamicGrid.CurrentRowIndex)
        End If
    End Sub


End Class
End Namespace
