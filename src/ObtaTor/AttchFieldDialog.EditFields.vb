' Builds and fills the field grid of a dialog that edits a table's ordinary fields and attached
' (computed or joined) fields. LoadDataDomains fills _domainItems, which ConfigureGridColumns then
' uses as the data-type drop-down, so it has to run first for that list to have entries. EditField
' either sends an attached field to EditAttchField or opens the property dialog for an ordinary
' field. After a confirmed edit it rewrites the matching grid row, tree node and name-based combos
' while _changeTrackingEnabled is False. Option Compare Text makes every string "=" and "<>" in
' this file case-insensitive.
Option Compare Text

Imports ControlLibrary
Imports ObtaTor

Namespace ObtaTor
Partial Friend Class AttchFieldDialog
	Inherits BaseDialogForm

#Region "字段"

#End Region


#Region "初始化"

	''' <summary>
	''' The grid is rebuilt from scratch, and its columns depend on the table. Each conditional
	''' branch adds the same number of columns (two for the relation pair, three for the domain and
	''' merge group), so the columns that follow sit at the same positions whichever branch runs.
	''' </summary>
	Private Sub ConfigureGridColumns(ByRef b As ESRtTable)
		With Me.FieldGrid
			.ClearCols()

			.AddCol(DpiScaler.LocalizeText("R35962"), 60, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, MyGrid.CESEnum_GridColDataType.cddtStr, DataGridViewContentAlignment.MiddleCenter, -1, , False)	 '类别
			' On a linked-server table the name cannot be edited in the grid.
			.AddCol(DpiScaler.LocalizeText("R35963"), 100, IIf(b.InLinkServer, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, MyGrid.CESEnum_GridColEditStyle.ceeAllowNull), MyGrid.CESEnum_GridColDataType.cddtStr, DataGridViewContentAlignment.MiddleCenter, -1, , False)		 '名称
			.AddCol(DpiScaler.LocalizeText("R35964"), 60, MyGrid.CESEnum_GridColEditStyle.ceeAllowNull, MyGrid.CESEnum_GridColDataType.cddtStr, DataGridViewContentAlignment.MiddleCenter, -1, , False)		 '别名

			' The two relation columns swap order here: without a linked server the visible button
			' column comes first, and with one the hidden zero-width storage column comes first.
			If Not b.InLinkServer Then
				.AddCol(DpiScaler.LocalizeText("R35965"), 120, MyGrid.CESEnum_GridColEditStyle.ceeButtonOnly, , , , , False)			'关系
				.AddCol(DpiScaler.LocalizeText("R35965"), 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)			'关系,隐藏列,用于存储具体的关系(只读)
			Else
				.AddCol(DpiScaler.LocalizeText("R35965"), 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)			'关系,隐藏列,用于存储具体的关系(只读)
				.AddCol(DpiScaler.LocalizeText("R35965"), 120, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)		'关系
			End If

			.AddCol(DpiScaler.LocalizeText("R35966"), 60, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 ' 必填
			.AddCol(DpiScaler.LocalizeText("R21324", "必填条件"), 120, MyGrid.CESEnum_GridColEditStyle.ceeButton, , , , , False)						'标志是否是"必填条件"
			.AddCol(DpiScaler.LocalizeText("R35967"), 90, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 '发起方信息 
			.AddCol(DpiScaler.LocalizeText("R35968"), 60, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 '可空 
			.AddCol(DpiScaler.LocalizeText("R35969"), 90, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 '检测类型
			.AddCol(DpiScaler.LocalizeText("R35970"), 120, MyGrid.CESEnum_GridColEditStyle.ceeButton, , , , , False)		 '检测配置
			.AddCol(DpiScaler.LocalizeText("R35971"), 80, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 '标准数据域 

			' For YW_Direct tables the data domain and merge-dependency columns are still created,
			' but at width 0 and read-only, so they hold values without being editable.
			If b.Style = CESEnum_TabStyle.YW_Direct Then
				.AddCol(DpiScaler.LocalizeText("R35972"), 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)		 '数据域, 隐藏列
				.AddCol("MergeDependFld", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)
				.AddCol(DpiScaler.LocalizeText("R21309", "合并依赖"), 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)
			Else
				.AddCol(DpiScaler.LocalizeText("R35972"), 60, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 '数据域
				.AddCol("MergeDependFld", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)
				.AddCol(DpiScaler.LocalizeText("R21309", "合并依赖"), 60, MyGrid.CESEnum_GridColEditStyle.ceeButton, , , , , False)		 '合并依赖
			End If

			.AddCol(DpiScaler.LocalizeText("R25672"), 90, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 '是否标识  "标记重复提示框"(隐藏)
			.AddCol(DpiScaler.LocalizeText("R59457", "不创建"), 90, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)			 ' 是否标识  "不创建/不显示"(不创建)
			.AddCol("dateAutoPopup", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)	'是否弹出日期控件
			.AddCol(DpiScaler.LocalizeText("R29480", "加密存储"), 90, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 '加密存储
			.AddCol(DpiScaler.LocalizeText("R29481", "显示明文"), 90, MyGrid.CESEnum_GridColEditStyle.ceeDropDown, , , , , False)		 '显示明文
			.AddCol(DpiScaler.LocalizeText("R35973"), 120, MyGrid.CESEnum_GridColEditStyle.ceeButton, , , , , False)	 '域设定
			.AddCol("id", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)
			.AddCol("baseType", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)
			.AddCol("oldName", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)
			.AddCol("stdId", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)

			.AddCol(DpiScaler.LocalizeText("R35950"), 120, MyGrid.CESEnum_GridColEditStyle.ceeAllowNull, , , , , False)		 ' 客户端检测脚本
			.AddCol(DpiScaler.LocalizeText("R21304"), 80, MyGrid.CESEnum_GridColEditStyle.ceeAllowNull, , , , , False)		' 提示信息
			.AddCol(DpiScaler.LocalizeText("R21326", "填写提示"), 80, MyGrid.CESEnum_GridColEditStyle.ceeAllowNull, , , , , False)		 '填写提示
			.AddCol("inputFinger", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)	'录入手势
			.AddCol(DpiScaler.LocalizeText("R21317", "数据格式"), 120, MyGrid.CESEnum_GridColEditStyle.ceeButton, , , , , False)		'数据格式

			' Rows are cleared before freezing. The Name column is found by its localized header,
			' so this lookup relies on the header added with R35963 above.
			.RowCount = 0
			.Columns.Item(DpiScaler.LocalizeText("R35963")).Frozen = True  '冻结Name列

			' These two columns are added after the freeze, so they sit to the right of every
			' earlier column.
			.AddCol("AttchType", 0, MyGrid.CESEnum_GridColEditStyle.ceeReadOnly, , , , , False)
			.AddCol(DpiScaler.LocalizeText("R21337", "表达式"), 120, MyGrid.CESEnum_GridColEditStyle.ceeButton, , , , , False)

			' Linked-server tables get no data-type list. Its items come from _domainItems as
			' filled by LoadDataDomains.
			If Not b.InLinkServer Then
				.SetDropDown(FieldColumn.DataType, _domainItems)
			End If

		End With
	End Sub

	''' <summary>
	''' 初始化"所有数据域","所有库表"
	''' </summary>
	''' <remarks></remarks>
	Private Sub LoadDataDomains()
		' If loading fails, the error is shown and _domainItems keeps whatever it already held.
		Try
			Me._dataDomains = TemplateService.GetAllDataDomains()
		Catch ex As Exception
			ErrorControl.EchoError(ex)
			Return
		End Try

		Dim i As Integer
		' Each domain is filtered by two rules: signature domains are skipped when the login
		' feature level is below 5, and identity domains are never offered. Every remaining domain
		' is appended with its Name as both text and value.
		For i = 0 To _dataDomains.Count - 1
			With _dataDomains(i)
				'签名域只有在M4上才能使用
				If .IsSignature And SessionContext.ConnState.loginInfo.feature < 5 Then
					Continue For
				End If

				'身份标识不允许再从数据域引用
				If Not .IsIdentity Then
					Me._domainItems.Add(New CboItem(.Name, .Name))
				End If
			End With
		Next i
	End Sub

#End Region

#Region "输入字段"

	''' <summary>
	''' 编辑域定义
	''' </summary>
	''' <param name="sQueryPK"></param>
	''' <param name="firstIndex"></param>
	''' <remarks></remarks>
	Private Sub EditField(ByVal sQueryPK As String, Optional ByRef firstIndex As Integer = 0, Optional ByVal bIsAttchField As Boolean = False)
		' sQueryPK is a field name for both the attached-field lookup and the Fields indexer.
		Dim sPK As String = sQueryPK

		Me.TableTree.Focus()
		Me.FieldGrid.Focus()

		'是附件字段
		If bIsAttchField Then
			' Attached fields are matched by name. Because of Option Compare Text, "Amount"
			' matches "AMOUNT".
			Dim aField As ESAttchField = Me._currentTable.AttchFields.Find(Function(v As ESAttchField) v.Name = sPK)
			If aField Is Nothing Then
				Return
			End If

			'查询附件字段
			Me._changeTrackingEnabled = False
			Me.EditAttchField(aField)
			Me._changeTrackingEnabled = True
			Return
		End If

		' An unknown field name raises an error carrying the R35974 message with the name filled
		' in, and it propagates to the caller.
		Dim dsp As ESRtField = Me._currentTable.Fields(sPK)
		If dsp Is Nothing Then
			Err.Raise(-1, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R35974"), sPK))
		End If

		Dim daForm As New FieldPropertyDialog
		' firstIndex is passed ByRef through to the dialog. The grid, tree and flags are touched
		' only when the dialog returns OK.
		If daForm.ShowFieldDialog(dsp, Me._currentTable, Me._rtTables, firstIndex) = DialogResult.OK Then
			Dim lRow As Integer
			Me._changeTrackingEnabled = False
			For lRow = 0 To Me.FieldGrid.RowCount - 1
				' The row is located by converting its hidden FldId text to Double and comparing
				' it with the field's Id. Only the first match is refilled.
				If CDbl(Me.FieldGrid.Text(lRow, FieldColumn.FldId)) = dsp.Id Then
					Me.FillFieldRow(lRow, dsp)
					Exit For
				End If
			Next lRow

			'名称可能修改
			If daForm._nameChanged Then
				Me.TableTree.GetNode(BuildNodeKey(NodeKind.Field, dsp.Id)).Text = dsp.Name
				If Me._currentNode.NodeKey = BuildNodeKey(NodeKind.Field, dsp.Id) Then
					Me._currentNode.SelectedName = dsp.Name
				End If

				Me.LoadSortCombos(Me._currentTable)
				Me.SetupGroupColumns(Me._currentTable)
			End If
			Me._changeTrackingEnabled = True

			' Or keeps _isDirty True once it has been set. Only a data-range or name change sets
			' it, while any confirmed edit marks the template changed.
			Me._isDirty = Me._isDirty Or daForm._dataRangeChanged Or daForm._nameChanged
			Me._templateChanged = True
		End If
		daForm = Nothing
	End Sub

#End Region

#Region "输入计算字段"

	''' <summary>
	''' Computed fields use the compute dialog, and on OK the row's name, old name and expression
	''' cells are rewritten before resyncing. Every other attached type uses the join dialog and
	''' only resyncs.
	''' </summary>
	Private Sub EditAttchField(ByVal aField As ESAttchField)
		If aField Is Nothing Then
			Return
		End If

		If aField.AttchType = CESEnum_AttchFldType.Compute Then
			Dim fmCmp As New frmDgn_AttchFldCompute

			If fmCmp.ShowAndReturn(Me._currentTable, aField) = DialogResult.OK Then
				For lRow As Integer = 0 To Me.FieldGrid.RowCount - 1
					If CDbl(Me.FieldGrid.Text(lRow, FieldColumn.FldId)) = aField.Id Then
						Me.FieldGrid.Text(lRow, FieldColumn.FldName) = aField.Name
						' The old-name cell is set to the new name, so the row's baseline name
						' matches what is now stored.
						Me.FieldGrid.Text(lRow, FieldColumn.OldName) = aField.Name
						Me.FieldGrid.Text(lRow, FieldColumn.Attch) = aField.AttchExpr
						Exit For
					End If
				Next lRow
				Me.FieldGrid.RefreshEdit()
				Me.SyncAttachFields(Me._currentTable)
			End If
		Else
			Dim fmJoin As New frmDgn_AttchFldJoin
			If fmJoin.ShowAndReturn(Me._currentTable, aField) = DialogResult.OK Then
				Me.SyncAttachFields(Me._currentTable)
			End If
		End If

	End Sub

