' Edits a workflow item's self-defined access list in a dialog: each entry grants access to a role
' or a user, optionally limited to a set of departments. ShowAndReturn copies the caller's flags
' and list into fields, then opens the form modally. On load, the form builds the grid and fills
' it from those fields. The add buttons and the department popup edit grid rows directly, and doOk
' rebuilds the list from the rows. The new values reach the caller only when the dialog closes
' with OK.
Option Compare Text
Option Explicit On
Imports ControlLibrary
Imports ESCore3
Imports EsBarcode
Imports CLDBCommon
Imports System.Drawing.Imaging
Imports MetroFramework
Imports ESPrinter3
Imports ESSignPad
Namespace ObtaTor
Public Class frmDgn_WfProp
    Inherits BaseDialogForm

    ''' <summary>
    ''' Column indices used with grd.Text and grd.SetRow; the order must match the AddCol calls in
    ''' loadGrid, where the last three columns are zero-width carriers for department ids, auth-by
    ''' and the role or user id.
    ''' </summary>
    Private Enum GridColumn
        AuthTypeDesc = 1
        RoleName
        DeptNames
        DeptIds
        AuthBy
        RoleId
    End Enum
    Private lShowSelf As Boolean
    Private lAcl As cWfSelfAcl
    Private strRole As String
    Private strUser As String
    Private lShowAll As Boolean

    Private Sub frmDgn_WfProp_Load(sender As System.Object, _
            e As System.EventArgs) Handles Me.Load
        On Error GoTo LErrHand

        ' These captions must be set before showData, because showAci writes them into each row's
        ' first column.
        strRole = LocalizeText(52990)
        strUser = LocalizeText(52991)

        Call loadGrid()
        Call showData()

LExit:
        Exit Sub
LErrHand:
        EchoError(Err.Number, Err.Description, "", True, 0)
        Resume LExit
    End Sub

    Private Sub loadGrid()
        With grd
            .ClearCols()
            .AddCol(LocalizeText(52989), 70, MyGrid.CESEnum_GridColEditStyle.Text, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(LocalizeText(25831), 120, MyGrid.CESEnum_GridColEditStyle.Text, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(LocalizeText(25832), 230, MyGrid.CESEnum_GridColEditStyle.Btn, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("deptIds", 0, MyGrid.CESEnum_GridColEditStyle.Text, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("authBy", 0, MyGrid.CESEnum_GridColEditStyle.Text, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("roleId", 0, MyGrid.CESEnum_GridColEditStyle.Text, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With
    End Sub

    ''' <summary>
    ''' Reads the fields seeded by ShowAndReturn; the grid is filled only when the self flag is set,
    ''' so an existing list stays off screen otherwise.
    ''' </summary>
    Private Sub showData()
        chkSelf.Checked = lShowSelf
        chkShowAll.Checked = lShowAll
        Call showSelfStatus()

        If lShowSelf Then
            Call showSelfAcls()
        End If
    End Sub

    Private Sub showSelfAcls()
        Dim cnt As Integer
        Dim i As Integer

        ' The row count is set once up front so showAci can address rows 0 to cnt-1 by index.
        cnt = lAcl.Count
        grd.RowCount = cnt

        For i = 0 To cnt - 1
            Call showAci(i, lAcl.Item(i))
        Next
    End Sub

    ''' <summary>
    ''' Role and user entries share the name and id columns. AuthBy picks whether RoleName/RoleId or
    ''' UserName/UserId go into them, and doOk splits them back by the same test.
    ''' </summary>
    Private Sub showAci(ByVal idx As Integer, ByVal lAci As CESType_WFSelfAci)
        ' User rows get a read-only department cell; role rows keep it editable through the popup.
        grd.CellReadonly(idx, GridColumn.DeptNames) = (lAci.AuthBy = CESDeclare.CESEnum_WfAuthBy.user)
        With grd
            .SetRow(idx, IIf(lAci.AuthBy = CESDeclare.CESEnum_WfAuthBy.role, strRole, strUser), _
                     IIf(lAci.AuthBy = CESDeclare.CESEnum_WfAuthBy.role, lAci.RoleName, lAci.UserName), _
                     IIf(lAci.DeptNames = "", LocalizeText(52977), lAci.DeptNames), _
                     lAci.DeptIds, _
                     lAci.AuthBy, _
                     IIf(lAci.AuthBy = CESDeclare.CESEnum_WfAuthBy.role, lAci.RoleId, lAci.UserId))
        End With
    End Sub

    ''' <summary>
    ''' The caller's values are overwritten only on OK; on any other result, showSelf, acl and
    ''' showAll keep what the caller passed.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef showSelf As Boolean, ByRef acl As cWfSelfAcl, ByRef showAll As Boolean) As DialogResult

        lShowSelf = showSelf
        lAcl = acl
        lShowAll = showAll

        ShowAndReturn = Me.ShowDialog()
        If ShowAndReturn = Windows.Forms.DialogResult.OK Then
            showSelf = lShowSelf
            acl = lAcl
            showAll = lShowAll
        End If
    End Function

    Private Sub ChkShowSelfStatus(sender As Object, e As EventArgs) Handles chkSelf.CheckedChanged
        Call showSelfStatus()
    End Sub

    ''' <summary>
    ''' Only the add and delete buttons follow the checkbox; the grid and its rows stay unchanged
    ''' when it is cleared.
    ''' </summary>
    Private Sub showSelfStatus()
        Dim blnSelf As Boolean

        blnSelf = chkSelf.Checked
        btnAddRole.Enabled = blnSelf
        btnAddUser.Enabled = blnSelf
        btnDelRole.Enabled = blnSelf
    End Sub

    ''' <summary>
    ''' Resets a row to no department limit: empty ids plus the placeholder caption that doOk treats
    ''' as no names.
    ''' </summary>
    Private Sub doClear(rowIdx As Integer, colIdx As Integer) Handles grd.popClear
        grd.Text(rowIdx, GridColumn.DeptIds) = ""
        grd.Text(rowIdx, GridColumn.DeptNames) = LocalizeText(52977)
    End Sub

    Private Sub doPopup(sender As Object, e As ControlLibrary.BtnPopupEventArgs) Handles grd.popup
        Dim selIds As String
        Dim blnOK As Boolean
        Dim strText As String
        Dim strValue As String
        Dim sArr() As String

        ' Rows whose hidden auth-by text is "1" get no department picker.
        If grd.Text(e.RowIndex, GridColumn.AuthBy) = "1" Then Exit Sub

        selIds = ""
        ' The current ids are passed in as the preselection; the result comes back in selIds as
        ' ids and names joined by "|".
        blnOK = SelectionDialogs.SelectDept( _
                        grd.Text(e.RowIndex, GridColumn.DeptIds), selIds, True, "", False, False, False, False)
        If blnOK Then
            strText = LocalizeText(52977)
            strValue = ""
            ' An empty selection leaves strValue empty and strText as the placeholder, the same
            ' state doClear produces.
            If selIds.Length > 0 Then
                sArr = Split(selIds, "|")
                strValue = sArr(0).ToString
                strText = sArr(1).ToString
            End If

            grd.Text(e.RowIndex, GridColumn.DeptIds) = strValue
            grd.Text(e.RowIndex, GridColumn.DeptNames) = strText
        End If

    End Sub

    Private Sub addRoles(sender As Object, e As EventArgs) Handles btnAddRole.Click
        Dim objRet As String = ""
        Dim iSel As String
        Dim usr As UserSimples

        ' The role ids already in the grid are handed to the role picker.
        iSel = checkExists()

        usr = Nothing
        If SelectionDialogs.SelectRole(objRet, usr, iSel) Then
            addList(objRet, usr, CESEnum_WfAuthBy.role)
        End If

    End Sub

    ''' <summary>
    ''' Appends one row per id in the comma list ss, with names looked up through rs. The duplicate
    ''' scan runs only when ab is user: for ids "3,7" with a user row for 7 already present, only 3
    ''' is added. Role ids are appended without that scan.
    ''' </summary>
    Private Sub addList(ss As String, rs As UserSimples, ab As Integer)
        Dim arrRole() As String
        Dim exist As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim max As Integer
        Dim newOne As CESType_WFSelfAci = Nothing

        arrRole = Split(ss, ",")
        max = UBound(arrRole)
        For i = 0 To max
            ' exist is True when the id should be added; the scan below sets it False on a match.
            exist = True

            If ab = CESEnum_WfAuthBy.user Then
                With grd
                    For j = 0 To grd.RowCount - 1
                        ' For user rows, the RoleId column holds the user id, so a match there on
                        ' a row with the same auth-by means that user is already listed.
                        If (.Text(j, GridColumn.AuthBy) = ab.ToString) And (.Text(j, GridColumn.RoleId) = arrRole(i)) Then
                            exist = False
                            Exit For
                        End If
                    Next
                End With
            End If

            If exist Then
                With grd
                    ' j takes the new last row's index before the count grows, so showAci writes
                    ' into the row just created.
                    j = .RowCount
                    .RowCount = .RowCount + 1
                End With

                newOne = New CESType_WFSelfAci()
                With newOne
                    .AuthBy = ab
                    .RoleId = IIf(ab = CESEnum_WfAuthBy.role, arrRole(i), 0)
                    .RoleName = IIf(ab = CESEnum_WfAuthBy.role, rs.GetName(arrRole(i), ab), "")

                    .UserId = IIf(ab <> CESEnum_WfAuthBy.role, arrRole(i), 0)
                    .UserName = IIf(ab <> CESEnum_WfAuthBy.role, rs.GetName(arrRole(i), ab), "")
                End With
                Call showAci(j, newOne)
            End If
        Next

    End Sub

    Private Function checkExists() As String
        Dim i As Integer
        Dim ss As String

        ' An empty grid returns an empty list, so the picker gets no ids.
        If grd.RowCount = 0 Then
            checkExists = ""
        Else
            ss = ""
            With grd
                For i = 0 To .RowCount - 1
                    ' Collects the role ids of the role rows as a comma-separated list for
                    ' SelectRole.
                    If .Text(i, GridColumn.AuthBy) = CStr(CInt(CESEnum_WfAuthBy.role)) Then AppItemToList(.Text(i, GridColumn.RoleId), ss, ",", False)
                Next
            End With
            checkExists = ss
        End If
    End Function

    Private Sub addUsers(sender As Object, e As EventArgs) Handles btnAddUser.Click
        Dim objRet As String = ""
        Dim usr As UserSimples

        usr = Nothing
        ' Unlike addRoles, no existing ids are passed here; duplicates are filtered afterwards in
        ' addList.
        If SelectionDialogs.SelectUser(objRet, usr, "", 0, "", True) Then
            addList(objRet, usr, CESEnum_WfAuthBy.user)
        End If
    End Sub

    Private Sub delAcl(sender As Object, e As EventArgs) Handles btnDelRole.Click
        Dim rw As DataGridViewRow

        ' Every selected row is removed, which may be more than the current row; the check only
        ' stops when the grid has no current row.
        If grd.CurrentRow Is Nothing Then Exit Sub

        For Each rw In grd.SelectedRows
            grd.Rows.Remove(rw)
        Next
    End Sub

    Private Sub doOk(sender As Object, e As EventArgs) Handles btnOk.Click
        ' An enabled self list must hold at least one entry; the dialog stays open and focus moves
        ' to the add-role button.
        If chkSelf.Checked AndAlso grd.RowCount = 0 Then
            EchoMsg(LocalizeText("R34639"), True)
            btnAddRole.Focus()
            Exit Sub
        End If

        ' The list is emptied before the rebuild, so the result holds exactly the current grid
        ' rows, or nothing when self is off.
        lAcl.Clear()
        lShowSelf = chkSelf.Checked
        lShowAll = chkShowAll.Checked

        If lShowSelf Then
            Dim i As Integer
            Dim newOne As CESType_WFSelfAci
            With grd
                For i = 0 To .RowCount - 1
                    newOne = New CESType_WFSelfAci()
                    newOne.AuthBy = CInt(.Text(i, GridColumn.AuthBy))
                    newOne.RoleId = IIf(newOne.AuthBy = CESDeclare.CESEnum_WfAuthBy.role, _
                                    .Text(i, GridColumn.RoleId), 0)
                    newOne.RoleName = IIf(newOne.AuthBy = CESDeclare.CESEnum_WfAuthBy.role, _
                                    .Text(i, GridColumn.RoleName), "")
                    newOne.UserId = IIf(newOne.AuthBy <> CESDeclare.CESEnum_WfAuthBy.role, _
                                    .Text(i, GridColumn.RoleId), 0)
                    newOne.UserName = IIf(newOne.AuthBy <> CESDeclare.CESEnum_WfAuthBy.role, _
                                    .Text(i, GridColumn.RoleName), "")
                    newOne.DeptIds = .Text(i, GridColumn.DeptIds)
                    ' A row with empty department ids gets DeptScope 0 and no names, which keeps
                    ' the placeholder caption out of the list; any ids give scope 1 with the shown
                    ' names.
                    newOne.DeptScope = IIf(newOne.DeptIds = "", 0, 1)
                    newOne.DeptNames = IIf(newOne.DeptIds = "", "", .Text(i, GridColumn.DeptNames))
                    lAcl.Add(newOne)
                Next
            End With
        End If

        ' Setting OK here is what makes ShowAndReturn copy the fields back to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

End Class
End Namespace
