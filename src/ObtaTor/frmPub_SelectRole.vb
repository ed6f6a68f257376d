' A role-picker dialog: the left grid lists roles still available, the right grid lists chosen
' roles, and a role-class tree narrows the left grid. ShowAndReturn seeds two comma-separated id
' lists (the chosen ids and the excluded ids) before the base dialog shows. The Load handler
' builds the tree, fetches every role once into allRole and splits the roles between the grids.
' Add and remove actions keep three things in step: the id string hasSelRoleIdList, the hasSelRole
' collection keyed by role id, and the rows of both grids. After the dialog closes, the id string
' and the collection are copied back to the caller.
Option Compare Text
Option Explicit On

Imports ESCore
Imports ControlLibrary

Namespace ObtaTor
''' <summary>
''' Each grid row holds name, id and path, read back as columns 1, 2 and 3 in the order the Load
''' handler adds them; the path holds class ids joined by dots, matched against tree node names.
''' </summary>
Public Class frmPub_SelectRole
    Inherits BaseDialogForm

    ''' <summary>
    ''' 不能选择的角色id列表
    ''' </summary>
    ''' <remarks></remarks>
    Private cantSelRoleIdList As String
    ''' <summary>
    ''' 已经选择的角色id列表
    ''' </summary>
    ''' <remarks></remarks>
    Private hasSelRoleIdList As String

    ''' <summary>
    ''' 已经选择的角色
    ''' </summary>
    ''' <remarks></remarks>
    Private hasSelRole As New UserSimples()

    ''' <summary>
    ''' 所有角色
    ''' </summary>
    ''' <remarks></remarks>
    Private allRole As New ESRoles()
    ''' <summary>
    ''' 显示并返回
    ''' </summary>
    ''' <param name="ids">已选ID，传递进来的角色id列表，返回型</param>
    ''' <param name="selRole">已选择的角色</param>
    ''' <param name="cantSelIds">不能选择的ID</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowAndReturn(Optional ByRef ids As String = "", Optional ByRef selRole As UserSimples = Nothing, Optional cantSelIds As String = "") As DialogResult
        ' Errors are skipped so the copy-back below still runs; the caller's ids and selRole
        ' receive the dialog's state whatever the result, including after Cancel, so callers
        ' should check the returned DialogResult before using them.
        On Error Resume Next
        Me.hasSelRoleIdList = ids
        Me.cantSelRoleIdList = cantSelIds

        ' Both fields must be set before this call, because the Load handler and LoadRoleList read
        ' them while the form opens.
        MyBase.ShowAndReturn()

        selRole = Me.hasSelRole
        ids = Me.hasSelRoleIdList

        Return Me.DialogResult

    End Function

#Region "窗体底部按钮"
    ''' <summary>
    ''' 取消按钮
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' 点击确认按钮 按钮对话框返回确定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Try
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub
#End Region

#Region "角色窗体顶部  次顶部按钮  双击表单"

    Private Sub btnRemoveAll_Click(sender As Object, e As EventArgs) Handles btnRemoveAll.Click
        Call RemoveAll()
    End Sub

    Private Sub btnRemoveOne_Click(sender As Object, e As EventArgs) Handles btnRemoveOne.Click
        Call RemoveSelect()
    End Sub

    Private Sub btnAddAll_Click(sender As Object, e As EventArgs) Handles btnAddAll.Click
        Call AddAll()
    End Sub
    Private Sub btnAddOne_Click(sender As Object, e As EventArgs) Handles btnAddOne.Click
        Call AddSelect()
    End Sub
#End Region


#Region "srcGrid拷贝到desGrid窗体表单函数    角色窗体顶部  次顶部按钮执行函数"

    ''' <summary>
    ''' Moves only the selected rows of srcGrid; nothing happens when the grid is empty, has no
    ''' current row or has no selection.
    ''' </summary>
    Private Sub MoveGridRow(ByVal srcGrid As MyGrid, ByVal desGrid As MyGrid)
        If (srcGrid.RowCount = 0) Then
            Exit Sub
        End If
        If srcGrid.CurrentRow Is Nothing Then Exit Sub
        Dim rCount As Integer
        rCount = srcGrid.Rows.GetRowCount(DataGridViewElementStates.Selected)
        If (rCount = 0) Then Exit Sub
        Dim srcRow As DataGridViewRow = Nothing
        Dim selRows As DataGridViewSelectedRowCollection = srcGrid.SelectedRows
        ' Taking the highest index first keeps the lower indexes pointing at rows still to be
        ' moved, even if the selection shrinks as rows leave the grid.
        For i As Integer = rCount - 1 To 0 Step -1 '从后遍历
            srcRow = selRows(i)
            ' The row is detached before it is added, since a DataGridView row can belong to only
            ' one grid at a time.
            srcGrid.Rows.Remove(srcRow)
            desGrid.Rows.Add(srcRow)
        Next
    End Sub
    ''' <summary>
    ''' 将所有行移动到目标位置
    ''' </summary>
    ''' <param name="srcGrid">源Grid</param>
    ''' <param name="desGrid">目标Grid</param>
    ''' <remarks></remarks>
    Private Sub MoveAllGridRow(ByVal srcGrid As MyGrid, ByVal desGrid As MyGrid)
        '移动所有Grid的行
        If (srcGrid.RowCount = 0) Then
            Exit Sub
        End If

        Dim srcRow As DataGridViewRow = Nothing
        ' Always taking row 0 drains the grid however the indexes shift after each removal.
        While srcGrid.RowCount > 0
            srcRow = srcGrid.Rows(0)
            srcGrid.Rows.Remove(srcRow)
            desGrid.Rows.Add(srcRow)
        End While

    End Sub
