' Fills the template-properties dialog's digest tree with system-variable nodes and table-field
' nodes, builds and fills the permission grid, and keeps the protect, print-prompt and format
' controls consistent with each other. Both tree loaders mark a node as used when its "<key>"
' appears in the template's IndexSpec. Both also write to the shared dictionaries _deleteValues
' (display name to key) and _fieldDisplayNames (key to display name, for used nodes only).
' SetupAclGridColumns must run before FillAclRows, because AddAclRow fills cells by position and
' relies on the column order defined there. Option Compare Text makes plain "=" string comparisons
' in this code case-insensitive.
Option Compare Text

Imports ControlLibrary

Namespace ObtaTor
Partial Public Class frmDgn_TmpProp
    Inherits BaseDialogForm

    Private Sub LoadSysVarNodes()
        '
        ' 系统变量
        '
        Dim pvarVars() As String
        Dim pvarNames() As String
        Dim pvarUsed As Boolean
        Dim pvarCnt As Integer

        ' The wrapper is used only to fetch the system-variable lists through GetSysVar.
        Dim poSys As New cExpressionWrapper()

        Dim pvarVar As String
        Dim pvarTypes As String
        Dim usedNames As String
        Dim pvarfullName As String = ""
        pvarTypes = ""
        pvarVar = ""
        Dim pvarMsg As String = ""

        ' After the call, pvarfullName and pvarTypes are read as two comma-separated lists that
        ' are paired by position: entry i of one belongs with entry i of the other.
        poSys.GetSysVar(pvarfullName, pvarTypes)

        pvarNames = Split(pvarfullName, ",")
        pvarVars = Split(pvarTypes, ",")

        Dim pvarUse As String
        Dim pvariCnt As Integer
        ' tClr is never assigned, so every node added in this method gets the default Color value.
        Dim tClr As Color

        ' The root node must exist before the loop, because each variable node below names
        ' "sysVar" as its parent key.
        Me.tvDigestitem.AddNode("sysVar", DpiScaler.LocalizeText("52985"), "", "", "", False, False, False, tClr, -1)

        ' IndexSpec is read once and then searched for each variable's "<key>" token.
        pvarUse = Me._template.IndexSpec

        ' The loop bound comes from the names list, and pvarVars is indexed in step with it, so
        ' the types list needs at least as many entries as the names list.
        pvarCnt = UBound(pvarNames, 1)
        usedNames = ""

        For pvariCnt = 0 To pvarCnt

            pvarVar = pvarVars(pvariCnt)
            pvarMsg = pvarNames(pvariCnt)

            ' Maps "<display name>" to "<variable key>". When two variables share a display name,
            ' only the first mapping is kept.
            If Not Me._deleteValues.ContainsKey("<" & pvarMsg & ">") Then
                Me._deleteValues.Add("<" & pvarMsg & ">", "<" & pvarVar & ">")
            End If

            ' This is a case-insensitive substring test. For example, IndexSpec "<a><B>" marks
            ' variable "b" as used, because "<b>" is found.
            pvarUsed = InStr(1, pvarUse, "<" & pvarVar & ">", CompareMethod.Text) > 0

            ' The node text is the part of the display name after its first "." (for "Sys.Date"
            ' the text is "Date"), so each name needs at least one dot.
            Me.tvDigestitem.AddNode(pvarVar, _
                        Split(pvarMsg, ".")(1), _
                        "sysVar", _
                        "", _
                        "", False, False, pvarUsed, tClr, -1)

            If pvarUsed Then
                ' The ContainsKey check keeps an existing entry for the key instead of adding a
                ' second one.
                If Not _fieldDisplayNames.ContainsKey(pvarVar) Then
                    _fieldDisplayNames.Add(pvarVar, pvarMsg)
                End If

                usedNames = usedNames & ",<" & pvarMsg & ">"
            End If
        Next
    End Sub

    Private Sub LoadRtTableNodes()
        ' load all table config
        ' assign values to controls
        '
        Dim pvarUsed As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim pvarTable As ESRtTable
        Dim rtTables As New ESRtTables
        '
        Dim pFilter As New CESType_FilterRtTable

        Dim pvarFldNode As String
        Dim pvarUse As String
        Dim pvarNode As String
        Dim pvarMsg As String

        ' Only tables of the template's RtId are requested, with simple tab style and CreatedOnly
        ' set.
        With pFilter
            .RtId = _template.RtId
            .Style = CESEnum_TabStyle.simple
            .CreatedOnly = True
        End With
        rtTables = TemplateService.GetRtTables(pFilter)


        '
        If rtTables.Count = 0 Then
            rtTables = Nothing
            Exit Sub
        End If

        pvarUse = _template.IndexSpec

        Dim tClr As Color

        For i = 0 To rtTables.Count - 1
            pvarTable = rtTables.Item(i)

            With pvarTable
                ' A table with no fields gets no node at all, not even an empty parent node.
                If .Fields.Count > 0 Then

                    ' Table keys are "T" plus the table Id. Field keys append ".F" plus the field
                    ' Id, so table 3, field 7 gives "T3.F7".
                    pvarNode = "T" & .Id
                    pvarMsg = .Name

                    Me.tvDigestitem.AddNode(pvarNode, pvarMsg, "", "", True, False, False, False, tClr, -1)
                    '
                    ' add all field
                    '

                    For j = 0 To pvarTable.Fields.Count - 1
                        ' The field key embeds the parent table key, so a field's tree key and its
                        ' IndexSpec token ("<T3.F7>") both carry the table.
                        pvarFldNode = pvarNode & ".F" & .Fields.Item(j).Id

                        ' Maps "<TableName.FieldName>" to "<T3.F7>"-style keys. This shares
                        ' _deleteValues with the system variables, and the first entry wins on any
                        ' clash.
                        If Not Me._deleteValues.ContainsKey("<" & pvarMsg & "." & .Fields.Item(j).Name & ">") Then
                            Me._deleteValues.Add("<" & pvarMsg & "." & .Fields.Item(j).Name & ">", "<" & pvarFldNode & ">")
                        End If

                        ' When IndexSpec is empty the test is skipped. pvarUsed then stays False
                        ' for every field, because pvarUse does not change inside the loops.
                        If Len(pvarUse) > 0 Then
                            pvarUsed = InStr(1, pvarUse, "<" & pvarFldNode & ">", CompareMethod.Text) <> 0
                        End If

                        ' The table node was added first, so pvarNode is a valid parent key for
                        ' each field.
                        Me.tvDigestitem.AddNode(pvarFldNode, _
                                    .Fields.Item(j).Name, _
                                    pvarNode, "", "", False, False, pvarUsed, tClr, -1)

                        If pvarUsed Then
                            ' Only fields that are marked used get a display name, as
                            ' "TableName.FieldName".
                            If Not Me._fieldDisplayNames.ContainsKey(pvarFldNode) Then
                                Me._fieldDisplayNames.Add(pvarFldNode, pvarMsg & "." & .Fields.Item(j).Name)
                            End If
                        End If
                    Next j
                End If
            End With
        Next i

        rtTables = Nothing
    End Sub

    Private Sub SetupAclGridColumns()
        With Me.GrdAuth
            ' Rows are cleared before the columns are removed, so no row is left without columns.
            .Rows.Clear()
            .ClearCols()

            ' The column order here is the order of the values that AddAclRow passes to Rows.Add:
            ' 37 columns, 37 values.
            .AddCol(DpiScaler.LocalizeText("52989"), 70, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("52972"), 110, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Zero-width columns carry entry data that AddAclRow writes and other code can read by
            ' index, without showing it.
            .AddCol("deptScope", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("deptIds", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' This combo column shows the department names, or a localized default text when the
            ' entry has none.
            .AddCol(DpiScaler.LocalizeText("52973"), 110, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_combo, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' This visible checkbox holds the combined C/U/D flag. The three zero-width columns
            ' after it hold C, U and D separately.
            .AddCol(DpiScaler.LocalizeText("52974"), 50, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_checkbox_un, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)


            .AddCol("c", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("u", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("d", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' This and the next checkboxes map in order to R, Prt, CanLock and CanUnlock in
            ' AddAclRow.
            .AddCol(DpiScaler.LocalizeText("52975"), 50, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_checkbox_un, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("52976"), 50, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_checkbox_un, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25846"), 50, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_checkbox_un, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25847"), 50, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_checkbox_un, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("saveLocal", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("export", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("exportList", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' These two visible checkboxes take InitData and DeleteDetails.
            .AddCol(DpiScaler.LocalizeText("25848"), 80, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_checkbox_un, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("25849"), 80, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_checkbox_un, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("initPic", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("canWatchWfProc", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("relaDoc", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("readScope", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("partInProc", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fillBySub", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fillBySuper", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("fldsEditable", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fldsHidden", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' The columns from here on hold identifiers and advanced settings. "roleId" holds
            ' RoleId or UserId, depending on AuthBy.
            .AddCol("authId", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("roleId", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("selfUpd", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("byFlds", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expSpec", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expDesc", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' "authType" stores AuthBy, which AddAclRow uses to choose between the role and user
            ' values (0 selects role).
            .AddCol("authType", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expDts", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expJoinCond", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("batchUpd", 0, MyGrid.CESEnum_GridColEditStyle.CESEnum_GridEditStyle_none, MyGrid.CESEnum_GridColDataType.CESEnum_GridDataType_string, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' In DataGridView terms, freezing column 1 also freezes column 0 to its left, so the
            ' name and role/user columns stay in view when scrolling sideways.
            .Columns(1).Frozen = True

        End With
    End Sub

    Private Sub FillAclRows(poGrid As MyGrid, poRules As AclList)
        Dim pIdx As Integer
        Dim pvarItm As AclEntry

        ' Setting RowCount to 0 removes any earlier rows before the list is loaded. An empty list
        ' leaves the grid empty.
        Me.GrdAuth.RowCount = 0

        For pIdx = 0 To poRules.Count - 1
            pvarItm = poRules.Item(pIdx)

            ' Rows are added in list order. AddAclRow catches its own exceptions, so one failing
            ' entry shows a message and the loop goes on with the next.
            Call AddAclRow(pIdx, pvarItm)
        Next

        ' autosize
        Me.GrdAuth.AutoResizeColumns()
    End Sub

    ''' <summary>
    ''' pIdx is replaced by the index that Rows.Add returns, so the cell changes below reach the
    ''' row this call adds. IIf evaluates every argument, so both the
    ''' role and the user properties are read for each entry whatever AuthBy is.
    ''' </summary>
    Private Sub AddAclRow(pIdx As Integer, pvarItm As AclEntry)
        Try

            With Me.GrdAuth
                ' With AuthBy = 0 the first two cells get _currentName and the role name.
                ' Otherwise they get _currentPath and the user name.
                pIdx = .Rows.Add(IIf(pvarItm.AuthBy = 0, Me._currentName, Me._currentPath),
                          IIf(pvarItm.AuthBy = 0,
                          pvarItm.RoleName,
                          pvarItm.UserName),
                          pvarItm.DeptScope,
                          pvarItm.DeptIds,
                          IIf(pvarItm.DeptNames = "", DpiScaler.LocalizeText("52977"), pvarItm.DeptNames),
                          pvarItm.C Or pvarItm.U Or pvarItm.D,
                          pvarItm.C,
                          pvarItm.U,
                          pvarItm.D, pvarItm.R,
                          pvarItm.Prt,
                          pvarItm.CanLock,
                          pvarItm.CanUnlock,
                          pvarItm.SaveLocal,
                          pvarItm.Export,
                          pvarItm.ExportList,
                          pvarItm.InitData,
                          pvarItm.DeleteDetails,
                          pvarItm.InitPic,
                          pvarItm.CanWatchWfProc,
                          pvarItm.RelaDoc, pvarItm.AdvRead.ReadScope,
                          pvarItm.AdvRead.PartInProc,
                          pvarItm.AdvRead.FillBySub,
                          pvarItm.AdvRead.FillBySuper,
                          pvarItm.AdvUpd.FillFlds,
                          pvarItm.AdvUpd.HiddenFlds,
                          pvarItm.AuthId,
                          IIf(pvarItm.AuthBy = 0, pvarItm.RoleId, pvarItm.UserId),
                          pvarItm.AdvUpd.SelfUpd,
                          pvarItm.AdvRead.ByFlds,
                          pvarItm.AdvRead.ExpSpec,
                          pvarItm.AdvRead.ExpDesc,
                          pvarItm.AuthBy,
                          pvarItm.AdvRead.ExpDts,
                          pvarItm.AdvRead.ExpJoinCond,
                          pvarItm.BatchUpd)

                ' For AuthBy = 1 the DeptIds cell is blanked and locked after the row is added,
                ' overriding the DeptIds value just inserted.
                If pvarItm.AuthBy = 1 Then
                    .CellReadonly(pIdx, AuthColumn.DeptIds) = True
                    .Text(pIdx, AuthColumn.DeptIds) = ""
                End If
            End With
        Catch ex As Exception
            ' An exception after Rows.Add leaves that row in the grid as far as it was filled.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OnClassPickClick(sender As Object, e As EventArgs) Handles btnClass.Click
        Try

            With Me._template
                ' The template's class fields are passed to the dialog. txtSort is refreshed from
                ' ClassFullName only when the dialog returns True.
                If CMControl.ShowSelectTmpClassDialog(.ClassId, .ClassFullName, .ClassName, True, False, "") Then
                    Me.txtSort.Text = .ClassFullName
                End If
            End With

        Catch ex As Exception
            ' Errors from the dialog are shown in a message box, and txtSort keeps its previous
            ' text.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this button is checked and when it is cleared, so ProtectType
    ''' is written only on the checked side. chkOnProCalculationFml and chkOnProCalculationFmlUpd also need
    ''' chkOnProExcelFml checked. btnProtect follows rboProSome in every protect
    ''' handler.
    ''' </summary>
    Private Sub OnProtectNoneChanged(sender As Object, e As EventArgs) Handles _
        rboNoPro.CheckedChanged
        '
        ' public to all auth
        '
        If Me.rboNoPro.Checked Then _templateProps.ProtectType = CESEnum_ProtectType.CESEnum_ProtectNone

        ' Whichever of the three protect handlers runs last sets these Enabled values. They agree
        ' in every case: when rboNoPro is checked, the cleared handler and this one both disable;
        ' when another choice is checked, both enable.
        Me.chkProCode.Enabled = Not rboNoPro.Checked
        Me.chkOnProSltCell.Enabled = Not rboNoPro.Checked
        Me.chkOnProExcelFml.Enabled = Not rboNoPro.Checked

        ' Enabled state is recomputed from chkOnProExcelFml's current Checked value. Toggling that
        ' box alone does not rerun this line.
        Me.chkOnProCalculationFml.Enabled = Not rboNoPro.Checked AndAlso chkOnProExcelFml.Checked
        Me.chkOnProCalculationFmlUpd.Enabled = Not rboNoPro.Checked AndAlso chkOnProExcelFml.Checked

        Me.chkOnProChnCell.Enabled = Not rboNoPro.Checked
        ' When rboNoPro is cleared, this line still sets btnProtect from rboProSome, not from
        ' rboNoPro.
        Me.btnProtect.Enabled = Me.rboProSome.Checked

        ' txtProCode follows chkProCode's checked state, not its enabled state, and loses
        ' its text when the box is unchecked.
        If Not chkProCode.Checked Then txtProCode.Text = ""

        Me.txtProCode.Enabled = chkProCode.Checked
    End Sub

    Private Sub OnProtectAllChanged(sender As Object, e As EventArgs) Handles rboProAll.CheckedChanged
        ' Checking this choice selects password protection. Clearing it leaves ProtectType for the
        ' newly checked button's handler to set.
        If Me.rboProAll.Checked Then _templateProps.ProtectType = CESEnum_ProtectType.CESEnum_ProtectByPwd
        ' These options are enabled only while this choice is checked. The clear side disables
        ' them, and the newly checked button's handler then re-enables them as needed.
        Me.chkProCode.Enabled = rboProAll.Checked
        Me.chkOnProSltCell.Enabled = rboProAll.Checked
        Me.chkOnProExcelFml.Enabled = rboProAll.Checked
        ' Both need this protect choice and chkOnProExcelFml checked.
        Me.chkOnProCalculationFml.Enabled = rboProAll.Checked AndAlso chkOnProExcelFml.Checked
        Me.chkOnProCalculationFmlUpd.Enabled = rboProAll.Checked AndAlso chkOnProExcelFml.Checked

        Me.chkOnProChnCell.Enabled = rboProAll.Checked
        ' Checking rboProAll always disables btnProtect, because rboProSome cannot be checked at
        ' the same time.
        Me.btnProtect.Enabled = Me.rboProSome.Checked
    End Sub

    Private Sub OnProtectSomeChanged(sender As Object, e As EventArgs) Handles rboProSome.CheckedChanged
        ' Checking this choice selects role-based protection, the only choice that enables
        ' btnProtect.
        If Me.rboProSome.Checked Then _templateProps.ProtectType = CESEnum_ProtectType.CESEnum_ProtectByRole

        ' The same option set as rboProAll is enabled here, so switching between the two protect
        ' choices keeps the options available.
        Me.chkProCode.Enabled = rboProSome.Checked
        Me.chkOnProSltCell.Enabled = rboProSome.Checked
        Me.chkOnProExcelFml.Enabled = rboProSome.Checked


        Me.chkOnProCalculationFml.Enabled = rboProSome.Checked AndAlso chkOnProExcelFml.Checked
        Me.chkOnProCalculationFmlUpd.Enabled = rboProSome.Checked AndAlso chkOnProExcelFml.Checked

        Me.chkOnProChnCell.Enabled = rboProSome.Checked
        Me.btnProtect.Enabled = Me.rboProSome.Checked
    End Sub

    Private Sub OnProCodeChanged(sender As Object, e As EventArgs) Handles chkProCode.CheckedChanged

        ' This is the same rule that the rboNoPro handler applies, so txtProCode matches
        ' chkProCode whichever handler ran last.
        If Not chkProCode.Checked Then txtProCode.Text = ""

        Me.txtProCode.Enabled = chkProCode.Checked

    End Sub


    Private Sub OnPromptToggled(sender As Object, e As EventArgs) Handles chkSuccSvPntTip.CheckedChanged

        ' promptly print
        '
        If Me.chkSuccSvPntTip.Checked = False Then
            ' Unchecking disables the combo and resets its ItemData to 0 before PromptPrint is set
            ' to none.
            cboPntItem.Enabled = False
            cboPntItem.ItemData = 0

            _templateProps.PromptPrint = CESEnum_PromptPrint.CESEnum_PromptNone
        Else

            ' With no selection, PromptPrint keeps its current value, which is none if the box was
            ' unchecked earlier.
            If cboPntItem.SelectedIndex >= 0 Then
                _templateProps.PromptPrint = cboPntItem.ItemData
            End If

            ' The combo is enabled only after PromptPrint has been taken from any current
            ' selection.
            cboPntItem.Enabled = True
        End If

    End Sub

    Private Sub OnPromptSelectionChanged(sender As Object, e As EventArgs) Handles cboPntItem.SelectedIndexChanged
        ' The current item's ItemData is copied on every selection change, whether or not
        ' chkSuccSvPntTip is checked.
        _templateProps.PromptPrint = cboPntItem.ItemData
    End Sub

    Private Sub OnDefaultFormatChanged(sender As Object, e As EventArgs) Handles rboDefault.CheckedChanged
        ' txtFormat is disabled while the default format is chosen.
        Me.txtFormat.Enabled = Not rboDefault.Checked
    End Sub

    Private Sub OnCustomFormatChanged(sender As Object, e As EventArgs) Handles rboCustomer.CheckedChanged
        ' This handler writes the same property from rboCustomer, so txtFormat is enabled exactly
        ' when the custom format is chosen.
        Me.txtFormat.Enabled = rboCustomer.Checked
    End Sub

End Class
End Namespace