#End Region


#Region "辅助"

#Region "选择关系后的按钮字符串"

	''' <summary>
	''' Builds the text shown on the relation button. Enum expands references in the first link's
	''' URL, Text shows the first URL or "..." when it is empty, and Query shows the first link's
	''' name. UseText joins all link names, for example links A and B give "A,B". NULL and other
	''' types give "". Enum, Text and Query read Item(0), so they need at least one link.
	''' </summary>
	Private Function GetLinkText(ByVal aType As Enum_LinkType, ByVal aCol As ESRtFldLinks) As String
		Dim sResult As String = "", i As Integer
		Select Case aType
			Case Enum_LinkType.NULL
				sResult = ""
			Case Enum_LinkType.Enum
				sResult = Me.ExpandFieldReferences(aCol.Item(0).LinkToUrl)
			Case Enum_LinkType.Text
				sResult = IIf(String.IsNullOrEmpty(aCol.Item(0).LinkToUrl), DpiScaler.LocalizeText("R25640", "..."), aCol.Item(0).LinkToUrl)
			Case Enum_LinkType.Query
				sResult = aCol.Item(0).LinkRtName
			Case Enum_LinkType.UseText
				For i = 0 To aCol.Count - 1
					sResult = sResult & IIf(sResult = "", aCol.Item(i).LinkRtName, "," & aCol.Item(i).LinkRtName)
				Next i
			Case Else
		End Select

		Return sResult

	End Function