#End Region

#Region "私有函数"


    ''' <summary>
    ''' 将单个角色放置到角色窗体的具体指定位置
    ''' </summary>
    ''' <param name="role">角色列表</param>
    ''' <param name="grid">现实角色的窗体表单</param>
    ''' <remarks></remarks>
    Private Sub AddIntoRoleGrid(ByVal role As ESRole, ByVal grid As MyGrid)
        ' The old count is the index of the new last row: with 3 rows the role goes into row 3 and
        ' the count becomes 4.
        Dim i As Integer = grid.RowCount

        grid.RowCount += 1
        grid.SetRow(i, role.Name, role.Id, role.Path)
    End Sub

    ''' <summary>
    ''' 判断tarString 是否在separator分割字符串scrString中存在
    ''' </summary>
    ''' <param name="tarString"></param>
    ''' <param name="srcString"></param>
    ''' <param name="separator"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function IsInList(ByVal tarString As String, ByVal srcString As String, Optional ByVal separator As String = ",") As Boolean
        ' Wrapping both strings in the separator forces whole-item matches: tarString "3" in
        ' "13,3" checks ",13,3," for ",3," and is found, while in "13,30" it is not. Option
        ' Compare Text makes the match case-insensitive.
        If InStr(1, separator & srcString & separator, separator & tarString & separator) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

