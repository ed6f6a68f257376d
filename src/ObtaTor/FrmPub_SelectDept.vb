' A modal dialog that lets the user pick departments from a checkbox tree and hands the choice
' back to the caller. ShowAndReturn stores the options and shows the form, and Form_Load then
' builds the tree from the department list and pre-checks the ids it was given. On OK,
' OkButton_Click walks the tree through GetAllCheckedNodes and joins ids, names, full names,
' numbers and a path with "|" into myDeptSel. ShowAndReturn copies that value to depts only when
' the result is OK. Option Compare Text makes string comparisons, such as the SuperNo checks,
' case-insensitive.
Option Compare Text

Namespace ObtaTor
Public Class FrmPub_SelectDept
#Region "自定义变量"
    ' 私有成员
    Private myMultiSelect As Boolean '是否可以多选
    Private myIds As String '已选中的部门id
    Private myDepts As ESDepts
    Private myIsOuter As Boolean

    '选择部门的时候是否选择所有子节点
    Private myRelaSub As Boolean = False
    Private myOnlyOrg As Boolean
    Private myRootId As String

    'out 变量
    Private myDeptSel As String
    Private mystr As String
    Private myAllDepts As Boolean

    Private strPs As String '所选部门的路径
    Private strPartNo As String
    Private strPage As String
