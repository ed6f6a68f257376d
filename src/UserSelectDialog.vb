' Shows a modal picker in which users are gathered by checking department or role nodes in a tree,
' narrowed by a name filter and a department combo, and moved into a chosen grid. ShowSelector
' stores its arguments in fields before ShowDialog, so Form_Load can fetch users, departments and
' roles and then build the tree through the type-combo handler. Checking a tree node copies
' matching users into an in-memory XML set for the current mode, and each User element carries a
' DrId list of the nodes that brought it in. Unchecking a node strips its id from those lists and
' drops users left with none. ReLoadDeptUser turns the active set and the filters into an XPath
' query that fills the candidate grid, and OK joins the chosen grid into the string handed back
' through ShowSelector.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ObtaTor

Partial Class UserSelectDialog
	Inherits ObtaTor.BaseDialogForm

	'用于返回选中的用户id串
	Private mstrUsers As String
    ''' <summary>
    ''' Second part of the value returned through ShowSelector; OkButton_Click fills it with column
    ''' 2 of the chosen grid, joined by commas.
    ''' </summary>
    Private mstrUserDrId As String
	''' <summary>
	''' When True, the signed-in user (SessionContext.User.Id) is skipped both when node checks add
	''' users and when RefreshYUsers builds the all-users set.
	''' </summary>
	Private isOneRole As Boolean

    '所有系统角色
    Private esr As New ESRoles
    '所有部门
    Private esd As New ESDepts
    '所有用户
    Private esus As New ESUsers

	''' <summary>
	''' Together with mstrUserId, this decides in Form_Load whether esus is fetched; otherwise esus
	''' stays the empty collection created above, and no node check can add users.
	''' </summary>
	Private blnUseDept As Boolean
	Dim blnUseDrid As Boolean
	'用户Id串
	Private mstrUserId As String
	''' <summary>
	''' Handed to DeptQuery.GetAllRole, so it limits which roles become tree nodes.
	''' </summary>
	Private mstrRoleFilter As String
	''' <summary>
	''' Handed to DeptQuery.GetDeptList, so it limits both the department tree and the DeptCombo
	''' items.
	''' </summary>
	Private mstrDeptFilter As String
	Private mstrFieldName As String

	'树相关
	''按部门的用户列表
	Dim mDeptUserElement As System.Xml.XmlElement
	''按角色的用户列表
	Dim mRoleUserElement As System.Xml.XmlElement

	''' <summary>
	''' Last committed filter text, copied from FilterTextBox only by RefreshYUsers and
	''' RefreshResult; UserTree_NodeCheckChanged reads this copy, so text typed but not yet
	''' committed does not affect a node check.
	''' </summary>
	Dim strLikeFilter As String
    ''' <summary>
    ''' True when strLikeFilter holds non-blank text; ReLoadDeptUser needs either this or a checked
    ''' node before it lists any candidate.
    ''' </summary>
    Dim hasLikeFilter As Boolean
    '选中的部门/角色Id串
    Dim strNodeIds As String
	''' <summary>
	''' Serves only as the factory for User and Users elements; the user sets are standalone
	''' elements searched with relative XPath, not children of this document.
	''' </summary>
	Dim xmlDoc As New System.Xml.XmlDocument
	''全部用户列表
	Dim mUserElement As System.Xml.XmlElement

    ''' <summary>
    ''' (Re)Initializes the dialog box and shows it.
    ''' </summary>
    ''' <param name="pstrInitVal">
    ''' Initial comma-separated user IDs. When the dialog is not cancelled, it receives the selected
    ''' user IDs and the values of their second column, separated by "|".
    ''' </param>
    ''' <param name="pblnOneRole">
    ''' Optional. Default <c>False</c>. <c>True</c> if the current user is left out when the users of
    ''' a department or role are added.
    ''' </param>
    ''' <param name="pblnUseDept">
    ''' Optional. Default <c>True</c>. Identifies whether the user list is loaded when
    ''' <paramref name="pstrUserId"/> is empty.
    ''' </param>
    ''' <param name="pblnUseDrId">
    ''' Optional. Default <c>False</c>. Not used by the dialog.
    ''' </param>
    ''' <param name="pstrUserId">
    ''' Optional. Default <c>""</c>. Passed to the user query.
    ''' </param>
    ''' <param name="pstrRoleFilter">
    ''' Optional. Default <c>""</c>. Passed to the role query.
    ''' </param>
    ''' <param name="pstrDeptFilter">
    ''' Optional. Default <c>""</c>. Passed to the department query.
    ''' </param>
    ''' <param name="pstrFieldName">
    ''' Optional. Default <c>""</c>. Not used by the dialog.
    ''' </param>
    ''' <returns>
    ''' The result of the dialog.
    ''' </returns>
    Public Function ShowSelector(ByRef pstrInitVal As String,
                                  Optional ByVal pblnOneRole As Boolean = False,
                                  Optional ByVal pblnUseDept As Boolean = True,
                                  Optional ByVal pblnUseDrId As Boolean = False,
                                  Optional ByVal pstrUserId As String = "",
                                  Optional ByVal pstrRoleFilter As String = "",
                                  Optional ByVal pstrDeptFilter As String = "",
                                  Optional ByVal pstrFieldName As String = "") As System.Windows.Forms.DialogResult

        On Error Resume Next

        ' The fields must be set before ShowDialog, because Form_Load reads them while the dialog
        ' opens.
        isOneRole = pblnOneRole
        '设置初始值
        mstrUsers = pstrInitVal
        blnUseDept = pblnUseDept
        blnUseDrid = pblnUseDrId

        mstrUserId = pstrUserId
        mstrRoleFilter = pstrRoleFilter
        mstrDeptFilter = pstrDeptFilter
        mstrFieldName = pstrFieldName

        '显示
        ShowSelector = Me.ShowDialog()

        '返回值
        If ShowSelector <> System.Windows.Forms.DialogResult.Cancel Then
            ' Example: chosen rows (5, Ann) and (12, Bob) give "5,12|Ann,Bob"; a Cancel result
            ' leaves the caller's string as it was.
            pstrInitVal = mstrUsers & "|" & mstrUserDrId
        End If

    End Function

    Private Sub DeptCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DeptCombo.SelectedIndexChanged
		Try
			'选中部门
			ReLoadDeptUser()
		Catch ex As Exception
			ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
		End Try
	End Sub


    Private Sub TypeCombo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TypeCombo.SelectedIndexChanged
		Try
			' Checked-node ids belong to the old tree, so they are cleared before the tree is
			' rebuilt; with no ids, RefreshYUsers fills the all-users set.
			strNodeIds = ""
			Select Case TypeCombo.SelectedIndex
				Case 0 '部门
					' In department mode the tree itself picks departments, so the extra
					' department filter is switched off; ReLoadDeptUser also forces it back to
					' index 0.
					DeptCombo.Enabled = False
					' Department mode starts from an empty user set on every switch.
					mDeptUserElement = xmlDoc.CreateElement("Users")
					LoadDeptTree()
				Case Else '角色
					DeptCombo.Enabled = True   '可选
					' mRoleUserElement is created only here, so role mode must be entered through
					' this handler before node checks can use it.
					mRoleUserElement = xmlDoc.CreateElement("Users")
					LoadRoleTree()
			End Select
			
			'刷新备选用户列表
			RefreshBUsers()
			' Runs after RefreshBUsers has cleared the grid and after strNodeIds was reset, so
			' candidates come from the all-users set when a filter is active.
			RefreshYUsers()
			
			' Guards against an empty tree, for example when no department or role passed the
			' query filters.
			If UserTree.Nodes.Count > 0 Then
				UserTree.Nodes(0).Expand()
                UserTree.SelectedNode = UserTree.Nodes(0)
			End If
		Catch ex As Exception
			ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
		End Try
	End Sub
	
	
	''''''''''以下为常用子程序'''''''''
	''查询可用部门，显示到树
	Private Sub LoadDeptTree()
        Dim ncolor As System.Drawing.Color
		On Error GoTo LabErr
		
		Dim j As Integer
		
		With UserTree
			.Clear()
			
			For j = 0 To esd.Count - 1
                ' A SuperId of "0" marks a top-level department; every other department is placed
                ' under the node keyed "D" plus its SuperId. Keys carry a one-letter prefix (D
                ' here, R for roles), which UserTree_NodeCheckChanged strips to get the id back.
                If esd.Item(j).SuperId = "0" Then '一级部门
                    .AddNode("D" & esd.Item(j).Id, esd.Item(j).Name, "", "folder", "", False, False, False, ncolor, -1)
                Else
                    '子部门
                    .AddNode("D" & esd.Item(j).Id, esd.Item(j).Name, "D" & esd.Item(j).SuperId, "folder", "", False, False, False, ncolor, -1)
                End If
            Next

        End With
		Exit Sub