#Region "窗体事件函数"

    ''' <summary>
    ''' 将选中角色添加到已选择中
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddSelect()
        Try
            If grdLeft.RowCount = 0 Then
                Exit Sub
            End If

            ' The id string and hasSelRole are updated before rows move, since MoveGridRow only
            ' shifts rows and records nothing.
            For Each selRow As DataGridViewRow In grdLeft.SelectedRows
                Call PubFunc.AppItemToList(grdLeft.Text(selRow.Index, 2), hasSelRoleIdList, ",", False)

                ' The id column is parsed with CInt; a non-numeric id raises an error that the
                ' Catch reports through ErrorControl.EchoError, and the rows are then not moved.
                Dim nRoleID As Integer = CInt(grdLeft.Text(selRow.Index, 2))
                Dim strRoleName As String = grdLeft.Text(selRow.Index, 1)

                ' The key check keeps a role from being added twice when its id is already in the
                ' collection.
                If Not hasSelRole.ContainsKey(nRoleID) Then
                    hasSelRole.Add(nRoleID, New UserSimple(nRoleID, strRoleName), 0)
                End If
            Next

            Call MoveGridRow(grdLeft, grdRight)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub
    ''' <summary>
    ''' 角色列表右边已经选择的角色列表恢复原样
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RemoveSelect()
        Try
            If grdRight.RowCount = 0 Then
                Exit Sub
            End If
            For Each selRow As DataGridViewRow In grdRight.SelectedRows
                Call PubFunc.RemoveItemFromList(grdRight.Text(selRow.Index, 2), hasSelRoleIdList, ",") '移出已选择角色
                Dim nRoleID As Integer = CInt(grdRight.Text(selRow.Index, 2))
                Dim strRoleName As String = grdRight.Text(selRow.Index, 1)
                If hasSelRole.ContainsKey(nRoleID) Then
                    hasSelRole.Remove(nRoleID)
                End If
            Next

            ' With the tree shown, the left grid holds only roles of the current class, so a
            ' released role outside that class is dropped from the right grid rather than moved;
            ' at the root node "0" every role goes back. LoadRoleList lists it again when its
            ' class is picked, because its id is no longer in hasSelRoleIdList.
            If RoleTree.Visible = True Then
                For Each selRow As DataGridViewRow In grdRight.SelectedRows
                    If Not IsInList(RoleTree.CurrentNode.Name, grdRight.Text(selRow.Index, 3), ".") Then
                        If (RoleTree.CurrentNode.Name <> "0") Then
                            grdRight.Rows.Remove(selRow)
                        End If

                    End If
                Next

            End If
            ' Rows still selected in the right grid after the filtering above move back to the
            ' left grid.
            Call MoveGridRow(grdRight, grdLeft)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub AddAll()
        Try
            ' Every left-grid row is recorded, selected or not; roles hidden by the tree filter
            ' are not in the grid and so are not added.
            For i As Integer = 0 To grdLeft.RowCount - 1
                Call PubFunc.AppItemToList(grdLeft.Text(i, 2), hasSelRoleIdList, ",", False)

                Dim nRoleID As Integer = CInt(grdLeft.Text(i, 2))
                Dim strRoleName As String = grdLeft.Text(i, 1)

                If Not hasSelRole.ContainsKey(nRoleID) Then
                    hasSelRole.Add(nRoleID, New UserSimple(nRoleID, strRoleName), 0)
                End If
            Next

            Call MoveAllGridRow(grdLeft, grdRight)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub RemoveAll()
        Try
            Dim CanMoveToLeftGrid As Boolean = False
            ' Rows are always taken from index 0 until the right grid is empty, and each is
            ' released from both the id string and hasSelRole before it moves.
            While grdRight.RowCount > 0

                Call PubFunc.RemoveItemFromList(grdRight.Text(0, 2), hasSelRoleIdList, ",") '移出已选择角色

                Dim nRoleID As Integer = CInt(grdRight.Text(0, 2))
                Dim strRoleName As String = grdRight.Text(0, 1)
                If hasSelRole.ContainsKey(nRoleID) Then
                    hasSelRole.Remove(nRoleID)
                End If

                ' Example: with class node "4" selected, a path "1.4.7" contains "4" and the row
                ' returns to the left grid, while a path "1.5" does not and the row is discarded;
                ' with the root "0" or no tree, every row returns.
                If RoleTree.Visible = True Then
                    If Not IsInList(RoleTree.CurrentNode.Name, grdRight.Text(0, 3), ".") Then
                        If (RoleTree.CurrentNode.Name <> "0") Then
                            CanMoveToLeftGrid = False
                        Else
                            CanMoveToLeftGrid = True
                        End If
                    Else
                        CanMoveToLeftGrid = True
                    End If
                Else
                    CanMoveToLeftGrid = True
                End If
                Dim srcRow As DataGridViewRow = Nothing
                srcRow = grdRight.Rows(0)
                grdRight.Rows.Remove(srcRow)
                If CanMoveToLeftGrid Then
                    grdLeft.Rows.Add(srcRow)
                End If
            End While
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' 角色窗体
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmPub_SelectRole_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Try
            ' The tree is built before the grids are filled; when there are no role classes it is
            ' hidden and the form is narrowed.
            Call InitFromBizRun()
            '=============================================================================================================
            '设置已选择和未选择列标题
            '=============================================================================================================
            With Me.grdLeft
                ' Only the name column has width; the id and path columns are zero wide yet are
                ' still read as columns 2 and 3.
                .AddCol(DpiScaler.LocalizeText(CStr(26901)), 150, MyGrid.CESEnum_GridColEditStyle.esgEdtNone, MyGrid.CESEnum_GridColDataType.esgDateNone,
                  DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("roleId", 0, MyGrid.CESEnum_GridColEditStyle.esgEdtNone, MyGrid.CESEnum_GridColDataType.esgDateNone,
                  DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("Path", 0, MyGrid.CESEnum_GridColEditStyle.esgEdtNone, MyGrid.CESEnum_GridColDataType.esgDateNone,
                  DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            End With

            With Me.grdRight
                .AddCol(DpiScaler.LocalizeText(CStr(26902)), 150, MyGrid.CESEnum_GridColEditStyle.esgEdtNone, MyGrid.CESEnum_GridColDataType.esgDateNone,
                  DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("roleId", 0, MyGrid.CESEnum_GridColEditStyle.esgEdtNone, MyGrid.CESEnum_GridColDataType.esgDateNone,
                  DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("Path", 0, MyGrid.CESEnum_GridColEditStyle.esgEdtNone, MyGrid.CESEnum_GridColDataType.esgDateNone,
                  DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            End With
            ' allRole is kept for LoadRoleList, which re-filters it on each tree selection instead
            ' of querying again.
            allRole = DeptQuery.GetAllRole(False, "", False)
            Dim count As Integer = allRole.Count
            For i As Integer = 0 To count - 1
                Dim item As ESRole = allRole.Item(i)
                ' Excluded ids appear in neither grid; preselected ids go to the right grid and
                ' also seed hasSelRole, so the returned collection matches the returned id string.
                If Not (IsInList(item.Id, Me.cantSelRoleIdList, ",")) Then
                    If IsInList(item.Id, Me.hasSelRoleIdList, ",") Then
                        AddIntoRoleGrid(item, Me.grdRight)
                        If Not hasSelRole.ContainsKey(CInt(item.Id)) Then
                            hasSelRole.Add(CInt(item.Id), New UserSimple(CInt(item.Id), item.Name), 0)
                        End If
                    Else
                        AddIntoRoleGrid(item, Me.grdLeft)
                    End If
                End If
            Next
            ' The search box is bound to the left grid, so searching works over the roles still
            ' available.
            Me.SearchBox.HideResult()
            Me.SearchBox.Grid = Me.grdLeft
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 双击将当前已选择角色列表中的角色双击添加到选中列表中
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdLeft_DoubleClick1(sender As Object, e As EventArgs) Handles grdLeft.DoubleClick
        ' Double-clicking either grid does the same as its single-move button.
        Call AddSelect()
    End Sub
    ''' <summary>
    ''' 双击选择角色表格
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grdRight_DoubleClick1(sender As Object, e As EventArgs) Handles grdRight.DoubleClick
        Call RemoveSelect()
    End Sub

#Region "多级菜单私有函数"
    ''' <summary>
    ''' 角色类型窗体树设置
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitFromBizRun()
        Dim i As Integer
        Try
            ' The root node has key 0; LoadRoleList treats node name 0 as showing roles of every
            ' class.
            Call RoleTree.AddNode(0, DpiScaler.LocalizeText(CStr(50003)), "", "folder", "", False, False, False, Nothing, -1)
            Dim roleClasses As New ESRoleClasses()
            roleClasses = DeptQuery.GetAllRoleClass()
            ' With no classes the root is not selected here, so the left grid keeps the rows
            ' placed by the Load handler.
            If roleClasses.Count = 0 Then
                '没有角色类型
                Call SetTreeNodelessStatus()
                Exit Sub
            End If

            For i = 0 To roleClasses.Count - 1
                Dim roleClass = roleClasses(i)
                ' Each class is attached under its SuperId, so class nodes nest as the role-class
                ' hierarchy does.
                Call RoleTree.AddNode(roleClass.Id, roleClass.Name, roleClass.SuperId, "folder", "", False, False, False, Nothing, -1)
            Next
            '选中根节点
            Dim root As TreeNode = RoleTree.GetNode(0)
            ' Setting the selected node raises AfterSelect, which runs LoadRoleList for the root.
            RoleTree.SelectedNode = root
        Catch ex As System.Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub


    ''' <summary>
    ''' 角色类型窗体树形菜单
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetTreeNodelessStatus()
        RoleTree.Visible = False
        MainSplitter.Panel1Collapsed = True
        ' The form shrinks by the tree's width plus its left offset, so the collapsed panel leaves
        ' no empty strip.
        Me.Width = Me.Width - RoleTree.Width - RoleTree.Left
        MainSplitter.IsSplitterFixed = True
    End Sub


    ''' <summary>
    ''' 左侧生成树  当前角色列表
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tv_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles RoleTree.AfterSelect
        Call LoadRoleList()
    End Sub

    ''' <summary>
    ''' 功能说明：根据当前选择节点，进行更新未选择角色列表内容
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadRoleList()
        Try
            ' The left grid is rebuilt from allRole each time, so which roles appear depends on
            ' the id lists, not on what the grid held before.
            Me.grdLeft.Rows.Clear()
            Dim nodSelected As TreeNode = RoleTree.SelectedNode
            Dim roleInfo As ESRole
            For i As Integer = 0 To Me.allRole.Count - 1
                roleInfo = Me.allRole.Item(i)
                With roleInfo
                    ' A role is listed when it is not excluded, is not already chosen, and either
                    ' its dotted path contains the selected class id or the root is selected; And
                    ' and Or here evaluate every operand.
                    If Not IsInList(.Id, cantSelRoleIdList, ",") _
                                And (IsInList(nodSelected.Name, .Path, ".") Or (nodSelected.Name = 0)) _
                                And Not IsInList(.Id, Me.hasSelRoleIdList, ",") Then
                        AddIntoRoleGrid(roleInfo, Me.grdLeft)
                    End If
                End With
            Next


        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try

    End Sub
#End Region

End Class
End Namespace