#End Region

	''' <summary>
	''' An AttchType cell other than "0" means the row is an attached field itself, so it is matched
	''' by field id. "0" matches the attached field bound to the row's field. Find returns Nothing
	''' when no attached field matches.
	''' </summary>
	Private Function FindAttchFieldAtRow(ByVal lRow As Integer) As Object
		Dim rowFilter As New GridRowFilter
		rowFilter.RowIndex = lRow
		rowFilter.Dialog = Me

		Dim attchCheck As Boolean = (Me.FieldGrid.Text(rowFilter.RowIndex, FieldColumn.AttchType) <> "0")

		'查找 ESAttchField 对象
		Dim aField As ESAttchField
		If attchCheck Then
			aField = Me._currentTable.AttchFields.Find(AddressOf rowFilter.MatchesRowFieldId)
		Else
			aField = Me._currentTable.AttchFields.Find(AddressOf rowFilter.MatchesRowBindRtfId)
		End If

		Return aField
	End Function

#End Region

#Region "删除附件字段"

	''' <summary>
	''' The stored record is deleted first. On failure the repository error is raised, and the
	''' in-memory list and tree stay unchanged.
	''' </summary>
	Private Sub DeleteAttchField(ByVal aAttchField As ESAttchField)

		Dim repo As ESAttchFieldRepo
		repo = New ESAttchFieldRepo
		repo.Connect(SessionContext.ConnState)
		If Not repo.Delete(aAttchField.Id) Then
			Err.Raise(repo.ErrNumber, , repo.ErrDescription)
		End If

		Me._currentTable.AttchFields.Remove(aAttchField)
		Me.TableTree.Remove(BuildNodeKey(NodeKind.AttchFld, aAttchField.Id))
	End Sub

#End Region

	''' <summary>
	''' Any runtime error jumps to L0 and is reported with the form caption. The right-button branch
	''' has no statements, so the handler returns without changing the selection.
	''' </summary>
	Private Sub OnTreeMouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableTree.MouseUp
		On Error GoTo L0
		'当右键点击时, 不改变树节点的选择状态
		If e.Button = MouseButtons.Right Then
		End If
		Return

L0:
		ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True)
	End Sub


End Class
End Namespace
