Option Compare Text

Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
	Inherits BaseDialogForm

	''' <summary>
	''' Values start at 1, so FldId = 2, CanEdit = 4, Hidden = 5, DelData = 6, ClearAtBack = 7.
	''' Other code adds offsets to CanEdit and uses column 6 directly, so reordering members moves
	''' those columns.
	''' </summary>
	Private Enum GridColumn
		TabAlias = 1
		FldId
		FldAlias
		CanEdit
		Hidden
		DelData
		ClearAtBack
		AutoCommit
		BaseType
		TabName
		FldName
	End Enum

	''' <summary>
	''' 标签对应的输入域
	''' </summary>
	Private _placeholderTokens As String()
	''' <summary>
	''' 输入域对应的标签
	''' </summary>
	Private _actorNames As String()

	Private _rtTables As ESRtTables

	''' <summary>
	''' 复选框改变时，改变对应树节点的文字
	''' </summary>
	Private Sub RefreshNoticeNodeCheck(b As Object, c As System.EventArgs) Handles CheckBox9.CheckedChanged
		Panel14.Enabled = CheckBox9.Checked
		If TreeView1.Nodes("N6") Is Nothing Then Exit Sub
		TreeView1.Nodes("N6").Text = _authTypes(6) & IIf(CheckBox9.Checked, " √", "")
	End Sub

	''' <summary>
	''' 根据前端提示树中获取提示状态的值
	''' </summary>
	Private Sub PreviewSelectedNotice()
		Dim d As TreeNode
		Dim e As CESEnum_wftNoticeType

		d = TreeView1.CurrentNode
		' Node names are "N1" to "N6", so the last character is the notice type; this only works
		' while types stay single digits.
		e = CInt(Strings.Right(d.Name, 1))
		LoadDefaultNotice(e)
	End Sub

	''' <summary>
	''' 根据状态获取该状态下的提示信息
	''' </summary>
	Private Sub LoadDefaultNotice(ByVal bd As CESEnum_wftNoticeType)
		Dim be, bf As String

		be = ""
		bf = ""
		_currentTask.Notices.DefaultNotice(bd, be, bf)
		SetNoticeTexts(bd, be, bf)
	End Sub

	Private Sub OnNoticeNodeClick1(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Agree)
	End Sub
	Private Sub OnNoticeNodeClick2(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Against)
	End Sub
	Private Sub OnNoticeNodeClick3(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Eliminate)
	End Sub
	Private Sub OnNoticeNodeClick4(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Recede)
	End Sub
	Private Sub OnNoticeNodeClick5(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Cancel)
	End Sub
	Private Sub OnNoticeNodeClick6(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Wexin)
	End Sub

	''' <summary>
	''' 根据状态获取状态中的提示前端赋值
	''' </summary>
	Private Sub SetNoticeTexts(ByVal bd As CESEnum_wftNoticeType, ByVal bb As String, ByVal bc As String)
		If bd = CESEnum_wftNoticeType.CESE_wftNotice_Agree Then
			TextBox3.Text = ExpandPlaceholders(bb, False)
			TextBox4.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Against Then
			TextBox6.Text = ExpandPlaceholders(bb, False)
			TextBox5.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Eliminate Then
			TextBox8.Text = ExpandPlaceholders(bb, False)
			TextBox7.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Recede Then
			TextBox9.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Cancel Then
			TextBox10.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Wexin Then
			TextBox12.Text = ExpandPlaceholders(bc, False)
		End If
	End Sub

	''' <summary>
	''' 将内码转换成标签
	''' </summary>
	Private Function ExpandPlaceholders(ByVal bb As String, ByVal bc As Boolean) As String
		Dim bd As Integer, be As Integer
		Dim bf As String = ""
		Dim bg As CESType_wftFld
		Dim bh, bi As String
		Dim bs As String

		' An empty or Nothing input returns "".
		If Len(bb) = 0 Then Return bf
		bf = bb
		bs = DpiScaler.LocalizeText(CStr(34954))

		''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 将输入域或输出域替换成同一的转换
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		be = UBound(_placeholderTokens)
		' Index 0 is never filled, so the loop starts at 1. When bc is True, the display label is
		' turned back into the token; when bc is False, the token is turned into the label. For
		' example, "<{vTask}>" becomes "<" & bs & "." & label & ">".
		For bd = 1 To be
			If bc Then
				bh = bs & "." & _actorNames(bd)
				bi = _placeholderTokens(bd)
			Else
				bh = _placeholderTokens(bd)
				bi = bs & "." & _actorNames(bd)
			End If
			bh = "<" & bh & ">"
			bi = "<" & bi & ">"
			' Count -1 replaces every match, and the compare ignores case.
			bf = Replace(bf, bh, bi, , -1, vbTextCompare)
		Next

		''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 将标签对象替换成内码对象
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		For bd = 0 To _workflowFields.Count - 1
			bg = _workflowFields.Item(bd)
			If bg.Style = CESEnum_TabStyle.CESE_Table_Cur Then
				If bc Then
					bh = bg.DtName & "." & bg.RtfName
					bi = "T" & bg.RttId & "." & "F" & bg.RtfId
				Else
					bh = "T" & bg.RttId & "." & "F" & bg.RtfId
					bi = bg.DtName & "." & bg.RtfName
				End If
				bh = "<" & bh & ">"
				bi = "<" & bi & ">"
				bf = Replace(bf, bh, bi, , -1, vbTextCompare)
			End If
		Next
		ExpandPlaceholders = bf
	End Function

	''' <summary>
	''' 编辑提示时，将表达式窗体加载到自定义提示窗体
	''' </summary>
	Private Function EditCustomNotice(ByVal bb As CESEnum_wftNoticeType, ByVal bc As Boolean, ByVal bd As String, ByRef be As String) As Boolean
		Dim bf As frmDgn_CustomNotice

		bf = New frmDgn_CustomNotice
		' Callers copy be back into their text box only when this returns True, so a cancelled
		' edit leaves the box unchanged.
		EditCustomNotice = bf.ShowAndReturn(bb, bc, bd, _workflowFields, _actorNames, be)
		bf = Nothing
	End Function

	Private Sub EditNotice1Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button2.Click
		Dim bd As String

		bd = TextBox3.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Agree, False, Label5.Text, bd) Then Exit Sub
		TextBox3.Text = bd
	End Sub

	Private Sub EditNotice2Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button5.Click
		Dim bd As String

		bd = TextBox6.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Against, False, Label8.Text, bd) Then Exit Sub
		TextBox6.Text = bd
	End Sub

	Private Sub EditNotice3Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button7.Click
		Dim bd As String

		bd = TextBox8.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Eliminate, False, Label10.Text, bd) Then Exit Sub
		TextBox8.Text = bd
	End Sub

	Private Sub EditNotice1ReverseText(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button3.Click
		Dim bd As String

		bd = TextBox4.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Agree, True, Label6.Text, bd) Then Exit Sub
		TextBox4.Text = bd
	End Sub

	Private Sub EditNotice2ReverseText(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button4.Click
		Dim bd As String

		bd = TextBox5.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Against, True, Label7.Text, bd) Then Exit Sub
		TextBox5.Text = bd
	End Sub

	Private Sub EditNotice3ReverseText(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button6.Click
		Dim bd As String

		bd = TextBox7.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Eliminate, True, Label9.Text, bd) Then Exit Sub
		TextBox7.Text = bd
	End Sub

	Private Sub EditNotice4Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button8.Click
		Dim bd As String

		bd = TextBox9.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Recede, False, Label11.Text, bd) Then Exit Sub
		TextBox9.Text = bd
	End Sub

	Private Sub EditNotice5Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button9.Click
		Dim bd As String

		bd = TextBox10.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Cancel, False, Label12.Text, bd) Then Exit Sub
		TextBox10.Text = bd
	End Sub
	Private Sub EditNotice6Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles Button11.Click
		Dim bd As String

		bd = TextBox12.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Wexin, False, Label13.Text, bd) Then Exit Sub
		TextBox12.Text = bd
	End Sub
	''' <summary>
	''' 加载原有设置
	''' </summary>
	Private Sub LoadForm()
		Dim bd() As String, be() As String
		Dim bf As Integer, bg As Integer

		Dim bk, bl As String

		Dim bo As String = ""
		Dim bp As String = ""

		Dim sIdent As cExpressionWrapper
		sIdent = New cExpressionWrapper
		sIdent.GetSysVar(bo, bp)

		' Both lists are split on commas, and their entries pair by position. Every entry of the
		' first list must contain a "." because part (1) is read.
		bd = Split(bo, ",")
		be = Split(bp, ",")

		''''''''''''''''''''''''''''''''''''''''''''''
		' 初始化变量
		''''''''''''''''''''''''''''''''''''''''''''''
		bg = UBound(be) + 1
		' The upper bound is bg + 9. For example, 3 system variables give indexes 1-3 for those
		' variables and 4-12 for the nine fixed placeholders; index 0 is unused.
		ReDim _placeholderTokens(bg + 9)
		ReDim _actorNames(bg + 9)

		For bf = 1 To bg
			_actorNames(bf) = Split(bd(bf - 1), ".")(1)
			_placeholderTokens(bf) = be(bf - 1)
		Next
		For bf = 1 To 9
			' Label ids 34941 to 34949 pair by position with the nine tokens set below, so both
			' lists must keep the same order.
			_actorNames(bg + bf) = DpiScaler.LocalizeText(CStr(34940 + bf))
		Next
		_placeholderTokens(bg + 1) = "{vTmpName}"
		_placeholderTokens(bg + 2) = "{vDesc}"
		_placeholderTokens(bg + 3) = "{vCreBy}"
		_placeholderTokens(bg + 4) = "{vTask}"
		_placeholderTokens(bg + 5) = "{vUserTodo}"
		_placeholderTokens(bg + 6) = "{vDlDate}"
		_placeholderTokens(bg + 7) = "{vComBy}"
		_placeholderTokens(bg + 8) = "{vNextTask}"
		_placeholderTokens(bg + 9) = "{vNextUser}"

		''''''''''''''''''''''''''''''''''''''''''''''
		' 加载提示设置
		''''''''''''''''''''''''''''''''''''''''''''''
		bk = ""
		bl = ""

		Panel9.Enabled = False
		Panel10.Enabled = False
		Panel11.Enabled = False
		Panel8.Enabled = False
		Panel7.Enabled = False

		Dim bi As Boolean
		Dim bw As Color
		bi = True
		' _authTypes is not allocated here, so it must already hold index 6 before this loop runs.
		For bf = 1 To 6
			If bf = 6 Then
				_authTypes(bf) = DpiScaler.LocalizeText("R60405", "微信钉钉待办提醒")
			Else
				_authTypes(bf) = DpiScaler.LocalizeText(CStr(34965 + bf))
			End If
			bi = True
			' Without the feature level, only node N5 is added. That node always exists, so
			' Nodes(0) below is never missing.
			If SessionContext.ConnState.loginInfo.feature <= 0 AndAlso bf <> 5 Then
				bi = False
			End If
			If bi Then
				TreeView1.AddNode("N" & bf, _authTypes(bf), "", "", "", False, False, False, bw, -1)
			End If
			' The defaults are loaded first, and a stored title or spec replaces them only when it
			' is non-empty.
			_currentTask.Notices.DefaultNotice(bf, bk, bl)
			If _currentTask.Notices.ContainsKey(CStr(bf)) Then
				Dim bn2 As CESType_wftNotice
				bn2 = _currentTask.Notices.Item(CStr(bf))
				' A notice stored on the task means its checkbox starts checked.
				Select Case bn2.NoticeType
					Case CESEnum_wftNoticeType.CESE_wftNotice_Agree
						CheckBox2.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Against
						CheckBox3.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Eliminate
						CheckBox4.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Recede
						CheckBox5.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Cancel
						CheckBox6.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Wexin
						CheckBox9.Checked = True
				End Select

				If Len(bn2.NoticeSpec) > 0 Then bl = bn2.NoticeSpec
				If Len(bn2.NoticeTitle) > 0 Then bk = bn2.NoticeTitle
			End If
			' Texts are filled even for notice types whose node is hidden.
			SetNoticeTexts(bf, bk, bl)
		Next

		' This runs after the stored settings are loaded, so it overrides them for CheckBox6 and
		' CheckBox9.
		If _defaultNoticeEnabled Then
			CheckBox6.Checked = True
			If SessionContext.ConnState.loginInfo.feature >= 3 Then
				CheckBox9.Checked = True
			End If
		End If

		' 默认选择第一个节点，以免前端暂时无选择
		TreeView1.SelectedNode = TreeView1.Nodes(0)
	End Sub
	Private Sub SyncNoticeTypeIndex(ByVal b As System.Object, ByVal c As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
		Dim bd As TreeNode
		Dim be As String
		Dim bf As CESEnum_wftNoticeType
		Dim bg As Integer

		bd = TreeView1.CurrentNode
		be = bd.Name
		' The tab pages must stay in notice-type order, because the type picks the tab index.
		bf = CInt(Strings.Right(be, 1))
		bg = 0
		Select Case bf
			Case CESEnum_wftNoticeType.CESE_wftNotice_Agree
				bg = 0
			Case CESEnum_wftNoticeType.CESE_wftNotice_Against
				bg = 1
			Case CESEnum_wftNoticeType.CESE_wftNotice_Eliminate
				bg = 2
			Case CESEnum_wftNoticeType.CESE_wftNotice_Recede
				bg = 3
			Case CESEnum_wftNoticeType.CESE_wftNotice_Cancel
				bg = 4
			Case CESEnum_wftNoticeType.CESE_wftNotice_Wexin
				bg = 5
		End Select
		TabControl1.SelectedIndex = bg
	End Sub
	Private Sub ClearFlagCheck(ByVal b As System.Object, ByVal c As System.EventArgs) Handles ComboBox7.SelectedIndexChanged

		' The checkbox is cleared so it does not show the previous row's value for the new
		' selection.
		ShowAdvancedCheckBox.Checked = False
	End Sub
	Private Sub ClearFlagCheckOnSelect(ByVal b As System.Object, ByVal c As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
		ShowAdvancedCheckBox.Checked = False
	End Sub
	''' <summary>
	''' This handles Click rather than CheckedChanged, so the programmatic clears above never write
	''' to the grid.
	''' </summary>
	Private Sub ApplyGridRowEdits(ByVal b As System.Object, ByVal c As System.EventArgs) Handles ShowAdvancedCheckBox.Click
		Dim bd As Integer
		For bd = 0 To TaskGrid.RowCount - 1
			If ComboBox7.Text = TaskGrid.Text(bd, 1) Then
				' ItemData is an offset from CanEdit; for example, 0 gives column 4 and 2 gives
				' column 6. Option Compare Text makes the name match case-insensitive.
				TaskGrid.Text(bd, GridColumn.CanEdit + ComboBox6.ItemData) = (ShowAdvancedCheckBox.CheckState <> Windows.Forms.CheckState.Unchecked)
			End If
		Next bd
	End Sub

	Private Sub UpdateColumnVisibility(ByVal b As System.Object, ByVal c As System.EventArgs) Handles VisibleCheckBox.CheckedChanged

		' Column 6 is GridColumn.DelData. Width 0 and Visible = False are both set.
		TaskGrid.Columns(6).Width = IIf(VisibleCheckBox.Enabled AndAlso VisibleCheckBox.Checked, 100, 0)
		TaskGrid.Columns(6).Visible = VisibleCheckBox.Enabled AndAlso VisibleCheckBox.Checked
		If VisibleCheckBox.Enabled AndAlso VisibleCheckBox.Checked Then
			ComboBox6.AddItem(3, DpiScaler.LocalizeText("R60400"), True)
		Else
			' Item 3 is removed only if it exists. The selection is reset so ItemData cannot keep
			' pointing at the removed choice.
			If ComboBox6.Items.Count > 3 Then
				ComboBox6.RemoveIndex(3)
			End If
			ComboBox6.SelectedIndex = 0
		End If
	End Sub

	Private Sub ImportWorkflowTemplate(ByVal b As System.Object, ByVal c As System.EventArgs) Handles ApplyButton.Click

		Dim bd As Integer
		Dim be As frmPub_ComboToGrid

		' When the tag is missing, 0 is passed as the id.
		bd = IIf(NameTextBox2.Tag Is Nothing, 0, NameTextBox2.Tag)

		Dim bm As Integer
		Dim bg As String
		Dim bn As String

		Dim bo As String

		Dim bp As Dictionary(Of String, String)

		Dim ce As cWorkflowRepo

		Dim cf As String()
		ce = New cWorkflowRepo
		ce.Connect(SessionContext.ConnState, "", "")
		cf = ce.GetAllWfs(bd)
		If cf.Length = 0 Then Exit Sub
		bg = ""
		bn = ""
		bp = New Dictionary(Of String, String)
		For bm = 0 To cf.Length - 1
			' Each entry is "id:name", and text after a second ":" is dropped. A repeated id makes
			' Add throw.
			bg = cf(bm).Split(":"c)(0)
			bn = cf(bm).Split(":"c)(1)
			bp.Add(bg, bn)
		Next bm
		be = New frmPub_ComboToGrid
		bo = ""
		If be.ShowAndReturn(DpiScaler.LocalizeText("R62300", "选择转填流程"), DpiScaler.LocalizeText("R26802", "工作流"), bp, bo) = Windows.Forms.DialogResult.OK Then
			NameTextBox2.Tag = bo
			NameTextBox2.Text = bp.Item(bo)
			LoadTasks(bo)
		End If
	End Sub

	Private Sub PickSelectedUsers(ByVal b As System.Object, ByVal c As System.EventArgs) Handles EditButton.Click
		Dim bd As String
		Dim be, bf, bg As String
		Dim bh As UserSimples

		bd = ""
		bg = ""
		be = ""
		bf = ""
		bh = Nothing
		If SelectionDialogs.SelectUser(_selectedField, bh, "", 0, "", True) Then
			EditTextBox.Text = bh.UserNames
		End If
	End Sub

	Private Sub ToggleUserPanel(ByVal b As System.Object, ByVal c As System.EventArgs) Handles LimitCheckBox.CheckedChanged
		EditButton.Enabled = LimitCheckBox.Checked
	End Sub

	Private Sub UpdateCheckedDependency(ByVal b As System.Object, ByVal c As System.EventArgs) Handles EnabledCheckBox.CheckedChanged
		' AdvancedCheckBox stays disabled and unchecked unless EnabledCheckBox is checked and
		' ModeComboBox.ItemData is not 1.
		If Not EnabledCheckBox.Checked OrElse ModeComboBox.ItemData = 1 Then
			AdvancedCheckBox.Enabled = False
			AdvancedCheckBox.Checked = False
		Else
			AdvancedCheckBox.Enabled = True
		End If
	End Sub

	Private Sub UpdateEnabledDependency(ByVal b As System.Object, ByVal c As System.EventArgs) Handles EnabledCheckBox.EnabledChanged
		If Not EnabledCheckBox.Enabled OrElse Not EnabledCheckBox.Checked OrElse ModeComboBox.ItemData = 1 Then
			AdvancedCheckBox.Enabled = False
			AdvancedCheckBox.Checked = False
		Else
			AdvancedCheckBox.Enabled = True
		End If
	End Sub

	Private Sub ClearGridCell(ByVal b As System.Int32, ByVal c As System.Int32) Handles SelectionGrid.popClear
		SelectionGrid.Text(b, c) = ""
	End Sub

	Private Sub PickRtFields(ByVal b As System.Object, ByVal c As ControlLibrary.BtnPopupEventArgs) Handles SelectionGrid.popup
		If _workflowFields.Count = 0 Then Exit Sub

		Dim bd As Dictionary(Of Integer, ESRtFields)
		bd = New Dictionary(Of Integer, ESRtFields)

		'''''''''''''''''''''''''''''''''''''''''''''''''''
		' 生成已有的输入域列表，其中输入域以表为单位分组
		'''''''''''''''''''''''''''''''''''''''''''''''''''
		Dim be As String
		Dim bf As List(Of ESRtFields)
		bf = New List(Of ESRtFields)
		Dim dtFld As CESType_wftFld
		Dim rtFld As ESRtField
		Dim sName As String
		' Fields that are not found in _rtTables are skipped. The rest are grouped by table id,
		' and each group becomes one list for the picker.
		For Each dtFld In _workflowFields
			rtFld = _rtTables.FindFld(dtFld.RtfId)
			If rtFld Is Nothing Then Continue For
			' This writes DtName onto the field object returned by FindFld.
			rtFld.DtName = _rtTables.ItemById(rtFld.RttId).Name
			If Not bd.ContainsKey(rtFld.RttId) Then bd.Add(rtFld.RttId, New ESRtFields)
			bd(rtFld.RttId).Add(rtFld)
		Next
		If bd.Count = 0 Then Exit Sub

		For Each sName In bd.Keys
			bf.Add(bd(sName))
		Next

		''''''''''''''''''''''''''''''''''''''''''''''
		' 调用上页字段
		''''''''''''''''''''''''''''''''''''''''''''''
		Dim be2 As frmDgn_SelectFields2
		be2 = New frmDgn_SelectFields2
		be = ""
		' The result is "name|id": column 1 gets the name and column 7 the id. A result without
		' "|" would throw.
		If be2.ShowAndReturn(bf, be, "", True) = Windows.Forms.DialogResult.OK AndAlso be <> "" Then

			SelectionGrid.Text(SelectionGrid.CurrentRowIndex, 1) = be.Split("|"c)(0)
			SelectionGrid.Text(SelectionGrid.CurrentRowIndex, 7) = be.Split("|"c)(1)
		End If
	End Sub

	Private Sub ToggleDetailControls(ByVal b As System.Object, ByVal c As System.EventArgs) Handles RepeatCheckBox.CheckedChanged
		EndDatePicker.Enabled = RepeatCheckBox.Checked
		StartDatePicker.Enabled = RepeatCheckBox.Checked
	End Sub

	Private Sub HandleValueChanged(ByVal b As System.Object, ByVal c As System.EventArgs) Handles CheckBox1.CheckedChanged
		UpdateValueInputState()
	End Sub

	Private Sub HandleValueClicked(ByVal b As System.Object, ByVal c As System.EventArgs) Handles CheckBox8.CheckedChanged
		UpdateValueInputState()
	End Sub

	Private Sub UpdateValueInputState()
		Dim b As Boolean
		' AndAlso binds tighter than OrElse, so each checkbox counts only when it is also enabled.
		b = CheckBox1.Checked AndAlso CheckBox1.Enabled OrElse CheckBox8.Checked AndAlso CheckBox8.Enabled
		IntervalUpDown.Enabled = b
		' Disabling the interval also resets it to 0.
		If Not b Then IntervalUpDown.Value = 0
	End Sub

	''' <summary>
	''' 选择字段自动填充内码
	''' </summary>
	Private Sub AutoFillFieldNames(b As Object, c As System.EventArgs) Handles NextButton.Click
		If _workflowFields.Count = 0 Then Exit Sub
		Dim bb, bc As Integer
		' Only rows whose column 1 is empty are filled. Column 4 is matched to RtfName, and the
		' first match wins.
		For bb = 0 To SelectionGrid.Rows.Count - 1
			If SelectionGrid.Text(bb, 1) <> "" Then Continue For
			For bc = 0 To _workflowFields.Count - 1
				If _workflowFields(bc).RtfName = SelectionGrid.Text(bb, 4) Then
					SelectionGrid.Text(bb, 1) = _workflowFields(bc).DtName & "." & _workflowFields(bc).RtfName
					SelectionGrid.Text(bb, 7) = _workflowFields(bc).RtfId
					Exit For
				End If
			Next bc
		Next bb
	End Sub

	Private Sub ClearRowsOnDelete(ByVal b As Object, ByVal c As System.Windows.Forms.KeyEventArgs) Handles SelectionGrid.KeyDown
		If c.KeyCode <> Windows.Forms.Keys.Delete Then Exit Sub
		Dim bb As Integer
		For bb = 0 To SelectionGrid.SelectedRows.Count - 1
			' Delete clears the linked field in columns 1 and 7 but keeps the rows.
			SelectionGrid.Text(SelectionGrid.SelectedRows(bb).Index, 1) = ""
			SelectionGrid.Text(SelectionGrid.SelectedRows(bb).Index, 7) = ""
		Next
	End Sub

	Private Sub UpdateTabVisibility(b As Object, c As System.EventArgs) Handles MainTabControl.SelectedIndexChanged
		NextButton.Visible = False
		If MainTabControl.SelectedIndex > -1 Then
			' The button shows only on the page named "P5".
			If MainTabControl.TabPages(MainTabControl.SelectedIndex).Name = "P5" Then NextButton.Visible = True _
			Else NextButton.Visible = False
		End If
	End Sub

	Private Sub TestNextExecutor(ByVal b As Object, ByVal c As System.EventArgs) Handles HelpButton.Click
		Dim bd As cProcInstRepo
		Dim be As String
		Try
			If Not ValidateInput() Then Exit Sub
			With _currentTask
				If .TType <> CESEnum_wfTaskType.CESE_Form Then
					' For non-form tasks, SaveAuth runs before the test.
					SaveAuth()
				End If
			End With

			' If no executor or start user was picked, the logged-in user is used and shown.
			If String.IsNullOrEmpty(_executorId) Then
				_executorId = SessionContext.ConnState.loginInfo.userId
				CommentTextBox.Text = SessionContext.ConnState.loginInfo.userName
			End If
			If String.IsNullOrEmpty(_startUserId) Then
				_startUserId = SessionContext.ConnState.loginInfo.userId
				FilterTextBox.Text = SessionContext.ConnState.loginInfo.userName
			End If
			bd = New cProcInstRepo
			bd.Connect(SessionContext.ConnState, "", "")
			' The ids go through CInt, so a non-numeric id throws and is reported by the Catch
			' below.
			be = bd.TestTaskUser(_currentTask, CInt(_startUserId), CInt(_executorId), _inputValue, PathTextBox2.Text)
			If String.IsNullOrEmpty(be) Then
				ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34934", "没有找到执行人"))
			Else
				ErrorControl.EchoMsg(DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R34935", "下一步的执行人为 @"), New Object() {be}))
			End If
		Catch ex As Exception
			ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
		End Try
	End Sub

	''' <summary>
	''' The sender decides which box and id are set, and only TestButton passes True as the last
	''' argument.
	''' </summary>
	Private Sub PickExecutorUser(ByVal b As Object, ByVal c As System.EventArgs) Handles PreviewButton.Click, ResetButton2.Click, TestButton.Click
		Dim bd As String

		Dim ce As String


		Dim be As UserSimples

		bd = ""
		ce = ""
		be = Nothing
		If SelectionDialogs.SelectUser(bd, be, "", 0, "", b.Equals(TestButton)) Then
			If b.Equals(PreviewButton) Then
				CommentTextBox.Text = be.UserNames
				_executorId = bd
			ElseIf b.Equals(ResetButton2) Then
				FilterTextBox.Text = be.UserNames
				_startUserId = bd
			Else
				ValueTextBox.Text = be.UserNames
				_inputValue = bd
			End If
		End If
	End Sub

	Private Sub UpdateFormTitle(ByVal b As Object, ByVal c As System.EventArgs) Handles NameTextBox.TextChanged
		Me.Text = DpiScaler.LocalizeText("R35000", "流程节点属性") & "-" & NameTextBox.Text
		Me.Refresh()
	End Sub

	''' <summary>
	''' The same rule runs on EnabledChanged, so disabling the parent also unchecks and disables the
	''' child.
	''' </summary>
	Private Sub SyncPrimaryMetroCheck(ByVal b As Object, ByVal c As System.EventArgs) Handles ActiveCheckBox.CheckedChanged
		LockCheckBox.Enabled = ActiveCheckBox.Enabled AndAlso ActiveCheckBox.Checked
		If Not LockCheckBox.Enabled Then LockCheckBox.Checked = False
	End Sub
	Private Sub SyncSecondaryMetroCheck(ByVal b As Object, ByVal c As System.EventArgs) Handles MasterCheckBox.CheckedChanged
		VisibleCheckBox2.Enabled = MasterCheckBox.Enabled AndAlso MasterCheckBox.Checked
		If Not VisibleCheckBox2.Enabled Then VisibleCheckBox2.Checked = False
	End Sub
	Private Sub SyncPrimaryMetroCheckOnLoad(ByVal b As Object, ByVal c As System.EventArgs) Handles ActiveCheckBox.EnabledChanged
		LockCheckBox.Enabled = ActiveCheckBox.Enabled AndAlso ActiveCheckBox.Checked
		If Not LockCheckBox.Enabled Then LockCheckBox.Checked = False
	End Sub
	Private Sub SyncSecondaryMetroCheckOnLoad(ByVal b As Object, ByVal c As System.EventArgs) Handles MasterCheckBox.EnabledChanged
		VisibleCheckBox2.Enabled = MasterCheckBox.Enabled AndAlso MasterCheckBox.Checked
		If Not VisibleCheckBox2.Enabled Then VisibleCheckBox2.Checked = False
	End Sub
End Class
End Namespace
