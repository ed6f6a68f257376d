' Drives the notice, field-flag, transfer-mapping and test pages of the workflow task dialog.
' LoadForm must run first: it fills the parallel arrays _placeholderTokens and _actorNames, then
' loads each notice type's title and message from the task's Notices or their defaults.
' ExpandPlaceholders uses those arrays and _workflowFields to swap stored codes for display labels
' and back. Tree nodes named "N1" to "N6" carry the notice type number, and selecting one moves
' tabMessage to the matching page. Option Compare Text makes every =, <> and Replace comparison
' here case-insensitive.
Option Compare Text

Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
	Inherits BaseDialogForm

	''' <summary>
	''' Values are grid column indexes starting at 1, so FldId is 2, CanEdit is 4 and FldName is 11;
	''' ApplyGridRowEdits adds cboCol.ItemData to CanEdit to reach a flag column.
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

	''' <summary>
	''' Read by PickRtFields through FindFld and ItemById, so it must hold the run-time tables
	''' before a grdTrans popup fires.
	''' </summary>
	Private _rtTables As ESRtTables

	''' <summary>
	''' 复选框改变时，改变对应树节点的文字
	''' </summary>
	Private Sub RefreshNoticeNodeCheck(b As Object, c As System.EventArgs) Handles chkIfMsg6.CheckedChanged
		' Node N6 exists only when LoadForm added it, so the early exit covers the case where it
		' was skipped; the " √" suffix marks an enabled notice in the tree.
		panelMessage6.Enabled = chkIfMsg6.Checked
		If tv.Nodes("N6") Is Nothing Then Exit Sub
		tv.Nodes("N6").Text = _authTypes(6) & IIf(chkIfMsg6.Checked, " √", "")
	End Sub

	''' <summary>
	''' 根据前端提示树中获取提示状态的值
	''' </summary>
	Private Sub PreviewSelectedNotice()
		Dim d As TreeNode
		Dim e As CESEnum_wftNoticeType

		d = tv.CurrentNode
		' Node names are "N" plus one digit, so the last character is the notice type number, the
		' same number LoadForm uses as the notice type.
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
		' be and bf start empty and are handed over as the title and body slots before
		' SetNoticeTexts shows them.
		_currentTask.Notices.DefaultNotice(bd, be, bf)
		SetNoticeTexts(bd, be, bf)
	End Sub

	''' <summary>
	''' Each of these six handlers restores the default texts for one fixed notice type.
	''' </summary>
	Private Sub OnDefaultNoticeClick1(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Agree)
	End Sub
	Private Sub OnDefaultNoticeClick2(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Against)
	End Sub
	Private Sub OnDefaultNoticeClick3(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Eliminate)
	End Sub
	Private Sub OnDefaultNoticeClick4(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Recede)
	End Sub
	Private Sub OnDefaultNoticeClick5(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Cancel)
	End Sub
	Private Sub OnDefaultNoticeClick6(ByVal b As Object, ByVal c As System.EventArgs)
		LoadDefaultNotice(CESEnum_wftNoticeType.CESE_wftNotice_Wexin)
	End Sub

	''' <summary>
	''' 根据状态获取状态中的提示前端赋值
	''' </summary>
	Private Sub SetNoticeTexts(ByVal bd As CESEnum_wftNoticeType, ByVal bb As String, ByVal bc As String)
		' Only Agree, Against and Eliminate have a title box; for Recede, Cancel and Wexin the
		' title bb is ignored, and any other type changes nothing.
		If bd = CESEnum_wftNoticeType.CESE_wftNotice_Agree Then
			txtTitle1.Text = ExpandPlaceholders(bb, False)
			txtMessage1.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Against Then
			txtTitle2.Text = ExpandPlaceholders(bb, False)
			txtMessage2.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Eliminate Then
			txtTitle3.Text = ExpandPlaceholders(bb, False)
			txtMessage3.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Recede Then
			txtMessage4.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Cancel Then
			txtMessage5.Text = ExpandPlaceholders(bc, False)
		ElseIf bd = CESEnum_wftNoticeType.CESE_wftNotice_Wexin Then
			txtMessage6.Text = ExpandPlaceholders(bc, False)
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

		' Len returns 0 for Nothing as well, so both empty and Nothing input give "".
		If Len(bb) = 0 Then Return bf
		bf = bb
		bs = DpiScaler.LocalizeText(CStr(34954))

		''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 将输入域或输出域替换成同一的转换
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		be = UBound(_placeholderTokens)
		' Starts at 1 because LoadForm fills both arrays from index 1. With bc False, a token
		' "{vTask}" whose label is X becomes "<bs.X>" wherever "<{vTask}>" appears; with bc True
		' the direction is reversed.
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
			' Count -1 replaces every occurrence, and vbTextCompare ignores case.
			bf = Replace(bf, bh, bi, , -1, vbTextCompare)
		Next

		''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		' 将标签对象替换成内码对象
		''''''''''''''''''''''''''''''''''''''''''''''''''''''''
		For bd = 0 To _workflowFields.Count - 1
			bg = _workflowFields.Item(bd)
			' Only current-table fields are converted. With RttId 3, RtfId 12, DtName "Orders" and
			' RtfName "Amount", bc False turns "<T3.F12>" into "<Orders.Amount>"; bc True turns it
			' back.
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
		' The flag bc is True only for the message editors of Agree, Against and Eliminate; every
		' title editor and the messages of types 4 to 6 pass False.
		EditCustomNotice = bf.ShowAndReturn(bb, bc, bd, _workflowFields, _actorNames, be)
		bf = Nothing
	End Function

	''' <summary>
	''' Each edit handler sends the current box text in and keeps it unchanged when the dialog
	''' reports no change.
	''' </summary>
	Private Sub EditNotice1Title(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdTitle1.Click
		Dim bd As String

		bd = txtTitle1.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Agree, False, LblTitle1.Text, bd) Then Exit Sub
		txtTitle1.Text = bd
	End Sub

	Private Sub EditNotice2Title(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdTitle2.Click
		Dim bd As String

		bd = txtTitle2.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Against, False, LblTitle2.Text, bd) Then Exit Sub
		txtTitle2.Text = bd
	End Sub

	Private Sub EditNotice3Title(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdTitle3.Click
		Dim bd As String

		bd = txtTitle3.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Eliminate, False, LblTitle3.Text, bd) Then Exit Sub
		txtTitle3.Text = bd
	End Sub

	Private Sub EditNotice1Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdMessage1.Click
		Dim bd As String

		bd = txtMessage1.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Agree, True, LblMessage1.Text, bd) Then Exit Sub
		txtMessage1.Text = bd
	End Sub

	Private Sub EditNotice2Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdMessage2.Click
		Dim bd As String

		bd = txtMessage2.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Against, True, LblMessage2.Text, bd) Then Exit Sub
		txtMessage2.Text = bd
	End Sub

	Private Sub EditNotice3Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdMessage3.Click
		Dim bd As String

		bd = txtMessage3.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Eliminate, True, LblMessage3.Text, bd) Then Exit Sub
		txtMessage3.Text = bd
	End Sub

	Private Sub EditNotice4Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdMessage4.Click
		Dim bd As String

		bd = txtMessage4.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Recede, False, LblMessage4.Text, bd) Then Exit Sub
		txtMessage4.Text = bd
	End Sub

	Private Sub EditNotice5Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdMessage5.Click
		Dim bd As String

		bd = txtMessage5.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Cancel, False, LblMessage5.Text, bd) Then Exit Sub
		txtMessage5.Text = bd
	End Sub
	Private Sub EditNotice6Text(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cmdMessage6.Click
		Dim bd As String

		bd = txtMessage6.Text
		If Not EditCustomNotice(CESEnum_wftNoticeType.CESE_wftNotice_Wexin, False, LblMessage6.Text, bd) Then Exit Sub
		txtMessage6.Text = bd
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
		' bo and bp come back as comma lists of the same length; each bo entry must contain a "."
		' because its second part becomes the label.
		sIdent.GetSysVar(bo, bp)

		bd = Split(bo, ",")
		be = Split(bp, ",")

		''''''''''''''''''''''''''''''''''''''''''''''
		' 初始化变量
		''''''''''''''''''''''''''''''''''''''''''''''
		bg = UBound(be) + 1
		' With bp = "A,B", bg is 2, so both arrays get indexes 0 to 11: 1 and 2 hold system
		' variables, 3 to 11 the nine fixed tokens, and 0 stays unused.
		ReDim _placeholderTokens(bg + 9)
		ReDim _actorNames(bg + 9)

		For bf = 1 To bg
			_actorNames(bf) = Split(bd(bf - 1), ".")(1)
			_placeholderTokens(bf) = be(bf - 1)
		Next
		For bf = 1 To 9
			' The nine fixed labels come from consecutive localized resources, in the same order
			' as the tokens set below.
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

		' Panels 1 to 5 start disabled; panel 6 is enabled only through RefreshNoticeNodeCheck.
		panelMessage1.Enabled = False
		panelMessage2.Enabled = False
		panelMessage3.Enabled = False
		panelMessage4.Enabled = False
		panelMessage5.Enabled = False

		Dim bi As Boolean
		Dim bw As Color
		bi = True
		' bf is the notice type number 1 to 6 throughout this loop.
		For bf = 1 To 6
			If bf = 6 Then
				_authTypes(bf) = DpiScaler.LocalizeText("R60405", "微信钉钉待办提醒")
			Else
				_authTypes(bf) = DpiScaler.LocalizeText(CStr(34965 + bf))
			End If
			bi = True
			' With feature 0 or below, only node N5 is added, so tv.Nodes(0) is then N5.
			If SessionContext.ConnState.loginInfo.feature <= 0 AndAlso bf <> 5 Then
				bi = False
			End If
			If bi Then
				tv.AddNode("N" & bf, _authTypes(bf), "", "", "", False, False, False, bw, -1)
			End If
			' Called on every pass so bk and bl hold this type's defaults before any stored values
			' override them.
			_currentTask.Notices.DefaultNotice(bf, bk, bl)
			' Notices are keyed by the type number as a string; a stored entry checks its box, and
			' only non-empty stored parts replace the defaults.
			If _currentTask.Notices.ContainsKey(CStr(bf)) Then
				Dim bn2 As CESType_wftNotice
				bn2 = _currentTask.Notices.Item(CStr(bf))
				Select Case bn2.NoticeType
					Case CESEnum_wftNoticeType.CESE_wftNotice_Agree
						chkIfMsg1.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Against
						chkIfMsg2.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Eliminate
						chkIfMsg3.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Recede
						chkIfMsg4.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Cancel
						chkIfMsg5.Checked = True
					Case CESEnum_wftNoticeType.CESE_wftNotice_Wexin
						chkIfMsg6.Checked = True
				End Select

				If Len(bn2.NoticeSpec) > 0 Then bl = bn2.NoticeSpec
				If Len(bn2.NoticeTitle) > 0 Then bk = bn2.NoticeTitle
			End If
			SetNoticeTexts(bf, bk, bl)
		Next

		' This runs after the stored settings are loaded, so it overrides them for chkIfMsg5 and
		' chkIfMsg6.
		If _defaultNoticeEnabled Then
			chkIfMsg5.Checked = True
			If SessionContext.ConnState.loginInfo.feature >= 3 Then
				chkIfMsg6.Checked = True
			End If
		End If

		' 默认选择第一个节点，以免前端暂时无选择
		tv.SelectedNode = tv.Nodes(0)
	End Sub
	''' <summary>
	''' Maps notice type n to tab page n - 1; for example, node "N4" is Recede, which selects page
	''' 3. An unknown type leaves page 0.
	''' </summary>
	Private Sub SyncNoticeTypeIndex(ByVal b As System.Object, ByVal c As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
		Dim bd As TreeNode
		Dim be As String
		Dim bf As CESEnum_wftNoticeType
		Dim bg As Integer

		bd = tv.CurrentNode
		be = bd.Name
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
		tabMessage.SelectedIndex = bg
	End Sub
	''' <summary>
	''' Changing the table or column choice clears chkAll, so its check mark never claims a value
	''' not yet applied to the new choice.
	''' </summary>
	Private Sub ClearFlagCheck(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cboTab.SelectedIndexChanged

		chkAll.Checked = False
	End Sub
	Private Sub ClearFlagCheckOnSelect(ByVal b As System.Object, ByVal c As System.EventArgs) Handles cboCol.SelectedIndexChanged
		chkAll.Checked = False
	End Sub
	''' <summary>
	''' Writes the check state into flag column CanEdit + ItemData of every row whose table alias
	''' matches cboTab; for example, ItemData 2 sets column 6.
	''' </summary>
	Private Sub ApplyGridRowEdits(ByVal b As System.Object, ByVal c As System.EventArgs) Handles chkAll.Click
		Dim bd As Integer
		For bd = 0 To grdFlds.RowCount - 1
			If cboTab.Text = grdFlds.Text(bd, GridColumn.TabAlias) Then
				grdFlds.Text(bd, GridColumn.CanEdit + cboCol.ItemData) = (chkAll.CheckState <> Windows.Forms.CheckState.Unchecked)
			End If
		Next bd
	End Sub

	Private Sub UpdateColumnVisibility(ByVal b As System.Object, ByVal c As System.EventArgs) Handles chkSaveRetData.CheckedChanged

		' Columns counts from 0, so column 6 is GridColumn.ClearAtBack. Width 0 and Visible = False are both set.
		grdFlds.Columns(6).Width = IIf(chkSaveRetData.Enabled AndAlso chkSaveRetData.Checked, 100, 0)
		grdFlds.Columns(6).Visible = chkSaveRetData.Enabled AndAlso chkSaveRetData.Checked
		If chkSaveRetData.Enabled AndAlso chkSaveRetData.Checked Then
			' The extra column choice is offered at index 3 only while the column it targets is
			' visible.
			cboCol.AddItem(3, DpiScaler.LocalizeText("R60400"), True)
		Else
			If cboCol.Items.Count > 3 Then
				cboCol.RemoveIndex(3)
			End If
			' Resetting to item 0 keeps a later chkAll click from writing through a removed
			' choice.
			cboCol.SelectedIndex = 0
		End If
	End Sub

	Private Sub SelectTransferWorkflow(ByVal b As System.Object, ByVal c As System.EventArgs) Handles btnSelectProc.Click

		Dim bd As Integer
		Dim be As frmPub_ComboToGrid

		' Tag holds the current workflow id and is 0 when unset; a choice made below stores the
		' chosen key there.
		bd = IIf(txtTransProc.Tag Is Nothing, 0, txtTransProc.Tag)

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
		' With no workflows, the method returns before any dialog opens.
		If cf.Length = 0 Then Exit Sub
		bg = ""
		bn = ""
		bp = New Dictionary(Of String, String)
		For bm = 0 To cf.Length - 1
			' Each entry is "id:name"; ids must be unique, because Dictionary.Add throws on a
			' repeated key.
			bg = cf(bm).Split(":"c)(0)
			bn = cf(bm).Split(":"c)(1)
			bp.Add(bg, bn)
		Next bm
		be = New frmPub_ComboToGrid
		bo = ""
		' On OK, bo is the chosen key, its name is shown, and LoadTasks loads that workflow's
		' tasks.
		If be.ShowAndReturn(DpiScaler.LocalizeText("R62300", "选择转填流程"), DpiScaler.LocalizeText("R26802", "工作流"), bp, bo) = Windows.Forms.DialogResult.OK Then
			txtTransProc.Tag = bo
			txtTransProc.Text = bp.Item(bo)
			LoadTasks(bo)
		End If
	End Sub

	Private Sub PickSelectedUsers(ByVal b As System.Object, ByVal c As System.EventArgs) Handles btnSelectUser.Click
		Dim bd As String
		Dim be, bf, bg As String
		Dim bh As UserSimples

		bd = ""
		bg = ""
		be = ""
		bf = ""
		bh = Nothing
		' On success, bh carries the chosen users, and their names are shown.
		If SelectionDialogs.SelectUser(_selectedField, bh, "", 0, "", True) Then
			txtUserName.Text = bh.UserNames
		End If
	End Sub

	Private Sub OnUserAuthChanged(ByVal b As System.Object, ByVal c As System.EventArgs) Handles UserAuthCheckBox.CheckedChanged
		btnSelectUser.Enabled = UserAuthCheckBox.Checked
	End Sub

	Private Sub UpdateCheckedDependency(ByVal b As System.Object, ByVal c As System.EventArgs) Handles chkTempSave.CheckedChanged
		' chkOtherVisible stays disabled and unchecked unless chkTempSave is checked and
		' cboTaskType.ItemData is not 1.
		If Not chkTempSave.Checked OrElse cboTaskType.ItemData = 1 Then
			chkOtherVisible.Enabled = False
			chkOtherVisible.Checked = False
		Else
			chkOtherVisible.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Same rule as the CheckedChanged handler, plus chkOtherVisible is turned off whenever
	''' chkTempSave itself becomes disabled.
	''' </summary>
	Private Sub UpdateEnabledDependency(ByVal b As System.Object, ByVal c As System.EventArgs) Handles chkTempSave.EnabledChanged
		If Not chkTempSave.Enabled OrElse Not chkTempSave.Checked OrElse cboTaskType.ItemData = 1 Then
			chkOtherVisible.Enabled = False
			chkOtherVisible.Checked = False
		Else
			chkOtherVisible.Enabled = True
		End If
	End Sub

	''' <summary>
	''' The popClear event passes the row and column of the cell to blank.
	''' </summary>
	Private Sub ClearGridCell(ByVal b As System.Int32, ByVal c As System.Int32) Handles grdTrans.popClear
		grdTrans.Text(b, c) = ""
	End Sub

	Private Sub PickRtFields(ByVal b As System.Object, ByVal c As ControlLibrary.BtnPopupEventArgs) Handles grdTrans.popup
		' The early exit on an empty _workflowFields list means the picker never opens without
		' fields.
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
		' Fields are grouped by table id; a field that FindFld cannot resolve is skipped, and each
		' found field gets its table's name in DtName.
		For Each dtFld In _workflowFields
			rtFld = _rtTables.FindFld(dtFld.RtfId)
			If rtFld Is Nothing Then Continue For
			rtFld.DtName = _rtTables.ItemById(rtFld.RttId).Name
			If Not bd.ContainsKey(rtFld.RttId) Then bd.Add(rtFld.RttId, New ESRtFields)
			bd(rtFld.RttId).Add(rtFld)
		Next
		' If no field resolved, there is nothing to offer and the picker stays closed.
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
		If be2.ShowAndReturn(bf, be, "", True) = Windows.Forms.DialogResult.OK AndAlso be <> "" Then

			' Text before the first "|" goes to column 1 and text after it to column 7, the same
			' columns AutoFillFieldNames fills with the qualified name and RtfId.
			grdTrans.Text(grdTrans.CurrentRowIndex, 1) = be.Split("|"c)(0)
			grdTrans.Text(grdTrans.CurrentRowIndex, 7) = be.Split("|"c)(1)
		End If
	End Sub

	Private Sub OnRemindTimeChanged(ByVal b As System.Object, ByVal c As System.EventArgs) Handles chkRmdTime.CheckedChanged
		dtRemindTime0.Enabled = chkRmdTime.Checked
		dtRemindTime1.Enabled = chkRmdTime.Checked
	End Sub

	Private Sub OnPrintChanged(ByVal b As System.Object, ByVal c As System.EventArgs) Handles chkPrint.CheckedChanged
		UpdatePrintTimesEnabled()
	End Sub

	Private Sub OnPrintReadChanged(ByVal b As System.Object, ByVal c As System.EventArgs) Handles chkPrintRead.CheckedChanged
		UpdatePrintTimesEnabled()
	End Sub

	Private Sub UpdatePrintTimesEnabled()
		Dim b As Boolean
		' AndAlso binds tighter than OrElse, so the count box is enabled when either print box is
		' both checked and enabled.
		b = chkPrint.Checked AndAlso chkPrint.Enabled OrElse chkPrintRead.Checked AndAlso chkPrintRead.Enabled
		txtPrintTimes.Enabled = b
		' A disabled count is reset to 0.
		If Not b Then txtPrintTimes.Value = 0
	End Sub

	''' <summary>
	''' 选择字段自动填充内码
	''' </summary>
	Private Sub AutoFillFieldNames(b As Object, c As System.EventArgs) Handles btnMatch.Click
		' Only rows with an empty column 1 are filled, so mappings already made are kept. Column 4
		' text is matched case-insensitively against RtfName, and the first match wins.
		If _workflowFields.Count = 0 Then Exit Sub
		Dim bb, bc As Integer
		For bb = 0 To grdTrans.Rows.Count - 1
			If grdTrans.Text(bb, 1) <> "" Then Continue For
			For bc = 0 To _workflowFields.Count - 1
				If _workflowFields(bc).RtfName = grdTrans.Text(bb, 4) Then
					grdTrans.Text(bb, 1) = _workflowFields(bc).DtName & "." & _workflowFields(bc).RtfName
					grdTrans.Text(bb, 7) = _workflowFields(bc).RtfId
					Exit For
				End If
			Next bc
		Next bb
	End Sub

	Private Sub ClearRowsOnDelete(ByVal b As Object, ByVal c As System.Windows.Forms.KeyEventArgs) Handles grdTrans.KeyDown
		' Delete clears the mapping columns 1 and 7 of every selected row but keeps the rows
		' themselves.
		If c.KeyCode <> Windows.Forms.Keys.Delete Then Exit Sub
		Dim bb As Integer
		For bb = 0 To grdTrans.SelectedRows.Count - 1
			grdTrans.Text(grdTrans.SelectedRows(bb).Index, 1) = ""
			grdTrans.Text(grdTrans.SelectedRows(bb).Index, 7) = ""
		Next
	End Sub

	Private Sub UpdateMatchButtonVisibility(b As Object, c As System.EventArgs) Handles MainTabControl.SelectedIndexChanged
		btnMatch.Visible = False
		If MainTabControl.SelectedIndex > -1 Then
			' btnMatch is visible only while the page named "P5" is selected.
			If MainTabControl.TabPages(MainTabControl.SelectedIndex).Name = "P5" Then btnMatch.Visible = True _
			Else btnMatch.Visible = False
		End If
	End Sub

	Private Sub TestNextExecutor(ByVal b As Object, ByVal c As System.EventArgs) Handles btnTest.Click
		Dim bd As cProcInstRepo
		Dim be As String
		Try
			If Not ValidateInput() Then Exit Sub
			With _currentTask
				' Non-form tasks save their authority settings first, so the test sees the current
				' edits.
				If .TType <> CESEnum_wfTaskType.CESE_Form Then
					SaveAuth()
				End If
			End With

			' Sender and creator default to the logged-in user; the chosen ids persist across
			' clicks and are converted with CInt for the call.
			If String.IsNullOrEmpty(_executorId) Then
				_executorId = SessionContext.ConnState.loginInfo.userId
				txtTestUserSender.Text = SessionContext.ConnState.loginInfo.userName
			End If
			If String.IsNullOrEmpty(_startUserId) Then
				_startUserId = SessionContext.ConnState.loginInfo.userId
				txtTestUserCreater.Text = SessionContext.ConnState.loginInfo.userName
			End If
			bd = New cProcInstRepo
			bd.Connect(SessionContext.ConnState, "", "")
			be = bd.TestTaskUser(_currentTask, CInt(_startUserId), CInt(_executorId), _inputValue, txtInputVal.Text)
			' An empty result means no next executor was found; any exception is reported through
			' EchoError instead of escaping the handler.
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
	''' The sender decides which box and id are set, and only btnSelTestUserCom passes True as the last
	''' argument.
	''' </summary>
	Private Sub PickExecutorUser(ByVal b As Object, ByVal c As System.EventArgs) Handles btnSelTestUserSender.Click, btnSelTestUserCreater.Click, btnSelTestUserCom.Click
		Dim bd As String

		Dim ce As String


		Dim be As UserSimples

		bd = ""
		ce = ""
		be = Nothing
		' bd starts empty and receives the chosen user id, which goes to _executorId, _startUserId
		' or _inputValue depending on the sender.
		If SelectionDialogs.SelectUser(bd, be, "", 0, "", b.Equals(btnSelTestUserCom)) Then
			If b.Equals(btnSelTestUserSender) Then
				txtTestUserSender.Text = be.UserNames
				_executorId = bd
			ElseIf b.Equals(btnSelTestUserCreater) Then
				txtTestUserCreater.Text = be.UserNames
				_startUserId = bd
			Else
				txtTestUserCom.Text = be.UserNames
				_inputValue = bd
			End If
		End If
	End Sub

	Private Sub UpdateFormTitle(ByVal b As Object, ByVal c As System.EventArgs) Handles txtTaskName.TextChanged
		' The title is rebuilt as the localized prefix plus "-" and the task name on every
		' keystroke.
		Me.Text = DpiScaler.LocalizeText("R35000", "流程节点属性") & "-" & txtTaskName.Text
		Me.Refresh()
	End Sub

	''' <summary>
	''' Each rule-query box stays enabled only while its parent box is both enabled and checked, and
	''' it is cleared otherwise. Both CheckedChanged and EnabledChanged re-run this rule.
	''' </summary>
	Private Sub OnCommitByDataChanged(ByVal b As Object, ByVal c As System.EventArgs) Handles chkCommitByData.CheckedChanged
		chkCommitByDataExecRuleQry.Enabled = chkCommitByData.Enabled AndAlso chkCommitByData.Checked
		If Not chkCommitByDataExecRuleQry.Enabled Then chkCommitByDataExecRuleQry.Checked = False
	End Sub
	Private Sub OnAutoSubmitChanged(ByVal b As Object, ByVal c As System.EventArgs) Handles chkAutoSubmit.CheckedChanged
		chkAutoSubmitExecRuleQry.Enabled = chkAutoSubmit.Enabled AndAlso chkAutoSubmit.Checked
		If Not chkAutoSubmitExecRuleQry.Enabled Then chkAutoSubmitExecRuleQry.Checked = False
	End Sub
	Private Sub OnCommitByDataEnabledChanged(ByVal b As Object, ByVal c As System.EventArgs) Handles chkCommitByData.EnabledChanged
		chkCommitByDataExecRuleQry.Enabled = chkCommitByData.Enabled AndAlso chkCommitByData.Checked
		If Not chkCommitByDataExecRuleQry.Enabled Then chkCommitByDataExecRuleQry.Checked = False
	End Sub
	Private Sub OnAutoSubmitEnabledChanged(ByVal b As Object, ByVal c As System.EventArgs) Handles chkAutoSubmit.EnabledChanged
		chkAutoSubmitExecRuleQry.Enabled = chkAutoSubmit.Enabled AndAlso chkAutoSubmit.Checked
		If Not chkAutoSubmitExecRuleQry.Enabled Then chkAutoSubmitExecRuleQry.Checked = False
	End Sub
End Class
End Namespace
