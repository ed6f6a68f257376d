' Lets the user pick one user or several from a department tree and a user grid. ShowAndReturn
' stores the caller's preselected ids and options, then shows the form. The Load handler builds
' the tree, fetches users, rebuilds the selected set from those ids and binds the grid. Picking a
' tree node filters the grid and marks the selected rows again. The click handlers keep mUsers,
' strUserIds and the text box in step, and OK returns them only when a name is shown. Option
' Compare Text makes the string comparisons here ignore case.
Option Compare Text

Namespace ObtaTor
Public Class FrmPub_SelectUser
    Inherits BaseDialogForm
    Private Enum UserColumn
        UserName = 1     '用户名称
        UserLogin = 2    '用户账号
        DeptName = 3     '所属部门
        UserId = 4      '系统用户编号
        DeptId = 5  '部门编号
        Path = 6
        OrdNum = 7   '排序号
    End Enum
    ''' <summary>
    ''' Comma-separated user ids: first the caller's preselection, then replaced by mUsers.UserIds
    ''' on every SetUserName, and returned to the caller on OK.
    ''' </summary>
    Dim strUserIds As String
    Dim mRootDeptId As String
    Dim mSameRoleUId As String
    Dim mExceptUsers As String
    ''' <summary>
    ''' Selected users keyed by user id text; it is created anew in ShowSelectUser during Load.
    ''' </summary>
    Dim mUsers As UserSimples
    ''' <summary>
    ''' Decides which grid handler acts: CellContentClick (check boxes) when True, CellClick (a
    ''' single row) when False.
    ''' </summary>
    Dim mMultiSelect As Boolean
    ' 显示用户名并刷新
    Private Sub SetUserName()
        ' Called after every change to mUsers so that the text box, which btnOk_Click checks, and
        ' strUserIds match the set.
        txtUsers.Text = mUsers.UserNames
        strUserIds = mUsers.UserIds
    End Sub

    ''' <summary>
    ''' Applies the header check state to each of the grid's RowCount rows: it adds users not yet in
    ''' the set when checked and removes them when unchecked, so repeated clicks make no duplicate
    ''' keys.
    ''' </summary>
    Private Sub grdUser_CheckBoxHeaderClicked(sender As Object, args As ControlLibrary.DataGridViewCheckBoxHeaderEventArgs) Handles grdUser.CheckBoxHeaderClicked
        Try
            If grdUser.RowCount = 0 Then
                Exit Sub
            End If
            Dim i As Integer
            Dim strUserId As String
            Dim strUserName As String
            Dim strUserLogin As String
            Dim strDeptName As String
            Dim strOrder As String

            For i = 0 To grdUser.RowCount - 1
                strUserId = grdUser.Text(i, CInt(UserColumn.UserId))
                strUserName = grdUser.Text(i, CInt(UserColumn.UserName))
                strDeptName = grdUser.Text(i, CInt(UserColumn.DeptName))
                strUserLogin = grdUser.Text(i, CInt(UserColumn.UserLogin))
                strOrder = grdUser.Text(i, CInt(UserColumn.DeptId))
                If args.CheckState = True Then
                    If Not mUsers.ContainsKey(strUserId) Then
                        ' CInt fails on non-numeric id or DeptId text; the Catch below reports the
                        ' error, and rows handled before it stay changed.
                        Call mUsers.Add(strUserId, New UserSimple(CInt(strUserId), strUserName, strUserLogin, CInt(strOrder), strDeptName), 0)
                    End If
                Else
                    If mUsers.Count > 0 AndAlso mUsers.ContainsKey(strUserId) Then
                        Call mUsers.Remove(strUserId)
                    End If
                End If
            Next
            SetUserName()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' mUsers is still Nothing if Load failed before ShowSelectUser; resuming lets Cancel still
        ' close the form.
        On Error Resume Next
        strUserIds = ""
        mUsers.Clear()
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' With no names shown the form closes without OK, so ShowAndReturn leaves ids and users
        ' untouched.
        If Not txtUsers.Text = "" Then
            DialogResult = DialogResult.OK
        End If
        Close()
    End Sub

    Private Sub grdUser_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdUser.CellContentClick
        Try
            If mMultiSelect = False Then
                Exit Sub
            End If
            ' A negative row index means the header was clicked; the header has its own handler
            ' above.
            If e.RowIndex < 0 Then
                Exit Sub
            End If
            Dim strUserId As String
            Dim strUserName As String
            Dim strUserLogin As String
            Dim strOrder As String
            Dim strDeptName As String
            Dim strSummary As String
            strUserId = grdUser.Text(e.RowIndex, CInt(UserColumn.UserId))
            strUserName = grdUser.Text(e.RowIndex, CInt(UserColumn.UserName))
            strDeptName = grdUser.Text(e.RowIndex, CInt(UserColumn.DeptName))
            strUserLogin = grdUser.Text(e.RowIndex, CInt(UserColumn.UserLogin))
            strOrder = grdUser.Text(e.RowIndex, CInt(UserColumn.DeptId))

            strSummary = strUserId & "|" & strUserName & "|" & strDeptName & "|" & strUserLogin & "|" & strOrder
            ' The row's check state is read after the click, so checked means add and unchecked
            ' means remove.
            If grdUser.Checked(e.RowIndex) Then
                If Not mUsers.ContainsKey(strUserId) Then
                    Call mUsers.Add(strUserId, New UserSimple(CInt(strUserId), strUserName, strUserLogin, CInt(strOrder), strDeptName), 0)
                End If
            Else
                If mUsers.Count = 0 Then
                    Exit Sub
                End If
                If mUsers.ContainsKey(strUserId) Then
                    Call mUsers.Remove(strUserId)
                End If
            End If
            SetUserName()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub
    ''' <summary>
    ''' In single-select mode any click on a row replaces the whole selection with that row's user.
    ''' </summary>
    Private Sub grdUser_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdUser.CellClick
        If mMultiSelect = True Then
            Exit Sub
        End If
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        Dim strUserId As String = grdUser.Text(e.RowIndex, CInt(UserColumn.UserId))
        Dim strUserName As String = grdUser.Text(e.RowIndex, CInt(UserColumn.UserName))
        Dim strDeptName As String = grdUser.Text(e.RowIndex, CInt(UserColumn.DeptName))
        Dim strUserLogin As String = grdUser.Text(e.RowIndex, CInt(UserColumn.UserLogin))
        Dim strOrder As String = grdUser.Text(e.RowIndex, CInt(UserColumn.DeptId))
        ' Clearing before adding keeps at most one user in the set.
        mUsers.Clear()
        Call mUsers.Add(strUserId, New UserSimple(CInt(strUserId), strUserName, strUserLogin, CInt(strOrder), strDeptName), 0)
        SetUserName()
    End Sub
    ''' <summary>
    ''' Rebuilds mUsers from the recordset rows whose field 3 matches one of the preselected ids;
    ''' fields 0 to 4 map to name, login, department, id and the order value.
    ''' </summary>
    Private Sub ShowSelectUser(ByVal rs As CLDBCommon.IESRecordset)
        Dim strSelectUserIds() As String = Nothing
        Dim strUserId As String
        Dim strUserName As String
        Dim strUserLogin As String
        Dim strDeptName As String
        Dim strOrder As String
        ' The set is replaced even when the early exit below follows, so an empty preselection
        ' leaves mUsers empty but not Nothing.
        mUsers = New UserSimples

        Dim intUserIdColIndex As Integer
        ' The index is set only here, but the exit below ensures it is 3 whenever the loop runs.
        If Not strUserIds = "" Then
            intUserIdColIndex = 3
            strSelectUserIds = Split(strUserIds, ",", , CompareMethod.Text)
        End If
        If strSelectUserIds Is Nothing Then
            Exit Sub
        End If

        Dim i As Integer   '行号
        Dim j As Integer    '列号
        For i = 0 To rs.rowCount - 1
            For j = 0 To strSelectUserIds.Length - 1
                ' Example: strUserIds "12,40" splits into {"12","40"}, and a row whose field 3 is
                ' "40" gets added.
                If rs.fields(intUserIdColIndex) = strSelectUserIds(j) Then
                    '添加到已选用户集合中
                    strUserId = CStr(rs.fields(3))
                    strUserName = CStr(rs.fields(0))
                    strDeptName = CStr(rs.fields(2))
                    strUserLogin = CStr(rs.fields(1))
                    strOrder = CStr(rs.fields(4))
                    mUsers.Add(strUserId, New UserSimple(CInt(strUserId), strUserName, strUserLogin, CInt(strOrder), strDeptName), 0)
                End If
            Next
            rs.MoveNext()
        Next
        ' Rewinds the recordset, which the loop advanced, so that BindGridData in Load reads it
        ' from the first row.
        rs.MoveFirst()
        SetUserName()
    End Sub
    '选择主目录中的用户，刷新用户
    Private Sub tvDept_AfterSelect(sender As Object, args As TreeViewEventArgs) Handles tvDept.AfterSelect
        Try
            ' Shows only the rows whose path starts with the node's name; a quote in the name is
            ' doubled so it stays inside the filter literal.
            grdUser.SetFilter("path like '" & Replace(args.Node.Name, "'", "''") & "%'")
            ' strUserIds holds the current selection, so the check marks or the selected row are
            ' applied again after each filter change.
            If Len(strUserIds) > 0 Then
                Dim strUserId As String = ""
                Dim strOrder As String = ""
                Dim items() As String = Split(strUserIds, ",")
                Dim i As Integer
                Dim intRowIndex As Integer = 0
                For i = 0 To UBound(items)
                    ' A negative index means the id is not among the rows the filter shows.
                    intRowIndex = grdUser.FindRow(CInt(UserColumn.UserId), items(i), 0)
                    If intRowIndex >= 0 Then
                        If mMultiSelect = True Then
                            grdUser.Checked(intRowIndex) = True
                        Else
                            grdUser.SelectedRow(intRowIndex)
                        End If
                    Else
                        ' In single-select mode a selected user outside the filter clears the
                        ' grid's selection.
                        If mMultiSelect = False Then
                            grdUser.ClearSelection()
                        End If
                    End If
                Next
            End If
            grdUser.AutoResizeColumns()

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the tree first, then the user query, then ShowSelectUser (which rewinds
    ''' the recordset), then binding, and last the node selection that fires the filter.
    ''' </summary>
    Private Sub FrmPub_SelectUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim rs As CLDBCommon.IESRecordset
            Dim objUser As ESUserRepo
            Dim i As Integer
            '取所有部门
            Dim objDepts As ESDepts = New ESDepts
            objDepts = DeptQuery.GetDeptList(mRootDeptId)
            For i = 0 To objDepts.Count - 1
                Dim objDept As ESDept = objDepts.Item(i)
                ' The commas around both strings make only whole ids match: ",13," does not
                ' contain ",3,".
                If objDept.SuperId = 0 Or InStr(1, "," & mRootDeptId & ",", "," & objDept.Id & ",", CompareMethod.Text) > 0 Then
                    tvDept.AddNode(objDept.Path, objDept.Name, "", "", "", False, False, False, Nothing, -1)
                Else
                    '注意：对子部门的路径处理
                    tvDept.AddNode(objDept.Path, objDept.Name, objDepts.Item(objDept.SuperNo).Path, "", "", False, False, False, Nothing, -1)
                End If
                objDept = Nothing
            Next
            objUser = New ESUserRepo
            objUser.Connect(SessionContext.ConnState, "", "")
            ' sameRoleUid must be numeric text; the default empty string is passed as 0.
            rs = objUser.GetUserLists(If(mSameRoleUId = "", 0, CInt(mSameRoleUId)), mRootDeptId, mExceptUsers, False, False)
            If rs Is Nothing Then
                ' Turns the repository's failure into an exception, so the Catch below reports it.
                Call Err.Raise(objUser.ErrNumber, , objUser.ErrDescription)
            End If
            Call ShowSelectUser(rs)
            grdUser.FilteringEnabled = True
            grdUser.ChkMultiSelect = mMultiSelect
            Call ShowData.BindGridData(grdUser, rs, "2,4,5,6,7", "", SortOrder.None)

            ' Setting SelectedNode raises AfterSelect, which applies the first filter and the
            ' selection marks.
            If tvDept.Nodes.Count > 0 Then
                tvDept.SelectedNode = tvDept.Nodes(0)
                tvDept.SelectedNode.Expand()
            End If
            SearchBox.Grid = grdUser
            SearchBox.HideResult()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' ids and users are ByRef and are written only when the dialog ends with OK; otherwise the
    ''' caller's values stay as passed.
    ''' </summary>
    Public Overloads Function ShowAndReturn(Optional ByRef ids As String = "", _
                                     Optional ByRef users As UserSimples = Nothing, _
                                     Optional ByVal rootDeptId As String = "", _
                                     Optional ByVal sameRoleUid As String = "", _
                                     Optional ByVal exceptUsers As String = "", _
                                     Optional ByVal multiSelect As Boolean = True) As DialogResult
        strUserIds = ids
        mRootDeptId = rootDeptId
        mSameRoleUId = sameRoleUid
        mExceptUsers = exceptUsers
        mMultiSelect = multiSelect
        MyBase.ShowAndReturn()
        ' DialogResult is read after the base call returns and reflects how the form was closed.
        Select Case Me.DialogResult
            Case DialogResult.OK
                ids = strUserIds
                users = mUsers
        End Select
        Return Me.DialogResult
    End Function


    Private Sub FrmPub_SelectUser_DoubleClick(sender As Object, e As EventArgs) Handles grdUser.DoubleClick
        If Me.mMultiSelect = False Then
            ' CellClick uses only the row index, so the column value here has no effect; the
            ' selection is made before OK is pressed.
            Me.grdUser_CellClick(Nothing, New System.Windows.Forms.DataGridViewCellEventArgs(1, grdUser.CurrentRowIndex))
            btnOk_Click(Nothing, Nothing)
        End If
    End Sub
End Class
End Namespace