#End Region

    ''' <summary>
    ''' 选择部门，depts 返回选中的信息：id|名称|全称|编号|路径
    ''' </summary>
    ''' <param name="ids">已选中的部门id（逗号分隔）</param>
    ''' <param name="multi">是否多选</param>
    ''' <param name="rootId">根部门id</param>
    ''' <param name="allDepts">是否显示全部部门，为False时部门管理员只能选择其负责的部门</param>
    ''' <param name="isOuter">返回所选部门是否外部部门</param>
    ''' <param name="relaSub">勾选父节点时是否自动勾选所有子节点</param>
    ''' <param name="onlyOrg">是否只选择事业部</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowAndReturn(ByRef ids As String, ByRef depts As String, _
                       Optional ByVal multi As Boolean = True, _
                        Optional rootId As String = "", Optional allDepts As Boolean = False, _
                        Optional ByRef isOuter As Boolean = False, Optional relaSub As Boolean = False, Optional onlyOrg As Boolean = False) As DialogResult
        Me.myMultiSelect = multi
        Me.myOnlyOrg = onlyOrg
        ' The checkbox is disabled in single-select mode, but its Checked value, taken from
        ' relaSub in Form_Load, still controls cascading.
        Me.CheckDescendant.Enabled = Me.myMultiSelect

        Me.myIds = ids
        Me.myRootId = rootId
        Me.myAllDepts = allDepts
        Me.myRelaSub = relaSub

        ' For a department admin who is not an administrator, the caller's rootId is replaced by
        ' the charge department unless allDepts is True.
        If SessionContext.User IsNot Nothing AndAlso SessionContext.User.IsDeptAdmin And Not SessionContext.User.IsAdministrator And Not myAllDepts Then
            Me.myRootId = SessionContext.ConnState.loginInfo.chargeDeptId
        End If

        Me.ShowDialog()

        ' On Cancel, depts and isOuter keep their incoming values, and ids is never written back.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            depts = Me.myDeptSel
            isOuter = myIsOuter
        End If
        Return Me.DialogResult
    End Function

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim nodeIsExist As Boolean = False
            Dim i As Integer
            Dim n As String

            '装载部门
            Me.myDepts = DeptQuery.GetDeptList(Me.myRootId, -1)

            Me.CheckDescendant.Checked = Me.myRelaSub '勾选父节点时，自动勾选所有子节点
            Me.DeptTree.CheckBoxes = True

            Me.DeptTree.MultiSelect = Me.myMultiSelect
            ' Nodes are added in list order, so a department nests under its parent only if the
            ' parent node was already added; otherwise it becomes a root node.
            For i = 0 To Me.myDepts.Count - 1
                Dim myDeptItem = Me.myDepts.Item(i)
                ' With onlyOrg set, non-org departments get no node at all.
                If Me.myOnlyOrg And Not myDeptItem.IsOrg Then
                    Continue For
                End If

                If myDeptItem.SuperNo = "" Then
                    nodeIsExist = False
                Else
                    n = myDeptItem.SuperNo

                    If Me.myOnlyOrg Then
                        Dim isSeekOrgFn As Boolean = False
                        '找到上一事业部
                        Do
                            isSeekOrgFn = False
                            For Each listItemOrg In Me.myDepts
                                If listItemOrg.No = n Then
                                    isSeekOrgFn = True
                                    If listItemOrg.IsOrg Then
                                        n = listItemOrg.No
                                        Exit Do
                                    Else
                                        n = listItemOrg.SuperNo
                                        Exit For
                                    End If
                                End If
                            Next
                            If Not isSeekOrgFn Then
                                Exit Do
                            End If
                        Loop
                        ' This rewrites SuperNo on the item inside myDepts itself, not on a copy
                        ' local to the tree.
                        myDeptItem.SuperNo = n
                    End If

                    nodeIsExist = Me.DeptTree.GetNode(myDeptItem.SuperNo) IsNot Nothing
                End If
                If Not nodeIsExist Then
                    Me.DeptTree.AddNode(myDeptItem.No, myDeptItem.Name, "", "", "", False, False, False, -1)
                Else
                    Me.DeptTree.AddNode(myDeptItem.No, myDeptItem.Name, myDeptItem.SuperNo, "", "", False, False, False, -1)
                End If

                ' Pre-checks nodes whose id appears in the comma-separated list passed as ids.
                If StrInStr(CStr(myDeptItem.Id), myIds) Then Me.DeptTree.GetNode(myDeptItem.No).Checked = True
            Next
            If Me.DeptTree.Nodes.Count > 0 Then Me.DeptTree.Nodes(0).Expand()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 判断字符串是否在另一个字符串中出现过
    ''' </summary>
    ''' <param name="str"></param>
    ''' <param name="strOfFind"></param>
    ''' <param name="separateChar"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function StrInStr(ByVal str As String, ByVal strOfFind As String, Optional ByVal separateChar As String = ",") As Boolean

        ' Wrapping both strings in separators matches whole items only, so "1" finds ",1," in
        ' ",3,1," but not in ",12,".
        If InStr(1, separateChar & strOfFind & separateChar, separateChar & str & separateChar, vbTextCompare) > 0 Then
            StrInStr = True
        Else
            StrInStr = False
        End If
    End Function

    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Try
            Dim i As Integer

            ' The accumulators are cleared on every press, because a rejected single-select
            ' attempt leaves the form open for another try.
            Me.myDeptSel = ""
            Me.mystr = "" 'Name
            Me.myIds = ""
            Me.strPage = ""
            Me.strPartNo = ""
            i = 0

            For Each n As TreeNode In Me.DeptTree.Nodes
                GetAllCheckedNodes(n, i)
            Next
            If i > 0 Then
                ' Each appended value starts with a comma, and Mid(…, 2) drops the leading one.
                Me.mystr = Mid(Me.mystr, 2)
                Me.myIds = Mid(Me.myIds, 2)
                Me.strPage = Mid(Me.strPage, 2)
                Me.strPartNo = Mid(Me.strPartNo, 2)
            End If

            If i <> 0 Then
                ' In single-select mode with more than one checked node, a message is shown and
                ' the dialog stays open with no result set.
                If i > 1 And Me.myMultiSelect = False Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R51306", "只能选择一个节点。"))
                    Exit Sub
                End If
            End If


            ' When nothing is checked, myDeptSel stays empty but the dialog still closes with OK.
            If i > 0 Then Me.myDeptSel = Me.myIds & "|" & Me.mystr & "|" & Me.strPage & "|" & Me.strPartNo & "|" & Me.strPs

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub


    Private Sub GetAllCheckedNodes(ByRef PNode As TreeNode, ByRef Count As Integer)
        Dim n As TreeNode

        ' Visits nodes pre-order and depth-first. strPs and myIsOuter are overwritten at each
        ' checked node, so they end up holding the values of the last checked node visited.
        If PNode.Checked Then
            Me.myIds &= "," & CStr(myDepts.Item(PNode.Name).Id)
            Me.strPartNo = Me.strPartNo & "," & myDepts.Item(PNode.Name).No
            Me.mystr = Me.mystr & "," & PNode.Text
            Me.strPage = Me.strPage & "," & myDepts.Item(PNode.Name).FullName
            Me.strPs = myDepts.Item(PNode.Name).Path

            Me.myIsOuter = myDepts.Item(myDepts.Item(PNode.Name).No).IsOuter
            Count += 1
        End If

        For Each n In PNode.Nodes
            GetAllCheckedNodes(n, Count)
        Next
    End Sub

    ''' <summary>
    ''' 选择节点的时候同时选择所有子节点
    ''' </summary>
    ''' <param name="PNode"></param>
    ''' <remarks></remarks>
    Private Sub LoadChildNodeChecked(ByRef PNode As TreeNode)
        ' Copies the parent's state to every descendant, so unchecking clears the whole subtree as
        ' well.
        For Each n As TreeNode In PNode.Nodes
            n.Checked = PNode.Checked
            LoadChildNodeChecked(n)
        Next
    End Sub

    ''' <summary>
    ''' Marks the parent checked only when all of its children are checked, then repeats the check
    ''' one level up until it reaches a root.
    ''' </summary>
    Private Sub LoadParentNodeChecked(ByRef PNode As TreeNode)
        If PNode.Parent Is Nothing Then Exit Sub
        Dim isChecked As Boolean = True
        For Each n As TreeNode In PNode.Parent.Nodes
            isChecked = isChecked And n.Checked
        Next
        PNode.Parent.Checked = isChecked
        LoadParentNodeChecked(PNode.Parent)
    End Sub

    Private Sub DeptTree_NodeCheckChanged(ByVal PNode As TreeNode) Handles DeptTree.NodeCheckChanged
        ' OK is enabled whenever CheckedNodes returns any object, even an empty one.
        If DeptTree.CheckedNodes Is Nothing Then
            Me.OkButton.Enabled = False
        Else
            Me.OkButton.Enabled = True
        End If
        If Me.CheckDescendant.Checked Then
            LoadChildNodeChecked(PNode)
        End If
    End Sub

End Class
End Namespace
