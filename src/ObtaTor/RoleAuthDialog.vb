' Edits a list of workflow roles in a modal grid dialog, where each role has a department scope
' and optional departments. SelectRoles hands the caller's cWftRoles to the form, and the Load
' handler fills the grid from it, taking display names from the full role list. The add, delete,
' popup and drop-down handlers change only the grid rows. Only cmdOk writes back: it validates the
' rows, clears and refills the same collection, and builds a comma-separated name list, which
' SelectRoles passes out when the result is OK. Option Compare Text makes the string comparisons
' here case-insensitive.
Option Compare Text

Imports ControlLibrary

Namespace ObtaTor
Friend Class RoleAuthDialog
    Inherits BaseDialogForm

    ''' <summary>
    ''' Grid column indexes used by the handlers. DeptScope is 3, which matches the literal 3 in
    ''' cmdOk and in the SetDropDown call in Load. DeptIds must stay directly after DeptNames,
    ''' because the popup handlers address the ids as the name column plus one.
    ''' </summary>
    Private Enum RoleColumn
        RoleName = 1
        RoleId
        DeptScope
        DeptNames
        DeptIds
    End Enum

    ''' <summary>
    ''' Holds the caller's collection only while SelectRoles is showing the form. Load reads it and
    ''' cmdOk clears and refills it in place.
    ''' </summary>
    Private m_AllRole As cWftRoles
    Private m_RoleList As String
    Private m_AllAccessRole As ESRoles = New ESRoles()

    '返回值为对话框返回值，参数为结果数据
    Public Function SelectRoles(ByRef bo As cWftRoles, ByRef RoleList As String) As DialogResult
        ' This must be assigned before ShowDialog, because the Load handler reads it to fill the
        ' grid.
        Me.m_AllRole = bo
        SelectRoles = Me.ShowDialog()
        If (SelectRoles = DialogResult.OK) Then
            ' On Cancel the collection is left unchanged, since only cmdOk clears and refills it.
            bo = Me.m_AllRole
            RoleList = Me.m_RoleList
        End If
        Me.m_AllRole = Nothing
    End Function


    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Dim i, intCon As Integer
        Dim aRole As CESType_wftRole
        Dim strDeptNames, strDeptIds As String
        On Error Resume Next

        If (Me.grd.RowCount >= 0) Then
            For i = 0 To Me.grd.RowCount - 1
                ' A scope of 1 is the value grd_popup sets after departments are chosen. A row
                ' with that scope but no department names shows message R35213 and exits before
                ' m_AllRole is touched.
                If (Me.grd.Text(i, 3) = "1") Then
                    If (Me.grd.Text(i, 4)) = "" Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35213"), True, DpiScaler.LocalizeText("R14"))
                        Me.grd.Focus()
                        Exit Sub
                    End If
                End If
            Next i
            intCon = 0
            ' Rebuilt from scratch, so the grid's current row order becomes the collection's
            ' order.
            Me.m_AllRole.Clear()
            Me.m_RoleList = ""
            For i = 0 To Me.grd.RowCount - 1
                ' Rows with a blank name are dropped. This includes loaded roles whose Id had no
                ' match in the full role list during Load.
                If Me.grd.Text(i, RoleColumn.RoleName) <> "" Then
                    intCon = intCon + 1
                    strDeptNames = ""
                    strDeptIds = ""
                    ' For example, names Admin then Audit give "Admin" after the first row and
                    ' "Admin,Audit" after the second.
                    If intCon = 1 Then
                        Me.m_RoleList = Me.grd.Text(i, RoleColumn.RoleName)
                    Else
                        Me.m_RoleList = Me.m_RoleList & "," & Me.grd.Text(i, RoleColumn.RoleName)
                    End If

                    aRole = New CESType_wftRole()
                    With aRole
                        .RoleId = CInt(Me.grd.Text(i, RoleColumn.RoleId))
                        .DeptScope = CType(CInt(Me.grd.Text(i, RoleColumn.DeptScope)), CESEnum_wfDeptScope)
                        ' Department names and ids are stored only for the specified scope, so any
                        ' other scope saves empty strings even if the cells hold text.
                        If .DeptScope = CESEnum_wfDeptScope.wfDeptSpecified Then
                            strDeptNames = Me.grd.Text(i, RoleColumn.DeptNames)
                            strDeptIds = Me.grd.Text(i, RoleColumn.DeptIds)
                        End If
                        .DeptNames = strDeptNames
                        .DeptIds = strDeptIds
                    End With
                    Me.m_AllRole.Add(aRole)
                End If
            Next i
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdAddRoles_Click(sender As Object, e As EventArgs) Handles cmdAddRoles.Click
        Dim strArr() As String
        Dim intCon, i, intRow As Integer
        Dim strListValue As String
        Dim boRoles As UserSimples
        On Error Resume Next
        strListValue = ""
        boRoles = Nothing
        ' SelectRole fills a comma-separated id list and a collection that the loop below indexes
        ' by those id strings.
        If SelectionDialogs.SelectRole(strListValue, boRoles, "") Then
            If strListValue = "" Then
                Exit Sub
            Else
                ' For example, "3,7" splits into two items, UBound is 1, and the loop runs for i =
                ' 0 and 1.
                strArr = Split(strListValue, ",")
                intCon = UBound(strArr)
                If intCon >= 0 Then
                    For i = 0 To intCon
                        intRow = 0
                        ' A role whose name is already in column 1 is skipped, so adding it twice
                        ' does not create a duplicate row.
                        intRow = Me.grd.FindRow(1, boRoles.Item(strArr(i)).RoleName, 0)
                        If intRow < 0 Then
                            Me.grd.RowCount = Me.grd.RowCount + 1
                            ' New rows start unchecked, with scope 0 and no departments.
                            Me.grd.SetRow(Me.grd.RowCount - 1, False, boRoles.Item(strArr(i)).RoleName, CInt(strArr(i)), 0, "", "")
                        End If
                    Next i
                End If
            End If
        End If

    End Sub


    Private Sub cmdDeleteRoles_Click(sender As Object, e As EventArgs) Handles cmdDeleteRoles.Click
        Dim i, intRow, intCon As Integer
        On Error Resume Next
        If Me.grd.RowCount > 0 Then

            intCon = Me.grd.RowCount
            intRow = 0
            ' Walking from the last row down means RemoveAt never shifts a row that has not been
            ' visited yet.
            For i = intCon - 1 To 0 Step -1
                If Me.grd.Checked(i) = True Then
                    intRow = intRow + 1
                    Me.grd.Rows.RemoveAt(i)
                End If
            Next i
            ' Nothing was checked, so message R35212 is shown instead.
            If intRow = 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35212"), True, DpiScaler.LocalizeText("R14"))
                Me.grd.Focus()
            End If
        End If
    End Sub

    Private Sub frmDgn_wfTaskAuth_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i, j, intCon As Integer
        Dim alTemp As ArrayList
        Dim strRoleName As String
        Dim strMain As String
        Dim boRole As CESType_wftRole
        On Error GoTo ErrHandle
        With Me.grd
            ' Columns are added in RoleColumn order. RoleId and DeptIds get width 0, so they hold
            ' values without being shown.
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35203", "角色名称"), 100, MyGrid.CESEnum_GridColEditStyle.OcxText, MyGrid.CESEnum_GridColDataType.OcxString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, MyGrid.CESEnum_GridColEditStyle.OcxText, MyGrid.CESEnum_GridColDataType.OcxString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35204"), 200, MyGrid.CESEnum_GridColEditStyle.OcxDropList, MyGrid.CESEnum_GridColDataType.OcxString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35206"), 200, MyGrid.CESEnum_GridColEditStyle.OcxBtnPopup, MyGrid.CESEnum_GridColDataType.OcxString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, MyGrid.CESEnum_GridColEditStyle.OcxText, MyGrid.CESEnum_GridColDataType.OcxString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
            .ChkMultiSelect = True
        End With

        alTemp = New ArrayList()
        ' The drop-down values run from 0 to 10. Values 0 to 6 take their texts from keys R35205
        ' through R35211, and 7 to 10 have their own keys.
        For i = 0 To 6
            alTemp.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R" & CStr(35205 + i)), i))
        Next i
        alTemp.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R35215", "与发起人同机构"), 7))
        alTemp.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R35216", "与交办人的分支机构名完全相同"), 8))
        alTemp.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R35217", "与发起人的分支机构名完全相同"), 9))
        alTemp.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R35218", "分支机构根据表单内容决定"), 10))
        Me.grd.SetDropDown(3, alTemp)
        Me.m_AllAccessRole = DeptQuery.GetAllRole(False, "", False)
        strRoleName = ""
        strMain = ""
        ' Setting RowCount first lets SetRow fill each row by its index.
        intCon = Me.m_AllRole.Count
        Me.grd.RowCount = intCon
        If intCon > 0 Then
            For i = 0 To intCon - 1
                boRole = Me.m_AllRole.Item(i)
                strMain = ""
                ' Linear search by Id. If nothing matches, the name stays "", and cmdOk will drop
                ' that row.
                For j = 0 To Me.m_AllAccessRole.Count - 1
                    If Me.m_AllAccessRole.Item(j).Id = boRole.RoleId Then
                        strMain = Me.m_AllAccessRole.Item(j).Name
                        Exit For
                    End If
                Next j
                Me.grd.SetRow(i, False, strMain, boRole.RoleId, CInt(boRole.DeptScope), boRole.DeptNames, boRole.DeptIds)
            Next i
        End If
        Exit Sub
ErrHandle:
        ' Any error in loading jumps here and reports it, so the grid may be only partly filled.
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    Private Sub UnLoadNewDlg()
        ' Drops the reference to the role list that Load fetched for name lookup.
        Me.m_AllAccessRole = Nothing
    End Sub

    Private Sub grd_popClear(r As Integer, c As Integer) Handles grd.popClear
        ' Clears the hidden ids column next to the names column that raised the event.
        Me.grd.Text(r, c + 1) = "" '将隐藏的部门setupid置空
        Me.grd.Text(r, c) = "" '清空显示部门名称
        ' A scope of 1 with no departments would fail OK validation, so the scope is reset to 0.
        If Me.grd.Rows(r).Cells(Me.grd.ColumnIndex(RoleColumn.DeptScope)).Value = 1 Then
            Me.grd.Rows(r).Cells(Me.grd.ColumnIndex(RoleColumn.DeptScope)).Value = 0 '设置部门范围为缺省值
        End If
    End Sub

    Private Sub grd_popup(sender As Object, e As ControlLibrary.BtnPopupEventArgs) Handles grd.popup
        Dim strValue As String
        Dim strResult As String
        Dim strArr() As String
        On Error Resume Next
        ' The row's current ids are passed as the starting selection of the department dialog.
        strValue = Me.grd.Text(e.RowIndex, e.ColumnIndex + 1)
        strResult = ""
        If SelectionDialogs.SelectDept(strValue, strResult, True, "", False, False, True, False) Then
            If strResult = "" Then
                Exit Sub
            Else
                ' Part 0 of the result goes to the hidden ids column and part 2 to the visible
                ' names. For example, "a|b|c" stores "a" and "c".
                strArr = Split(strResult, "|")
                Me.grd.Text(e.RowIndex, e.ColumnIndex + 1) = strArr(0) 'setupid
                Me.grd.Text(e.RowIndex, e.ColumnIndex) = strArr(2) '部门名称
                ' Setting scope 1 pairs the chosen departments with the scope that cmdOk checks
                ' and keeps.
                Me.grd.Rows(e.RowIndex).Cells(Me.grd.ColumnIndex(RoleColumn.DeptScope)).Value = 1
                If IsArray(strArr) Then
                    strArr = Nothing
                End If
            End If
        End If
    End Sub

    Private Sub grd_SelectedIndexChanged(r As Integer, c As Integer, v As Object, s As String) Handles grd.SelectedIndexChanged
        If c <> RoleColumn.DeptScope Then Exit Sub
        ' Any scope other than 1 clears both department cells, so stale departments are not shown
        ' for a scope that cmdOk would save without them.
        If v <> 1 Then
            Me.grd.Text(r, RoleColumn.DeptNames) = ""
            Me.grd.Text(r, RoleColumn.DeptIds) = ""
        End If
    End Sub

End Class
End Namespace