' Errors are reported, and the tree keeps whatever nodes were added before the failure.
LabErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
		Resume LabOut
LabOut: 
	End Sub
	
	Private Sub LoadRoleTree()
        Dim ncolor As System.Drawing.Color
		On Error GoTo LabErr
		
		Dim j As Integer
        ''按角色，不排序
        With UserTree
			.Clear()

			For j = 0 To esr.Count - 1
                ' Roles form a flat list with no parent key, in the order esr returns them.
                .AddNode("R" & esr.Item(j).Id, esr.Item(j).Name, "", "folder", "", False, False, False, ncolor, -1)
            Next

        End With
		Exit Sub
		
LabErr: 
		ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
		Resume LabOut
LabOut: 
	End Sub
	
    Private Sub TreeCheckBox_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TreeCheckBox.CheckedChanged
        Try
            RefreshBUsers()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the candidate grid and sets every tree node's check box, at all depths, to the state
    ''' of TreeCheckBox.
    ''' </summary>
    Private Sub RefreshBUsers()
        Try
            CandidateGrid.RowCount = 0
            Dim i As Integer = 0
            For i = 0 To UserTree.Nodes.Count - 1
                RecursiveRefreshNode(UserTree.Nodes.Item(i), TreeCheckBox.Checked)
            Next
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first: sets the node and then each child in turn, so a whole subtree takes the same
    ''' check state.
    ''' </summary>
    Private Sub RecursiveRefreshNode(nodeParent As TreeNode, bChecked As Boolean)
        Dim i As Integer
        nodeParent.Checked = bChecked

        For i = 0 To nodeParent.Nodes.Count - 1
            Me.RecursiveRefreshNode(nodeParent.Nodes.Item(i), bChecked)
        Next
    End Sub

    Private Sub CancelBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelBtn.Click
        ' A Cancel result makes ShowSelector leave the caller's string untouched.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
	
	Private Sub OkButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OkButton.Click
		On Error GoTo LabErr
		Dim i As Integer
		Dim strUsers As String
		
		'返回Id串
		If SelectedGrid.RowCount = 0 Then
			' Both parts are emptied here, so the returned value is "" then "|" then "".
			mstrUsers = ""
			mstrUserDrId = ""
			Me.DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()
			Exit Sub
		End If
		
        
		strUsers = ""
        ' Text uses 1-based columns here: column 1 is the id, and column 2 is the second column
        ' FrmInit defines, the name.
        For i = 0 To Me.SelectedGrid.RowCount - 1
            ' The first row starts both lists and later rows append with a comma, so neither list
            ' has a leading or trailing comma.
            If i = 0 Then
                strUsers = CStr(SelectedGrid.Text(i, 1))
                mstrUserDrId = CStr(SelectedGrid.Text(i, 2))
            Else
                strUsers = strUsers & "," & CStr(SelectedGrid.Text(i, 1))
                mstrUserDrId = mstrUserDrId & "," & CStr(SelectedGrid.Text(i, 2))
            End If
        Next

        mstrUsers = strUsers

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

        Exit Sub

LabErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
		Resume LabOut
LabOut: 
	End Sub
	
	Private Sub SelectButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelectButton.Click
		'选中
        If CandidateGrid.RowCount = 0 Then Exit Sub
        If CandidateGrid.SelectedRows.Count = 0 Then Exit Sub
		
		Dim r As Short
		Dim existingUsers As String
		
		'已存在的用户
		existingUsers = ""
		' Collects the ids already chosen into one comma list, for example "5,12", built once
		' before the loop below.
		For r = 0 To Me.SelectedGrid.RowCount - 1
            existingUsers = IIf(existingUsers = "", SelectedGrid.Text(r, 1), existingUsers & "," & SelectedGrid.Text(r, 1))
        Next
		
		With SelectedGrid
			Dim rr As Short
			For rr = 0 To Me.CandidateGrid.SelectedRows.Count - 1
                ' A candidate is skipped when its id (column 1) is already in the chosen id
                ' column (column 1). The commas on both sides stop "5" from matching "15".
                ' Option Compare Text makes InStr ignore case.
                If InStr("," & existingUsers & ",", "," & CandidateGrid.Text(CandidateGrid.SelectedRows.Item(rr).Index, 1) & ",") = 0 Then
					.RowCount = .RowCount + 1
					' Copies candidate column 1 (id) and column 3 (name), skipping the empty
					' column 2.
					.SetRow((.RowCount - 1), New Object() {CandidateGrid.Text(CandidateGrid.SelectedRows.Item(rr).Index, 1), CandidateGrid.Text(CandidateGrid.SelectedRows.Item(rr).Index, 3)})
				End If
			Next 
		End With
	End Sub
	
	Private Sub SelectAllButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SelectAllButton.Click
		Dim i As Integer
		
		With SelectedGrid
			' Replaces the chosen list with every candidate row, so earlier choices that are not
			' in the current candidate list are dropped.
			.RowCount = 0
			.RowCount = CandidateGrid.RowCount
			For i = 0 To .RowCount - 1
				.SetRow((i), New Object() {CandidateGrid.Text(i, 1), CandidateGrid.Text(i, 3)})
			Next 
		End With
	End Sub
	
	Private Sub UnselectButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UnselectButton.Click
		If SelectedGrid.RowCount = 0 Then Exit Sub
        If SelectedGrid.SelectedRows.Count = 0 Then Exit Sub
        ' Only the current row is removed, even when several rows are selected.
        SelectedGrid.Rows.Remove(SelectedGrid.CurrentRow)
	End Sub
	
	Private Sub UnselectAllButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UnselectAllButton.Click
        SelectedGrid.RowCount = 0
    End Sub

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim arrUsers() As String = Nothing
        Dim i As Integer

        On Error GoTo LabErr

        ' FrmInit must run first, because it defines the grid columns that the prefill below
        ' writes into.
        FrmInit()

        mUserElement = xmlDoc.CreateElement("Users")
        mDeptUserElement = xmlDoc.CreateElement("Users")
        '获取用户列表
        If mstrUserId <> "" Or blnUseDept Then
            esus = TemplateService.getESUsers("", 0, -1, "", False, mstrUserId, True, 0, True)
        End If
        '取所有部门
        esd = DeptQuery.GetDeptList(mstrDeptFilter)
        ''取所有角色
        esr = DeptQuery.GetAllRole(False, mstrRoleFilter, False)

        '初始化部门
        With DeptCombo
            .Clear()
            ' Index 0 stands for all departments; ReLoadDeptUser adds a department condition only
            ' for indexes above 0.
            .AddItem(0, DpiScaler.LocalizeText("R26206", "所有部门"), True)
            .SelectedIndex = 0
            For i = 0 To esd.Count - 1
                .AddItem((esd.Item(i).Id), esd.Item(i).Name, True)
            Next i
        End With

        ''刷新用户列表
        TypeCombo_SelectedIndexChanged(TypeCombo, New System.EventArgs())

        ''初始化已有选中值
        If mstrUsers <> "" Then
            '返回Id串
            arrUsers = Split(mstrUsers, ",")
            ' Each id in the initial string must be numeric; CInt on anything else raises an error
            ' that jumps to LabErr, which skips the rest of the prefill and the TopMost setting.
            For i = 0 To UBound(arrUsers)
                ' Names are looked up in esus, the user set fetched above.
                With esus.ItemById(CInt(arrUsers(i)))
                    SelectedGrid.RowCount = SelectedGrid.RowCount + 1
                    SelectedGrid.SetRow((SelectedGrid.RowCount - 1), New Object() {.Id, .Name})
                End With
            Next
        End If

        Me.TopMost = True

        Exit Sub
LabErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume LabOut
LabOut:
    End Sub
	
	Private Sub FrmInit()
		With UserTree
            ' Check boxes drive selection: each check or uncheck raises NodeCheckChanged, which
            ' adds or removes that node's users.
            .CheckBoxes = True
            .MultiSelect = True
        End With
		
		'初始化选择方式
		With TypeCombo
			.Clear()
            .AddItem(0, DpiScaler.LocalizeText("R26207", "按部门选择"), True)
            .AddItem(1, DpiScaler.LocalizeText("R26208", "按角色选择"), True)
            ' Department mode is the starting mode; Form_Load later calls the type-combo handler
            ' itself to build the first tree.
            .SelectedIndex = 0
        End With
		
		With CandidateGrid
			.RowCount = 0
			.ClearCols()
            .MultiSelect = True
            ' The id and currentNode columns get width 0 and the name column 100; ReLoadDeptUser
            ' writes id, an empty string and the name into them, in that order.
            .AddCol("id", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
			.AddCol("currentNode", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R26209", "姓名"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
			.RowCount = 0
		End With
		
		With SelectedGrid
			.RowCount = 0
			.ClearCols()
            .MultiSelect = True
            ' Two columns, id then name, which SelectButton_Click and OkButton_Click read as
            ' columns 1 and 2.
            .AddCol("id", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R26209", "姓名"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
		End With
	End Sub
	
	''''''''''以下为事件引发的事件'''''''''
	
	Private Sub CandidateGrid_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles CandidateGrid.CellDoubleClick
        ' Double-clicking a candidate reuses the Select button logic, so duplicates are skipped
        ' the same way.
        Call SelectButton_Click(SelectButton, New System.EventArgs())
    End Sub
    Private Sub SelectedGrid_CellDoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles SelectedGrid.CellDoubleClick
        Call UnselectButton_Click(UnselectButton, New System.EventArgs())
    End Sub

    Private Sub UserTree_AfterCollapse(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles UserTree.AfterCollapse
        ' Only the first root's state decides the label, so collapsing a deeper node leaves the
        ' label alone while the root stays open.
        If Not UserTree.Nodes(0).IsExpanded Then
            TreeToggleButton.Text = DpiScaler.LocalizeText("R38209", "全部展开")
            TreeToggleButton.ImageKey = "treeclose"
        End If
    End Sub
    ''' <summary>
    ''' Any expand, at any depth, switches the button to its collapse form.
    ''' </summary>
    Private Sub UserTree_AfterExpand(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles UserTree.AfterExpand
        TreeToggleButton.Text = DpiScaler.LocalizeText("R38210", "全部收缩")
        TreeToggleButton.ImageKey = "treeopen"
    End Sub
	
	Private Sub UserTree_NodeCheckChanged(ByVal nodeChecked As System.Windows.Forms.TreeNode) Handles UserTree.NodeCheckChanged
		Dim i As Integer
		Dim strDeptId As String
        Dim uTemp As ESUser
		Dim strRoleName As String

		' hasLikeFilter is recomputed from the stored strLikeFilter, not from the text box.
		Try
			'选部门或角色后，将部门或角色对应的用户加入到用户集
			hasLikeFilter = Len(VB.Trim(strLikeFilter)) > 0
			'部门/角色Id
			strDeptId = Mid(nodeChecked.Name, 2)

			If TypeCombo.SelectedIndex = 0 Then
				If nodeChecked.Checked Then
					For i = 0 To esus.Count - 1
						uTemp = esus.Item(i)
						'选中时，部门所有用户选中
						If Not (isOneRole And uTemp.Id = SessionContext.User.Id) Then
							' Only users whose DeptId equals the checked node's id exactly are
							' added; users of sub-departments come in only when their own node is
							' checked.
							If uTemp.DeptId = strDeptId Then
								AppendUsers_Dept(strDeptId, uTemp)
							End If
						End If
					Next i
					''记住当前可选的用户集
					PubFunc.AppItemToList(strDeptId, strNodeIds, ",", False)
				Else
					'取消选中时，部门所有用户取消选中
					PubFunc.RemoveItemFromList(strDeptId, strNodeIds, ",")
					' Drops this node's id from every user's DrId and removes users that no other
					' checked node holds.
					RemoveUsers(strDeptId)
				End If
			Else
				If nodeChecked.Checked Then
					'角色的所有用户
					strRoleName = nodeChecked.Text.Trim()
					For i = 0 To esus.Count - 1
						uTemp = esus.Item(i)
						'选中时，所有拥有该角色的用户选中
						If strDeptId = "1" OrElse ("," & uTemp.RoleNames & ",").IndexOf("," & strRoleName & ",") > -1 Then
							If Not (isOneRole And uTemp.Id = SessionContext.User.Id) Then
								AppendUsers_Dept(strDeptId, uTemp)
							End If
						End If
					Next i
					''记住当前可选的用户集
					PubFunc.AppItemToList(strDeptId, strNodeIds, ",", False)
				Else
					PubFunc.RemoveItemFromList(strDeptId, strNodeIds, ",")
					RemoveUsers(strDeptId)
				End If
			End If
			'刷新备选用户列表
			ReLoadDeptUser()
		Catch ex As Exception
			ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
		End Try
    End Sub

    ''刷新用户列表
    Private Sub RefreshYUsers()
        Dim i As Integer
        Dim node As System.Xml.XmlElement
        Dim usr As ESUser

        Try
            ' Commits the current text-box value as the filter that ReLoadDeptUser reads.
            strLikeFilter = FilterTextBox.Text
            ' The all-users set is only built up while no node is checked; elements are looked up
            ' by Id first, so repeated calls add each user only once.
            If strNodeIds = "" Then '如果没有部门
                For i = 0 To esus.Count - 1
                    usr = esus.Item(i)
                    If Not (isOneRole And usr.Id = SessionContext.User.Id) Then
                        node = mUserElement.SelectSingleNode("User[@Id='" & usr.Id & "']")
                        If node Is Nothing Then
                            node = xmlDoc.CreateElement("User")
                            With node
                                .SetAttribute("Id", usr.Id)
                                .SetAttribute("Name", usr.Name)
                                .SetAttribute("Dept", usr.DeptId)
                            End With
                            mUserElement.AppendChild(node)
                        End If
                    End If
                Next i
            End If

            '刷新备选用户列表
            ReLoadDeptUser()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub
	
 
    Private Sub FilterTextBox_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles FilterTextBox.KeyPress
        Try
            ' Enter moves focus to the candidate grid; the text box then loses focus, and its
            ' LostFocus handler runs RefreshResult.
            If eventArgs.KeyChar = ControlChars.Cr Then
                Me.CandidateGrid.Focus()
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub
	
    Private Sub FilterTextBox_LostFocus(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles FilterTextBox.LostFocus
        Try
            RefreshResult()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub RefreshResult()
        Try
            strLikeFilter = FilterTextBox.Text

            ' Text of spaces only counts as no filter.
            If Len(VB.Trim(strLikeFilter)) > 0 Then
                hasLikeFilter = True
            Else
                hasLikeFilter = False
            End If

            ' RefreshYUsers reads the text box again and reruns the candidate query.
            RefreshYUsers()

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub
	
	Private Sub FilterButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FilterButton.Click
	End Sub
	
    Private Sub TreeToggleButton_Click(eventSender As Object, eventArgs As System.EventArgs) Handles TreeToggleButton.Click
        If UserTree.Nodes.Count = 0 Then Exit Sub
        ' Collapsing touches only the root, so its children keep their own expanded state until
        ' the next ExpandAll.
        If UserTree.Nodes(0).IsExpanded Then
            UserTree.Nodes(0).Collapse()
        Else
            UserTree.Nodes(0).ExpandAll()
        End If
    End Sub

	''' <summary>
	''' Values 1, 2 and 3 match the 1-based column numbers used with CandidateGrid's Text indexer:
	''' id, current node, name.
	''' </summary>
	Private Enum GridColumns
		GrdColId = 1 '用户Id
        GrdColCurrentNode
		GrdColUserName '用户名称
	End Enum

	''' <summary>
	''' Id 1 and name 2, the same order as SelectedGrid's columns.
	''' </summary>
	Private Enum UserColumns
		UserColId = 1 '用户Id
		UserColName '用户名称
	End Enum


	''' <summary>
	''' Adds the user to the current mode's set, or records the node on an existing element. DrId is
	''' a comma-wrapped list of the node ids that brought the user in: checking role 3 and then role
	''' 7 gives ",3," and then ",3,7,".
	''' </summary>
	Private Sub AppendUsers_Dept(strDeptId As String, usr As ESUser)
		Dim node As System.Xml.XmlElement
		Dim drid As String

        Try
            If usr Is Nothing Then Exit Sub

            If TypeCombo.SelectedIndex = 0 Then
                node = mDeptUserElement.SelectSingleNode("User[@Id='" & usr.Id & "']")
            Else
                node = mRoleUserElement.SelectSingleNode("User[@Id='" & usr.Id & "']")
            End If

            If node Is Nothing Then
                node = xmlDoc.CreateElement("User")
                With node
                    .SetAttribute("Id", usr.Id)
                    .SetAttribute("Name", usr.Name)
                    .SetAttribute("Dept", usr.DeptId)
                End With
                ' A new element starts with just this node, wrapped in commas on both sides.
                drid = "," & strDeptId & ","
                If TypeCombo.SelectedIndex = 0 Then
                    mDeptUserElement.AppendChild(node)
                Else
                    mRoleUserElement.AppendChild(node)
                End If
            Else
                drid = node.GetAttribute("DrId")
                ' The id is appended only when PubFunc.ItemExists reports the wrapped id absent;
                ' because DrId already ends in a comma, adding the id plus one comma keeps the
                ' wrapped form.
                If Not PubFunc.ItemExists("," & strDeptId & ",", drid, "") Then
                    drid = drid & strDeptId & ","
                End If
            End If
            node.SetAttribute("DrId", drid)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Works only on the set of the current mode, chosen by TypeCombo, the same way
    ''' AppendUsers_Dept does.
    ''' </summary>
    Private Sub RemoveUsers(strDeptId As String)
        Dim sel As String
        Dim node As System.Xml.XmlElement
        Dim nodes As System.Xml.XmlNodeList
        Dim i As Integer
        Dim drid As String
        '从用户集中找到User，如果没有其它的drid，则删除，否则只删除DRID值

        '得到所有相关User节点
        Try
            If TypeCombo.SelectedIndex = 0 Then
                If Not mDeptUserElement.HasChildNodes Then Exit Sub
            Else
                If Not mRoleUserElement.HasChildNodes Then Exit Sub
            End If

            ' Wrapping in commas keeps id 3 from matching inside ",13,".
            sel = "," & strDeptId & ","

            If TypeCombo.SelectedIndex = 0 Then
                nodes = mDeptUserElement.SelectNodes("User[contains(@DrId,'" & sel & "')]")
            Else
                nodes = mRoleUserElement.SelectNodes("User[contains(@DrId,'" & sel & "')]")
            End If

            If nodes.Count = 0 Then Exit Sub

            ' Walks from the last match to the first, so removing an element does not shift
            ' matches still to be visited.
            For i = nodes.Count To 1 Step -1
                node = nodes.Item(i - 1)
                drid = node.GetAttribute("DrId")
                ' A DrId equal to the wrapped id means no other node holds the user, so the
                ' element is removed. Otherwise only this id is cut out: ",3,7," minus 3 becomes
                ' ",7,".
                If drid = sel Then
                    If TypeCombo.SelectedIndex = 0 Then
                        mDeptUserElement.RemoveChild(node)
                    Else
                        mRoleUserElement.RemoveChild(node)
                    End If
                Else
                    drid = Replace(drid, sel, ",")
                    node.SetAttribute("DrId", drid)
                End If
            Next
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub
	
	
	Private Sub ReLoadDeptUser()
		Dim arrFlts() As String
		Dim i As Integer
		Dim j As Integer
		Dim nodes As System.Xml.XmlNodeList
		Dim node As System.Xml.XmlElement
        Dim newNodes As System.Xml.XmlElement
		Dim sel As String = ""

        Try
            CandidateGrid.RowCount = 0

            ' With no checked node and no filter, the candidate grid stays empty.
            If String.IsNullOrEmpty(strNodeIds) AndAlso Not hasLikeFilter Then Exit Sub

            If TypeCombo.SelectedIndex = 0 Then
                DeptCombo.SelectedIndex = 0
            End If

            ' With no checked node (reached only with a filter), every user is searched; otherwise
            ' the set of the current mode is used.
            If String.IsNullOrEmpty(strNodeIds) Then
                newNodes = mUserElement
            ElseIf TypeCombo.SelectedIndex = 0 Then
                newNodes = mDeptUserElement
            Else
                newNodes = mRoleUserElement
            End If

            If Not newNodes.HasChildNodes Then Exit Sub

            nodes = newNodes.ChildNodes

            If hasLikeFilter Then
                ''过滤名字
                arrFlts = Split(strLikeFilter, " ")
                ' Each non-empty word becomes a contains test, and the tests are joined by " or ",
                ' so a name matching any word is listed. Both sides are lowered with only A to Z
                ' mapped: "Ann bob" yields tests for 'ann' and 'bob', which match "ANNA" and
                ' "Bobby".
                For j = 0 To UBound(arrFlts)
                    If Not arrFlts(j) = "" Then
                        PubFunc.AppItemToList("contains(translate(@Name,'ABCDEFGHIJKLMNOPQRSTUVWXYZ','abcdefghijklmnopqrstuvwxyz')," & XPathLiteral(LowerAsciiOnly(arrFlts(j))) & ")", sel, " or ", False)
                    End If
                Next j
            End If

            ''过滤部门
            If DeptCombo.SelectedIndex > 0 Then
                If hasLikeFilter Then
                    ' Example: department 5 with the filter "ann" gives "@Dept = 5 and
                    ' (contains(...,'ann'))"; the parentheses keep every or-joined word under the
                    ' one department.
                    sel = "@Dept = " & DeptCombo.ItemData & " and (" & sel & ")"
                Else
                    sel = "@Dept = " & DeptCombo.ItemData
                End If
            End If

            ' With an empty condition, nodes keeps every child of the chosen set.
            If sel <> "" Then
                nodes = newNodes.SelectNodes("User[" & sel & "]")
            End If
            If nodes Is Nothing Then Exit Sub

            ' The grid is sized first and then filled in document order, with i counting up from
            ' 0.
            CandidateGrid.RowCount = nodes.Count
            For Each node In nodes
                i = i + 1
                Me.CandidateGrid.SetRow(i - 1, New Object() {node.GetAttribute("Id"), "", node.GetAttribute("Name")})
            Next
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''生成XPath字符串常量
    Private Function XPathLiteral(ByVal value As String) As String
        ' XPath 1.0 literals have no escape character, so the value is wrapped in whichever quote
        ' it lacks; a value holding both quotes is built with concat. Example: a'b"c becomes
        ' concat('a',"'",'b"c').
        If value.IndexOf("'"c) < 0 Then Return "'" & value & "'"
        If value.IndexOf(""""c) < 0 Then Return """" & value & """"
        Return "concat('" & Replace(value, "'", "',""'"",'") & "')"
    End Function

    ''只将A到Z转为小写，与translate一致
    Private Function LowerAsciiOnly(ByVal value As String) As String
        Dim chars() As Char = value.ToCharArray()
        Dim k As Integer
        For k = 0 To chars.Length - 1
            ' Codes 65 to 90 (A to Z) move up by 32 to a to z. String.ToLower would also lower
            ' letters such as É, which translate leaves unchanged in @Name, so such a word could
            ' never match.
            If AscW(chars(k)) >= 65 AndAlso AscW(chars(k)) <= 90 Then chars(k) = ChrW(AscW(chars(k)) + 32)
        Next
        Return New String(chars)
    End Function
	
End Class
