' Provides a grid editor for filter conditions: it loads saved filter XML into editable rows, and
' BuildFilterXml turns the rows back into filter XML plus a readable text. Init builds the
' fourteen columns and their dropdown lists, loads the saved conditions, and then loads the table
' metadata used to decide which operators a row may offer. In simple mode, rows are joined by one
' and/or choice stored as an op attribute on the root. In advanced mode, each row carries its own
' brackets and logic and the root has no op attribute, which is how LoadFilterXml tells the two
' modes apart. Value cells are edited through overlay controls created in
' grd_EditingControlShowing and copied back in grd_CellEndEdit, so these two handlers share mCbo
' and mCboDate. Under Option Compare Text every string comparison here, such as against
' "lockstate" or "and", ignores case.
Option Compare Text

Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.Xml


Namespace ExcelUI
Public Class uo_DataFilter

	''' <summary>
	''' Members start at 1 and follow the order in which GridInit adds its columns, so each value
	''' doubles as the column number passed to grd. The code mixes these members with literal
	''' numbers: 1 is LeftBracket, 4 is FullName, 5 is Op, 7 is V2, 8 is RightBracket, 9 is Logic,
	''' 13 is DataType and 14 is ItemData.
	''' </summary>
	Private Enum FilterColumn
		''' <summary>
		''' 左括号
		''' </summary>
		LeftBracket = 1
		''' <summary>
		''' 表名 
		''' </summary>
		TabName
		''' <summary>
		''' 字段名
		''' </summary>
		FldName
		''' <summary>
		''' 全名
		''' </summary>
		FullName
		''' <summary>
		''' 比较值
		''' </summary>
		Op
		''' <summary>
		''' 值1
		''' </summary>
		V1
		''' <summary>
		''' 值2
		''' </summary>
		V2
		''' <summary>
		''' 右括号
		''' </summary>
		RightBracket
		''' <summary>
		''' Column 9 stores "and" or "or", the values of the mlsLogic list.
		''' </summary>
		Logic
		''' <summary>
		''' Column 10 holds the table id that readTables' collection is searched by when the
		''' operator list is built.
		''' </summary>
		RttId
		''' <summary>
		''' Column 11 holds the field id. It can also hold "lockstate", which switches a row to the
		''' lock-state value list and a fixed Equal operator.
		''' </summary>
		RtfId
		''' <summary>
		''' Flow,Form,Tmp...等
		''' </summary>
		FType
		''' <summary>
		''' 字段数据类型
		''' </summary>
		DataType
		''' <summary>
		''' 子类型
		''' </summary>
		ItemData
	End Enum

	''' <summary>
	''' Holds the XML of selectable tables and fields. Its root carries rtId, its children are table
	''' nodes with name and id, and their children are field nodes with id, name and dataType.
	''' readTables, SetFilterTextOfRows and the Add button all read it.
	''' </summary>
	Dim mTabsXml As String
	''' <summary>
	''' Holds the saved filter XML handed to Init. It is only read once, by LoadFilterXml.
	''' </summary>
	Dim mFilter As String
	''' <summary>
	''' Passed to the field-selection dialog when the Add button is clicked.
	''' </summary>
	Dim mType As CesEnum_FilterType
	''' <summary>
	''' Holds the date-period choices for the V1 overlay on date rows. Each item carries an integer
	''' that is written to the ItemData column: -1 for the blank item, 1 to 6, 7, and 0 last.
	''' </summary>
	Dim mItemsDateBetween As ArrayList
	'隐藏COLUMNS  FColName=>精简字段名,FType=>数据来源,FRttId=>表Id,FRtfId=>字段Id
	' FDataType=>字段数据类型(R28053等),FItemData=>不同数据类型附加信息:如在日期型字段中表示日期类型如本月,今年等
	Dim mlsLockState As ArrayList
	''' <summary>
	''' Holds the opening-bracket choices, from none up to three. IsValidCondition concatenates them
	''' with the closing brackets to check nesting.
	''' </summary>
	Dim mlsBrackets As ArrayList
	Dim mlsBrackets2 As ArrayList	'右括号
	Dim mlsLogic As ArrayList
	''' <summary>
	''' Holds the combo overlay for the V1 cell while it is being edited. It is set in
	''' grd_EditingControlShowing, and grd_CellEndEdit copies its text to the cell and sets it back
	''' to Nothing.
	''' </summary>
	Dim mCbo As DataGridViewComboBoxEditingControl
	''' <summary>
	''' Holds the calendar overlay for V1 or V2 date ranges. grd_CellEndEdit writes its value to the
	''' cell and clears it.
	''' </summary>
	Dim mCboDate As ControlLibrary.DataGridViewCalendarEditingControl
    Dim mSearchBox As ControlLibrary.SearchBoxControl = New ControlLibrary.SearchBoxControl
    ''' <summary>
    ''' Holds the table collection from readTables. It starts empty, so until Init has run, the
    ''' count operator is never offered.
    ''' </summary>
    Dim mdicRtTables As ESRtTables = New ESRtTables
    ''' <summary>
    ''' Initialises the control with only a field list: no saved filter, the CesTmp type, and simple
    ''' mode.
    ''' </summary>
    Public Overloads Sub Init(ByVal tabsXml As String)
		Init(tabsXml, "", CesEnum_FilterType.CesTmp, False)
	End Sub

	''' <summary>
	''' Runs the whole start-up sequence. GridInit must come before LoadFilterXml, because rows can
	''' only be written once the columns and dropdowns exist.
	''' </summary>
	Public Overloads Sub Init(ByVal tabsXml As String, ByVal filter As String, ByVal type As CesEnum_FilterType, ByVal advChecked As Boolean)
		MyBase.Init()
		mTabsXml = tabsXml
		mFilter = filter
		mType = type

		' With a saved filter, the mode comes from the XML (LoadFilterXml) and advChecked is
		' ignored. Setting ChkAdv here raises its CheckedChanged event before the grid has
		' columns, which is why ShowBtns returns early when the column count is zero.
		If String.IsNullOrEmpty(mFilter) Then
			ChkAdv.Checked = advChecked
		End If

		GridInit()
		LoadFilterXml(mFilter)

		' The table metadata is loaded last. It is only needed when an Op cell is edited, not
		' while the rows are being built.
		readTables()
	End Sub

	'过滤器列数
	' 1	括号
	' 2	表名
	' 3	字段名
	' 4	全名
	' 5	比较值
	' 6	值1
	' 7	值2
	' 8	括号
	' 9	逻辑
	' 10	得到表数据的tabId
	' 11	得到字段数据的fldId
	' 12	数据来源
	' 13	字段数据类型
	' 14	子类型
	Private Sub GridInit()
		' Adds the fourteen columns in the order of FilterColumn. Width 0 hides a column: the
		' brackets, full name and logic columns are widened later by ShowBtns, and columns 10 to
		' 14 stay hidden as data carriers.
		With grd
			.ClearCols()
			'隐藏COLUMNS  FColName=>中文字段名,FRtTName=>表名,FRtfName=>字段名,FRttId=>表Id,FRtfId=>字段Id
			' FDataType=>字段数据类型(R28053等),FItemData=>不同数据类型附加信息:如在日期型字段中表示日期类型如本月,今年等
			.AddCol("(", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.NumBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)	'左括号
			.AddCol(DpiScaler.LocalizeText(27509), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '表名
			.AddCol(DpiScaler.LocalizeText(27510), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '字段
			.AddCol(DpiScaler.LocalizeText(27510), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '全名
			.AddCol(DpiScaler.LocalizeText(27511), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.NumBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)  '比较值
			.AddCol(DpiScaler.LocalizeText(27512), 180, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.PopupCalendar, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   'Value1
			.AddCol(DpiScaler.LocalizeText(27513), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) 'Value2
			.AddCol(")", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.NumBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)	'右括号
			.AddCol(DpiScaler.LocalizeText("R27552", "逻辑"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.NumBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '逻辑
			.AddCol(DpiScaler.LocalizeText(27514), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '得到表数据的tabId
			.AddCol(DpiScaler.LocalizeText(27515), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '得到字段数据的fldId
			.AddCol(DpiScaler.LocalizeText(27516), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '数据来源
			.AddCol(DpiScaler.LocalizeText(27517), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '字段数据类型
			.AddCol(DpiScaler.LocalizeText(27518), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '字段.ItemData表示日期类型如本月,今年等
		End With
		' Right-aligns the left-bracket column so that "((" sits next to the field name that
		' follows it.
		grd.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight

		' The initial Op dropdown includes the count operator. The per-cell list is rebuilt when
		' the cell is edited, where count may be left out.
		grd.SetDropDown(5, GetCboOp(True))

		Const cboXmlb As Integer = 1
        mItemsDateBetween = New ArrayList
		Dim p As New ControlLibrary.CboItem(" ", -1)
        mItemsDateBetween.Add(p)
        ' Adds the six periods whose texts are consecutive resource ids. For example, i = 3 gives
        ' text 27525 and value 3, so value 1 (text 27523) is the default SetList writes for a new
        ' date row.
        For i = cboXmlb To 6
            p = New ControlLibrary.CboItem(DpiScaler.LocalizeText(27523 + i - cboXmlb), i)
            mItemsDateBetween.Add(p)
        Next
        p = New ControlLibrary.CboItem(DpiScaler.LocalizeText(27548, "明天"), 7)
        mItemsDateBetween.Add(p)
        ' The item with value 0 is the one for which the date is kept in V2. SetDdlDateItemData
        ' then makes V2 editable, and BuildFilterXml prints V2 instead of V1.
        p = New ControlLibrary.CboItem(DpiScaler.LocalizeText(27529), 0)
        mItemsDateBetween.Add(p)
        mlsLockState = New ArrayList
		' The lock-state values are space-separated code lists that StateCrl translates to and
		' from the display texts.
		mlsLockState.Add(New ControlLibrary.CboItem(" ", ""))
		mlsLockState.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R27550", "锁定"), "1 2"))
		mlsLockState.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R27551", "未锁"), "0 3 4"))

		mlsBrackets = New ArrayList
		mlsBrackets.Add(New ControlLibrary.CboItem(""))
		mlsBrackets.Add(New ControlLibrary.CboItem("("))
		mlsBrackets.Add(New ControlLibrary.CboItem("(("))
		mlsBrackets.Add(New ControlLibrary.CboItem("((("))
		grd.SetDropDown(1, mlsBrackets)

		mlsBrackets2 = New ArrayList
		mlsBrackets2.Add(New ControlLibrary.CboItem(""))
		mlsBrackets2.Add(New ControlLibrary.CboItem(")"))
		mlsBrackets2.Add(New ControlLibrary.CboItem("))"))
		mlsBrackets2.Add(New ControlLibrary.CboItem(")))"))
		grd.SetDropDown(8, mlsBrackets2)

		mlsLogic = New ArrayList
		' The display text is localized, while the stored value is always the literal "and" or
		' "or".
		mlsLogic.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R27502", "并且"), "and"))
		mlsLogic.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R27503", "或者"), "or"))
		grd.SetDropDown(9, mlsLogic)
	End Sub

	'根据XML内容初始化GRID
	Friend Sub LoadFilterXml(ByVal filter As String, Optional ByVal init As Boolean = True)
		' Starts from the current checkbox so that an empty filter leaves the mode as Init set it.
		Dim op As Boolean = ChkAdv.Checked
		' Clears all existing rows first, so the grid always mirrors just this filter.
		grd.RowCount = 0
		If filter.Length > 0 Then
			Dim nXml As XmlDocument = New XmlDocument
			nXml.XmlResolver = Nothing
			nXml.LoadXml(filter)
			If nXml IsNot Nothing Then
				Dim NewNode As XmlElement = nXml.DocumentElement
				If NewNode.ChildNodes.Count > 0 Then
					' Advanced mode is recognised by the absence of the op attribute on the root,
					' because BuildFilterXml writes that attribute only in simple mode.
					op = Not NewNode.HasAttribute("op")
					rdoAnd.Checked = (PubFunc.getNodeAttr(NewNode, "op", "and") = "and")
					rdoOr.Checked = Not rdoAnd.Checked
					ChkAdv.Checked = op
					Dim j As Integer
					' Sizes the grid to one row per cond element before filling the rows by index
					' j.
					grd.RowCount = NewNode.ChildNodes.Count
					j = 0
					Dim fldName As String
					' Condition rows with a type other than 0 show this fixed localized label as
					' their table name, and their field label comes from rtfId.
					Dim s2 As String = DpiScaler.LocalizeText(25704)
					Dim tabName As String
					' v1 and v2 are declared outside the loop. When init is False they stay empty
					' for every row, so only the structure of the filter is restored and no
					' values.
					Dim v1 As String = ""
					Dim v2 As String = ""
					Dim dataType As CESEnum_BaseType
					With grd
						For Each xn As XmlElement In NewNode.ChildNodes
							If CInt(xn.GetAttribute("type")) = 0 Then
								tabName = xn.GetAttribute("rtTName")
								fldName = xn.GetAttribute("rtfName")
							Else
								tabName = s2
								fldName = DataFilterFunc.ResolveFilterLabel(xn.GetAttribute("rtfId"))
							End If
							dataType = CType(CInt(xn.GetAttribute("dataType")), CESEnum_BaseType)
							' SetList runs before SetRow. It sets the read-only state of V1 and V2
							' and may write defaults, and SetRow then overwrites those defaults
							' with the saved values. The opposite order would wipe saved values
							' for operators that clear V1 or V2.
							SetList(j, dataType, CType(CInt(xn.GetAttribute("op")), CESEnum_CompOp))
							If dataType = CESEnum_BaseType.CS_DATETIME AndAlso Not String.IsNullOrEmpty(xn.GetAttribute("itemData")) Then
								' Records the date period and locks or unlocks V2 to match it.
								' SetRow afterwards writes the same itemData again.
								SetDdlDateItemData(j, CType(CInt(xn.GetAttribute("itemData")), CesEnum_FilterDateType))
							End If
							If init Then
								v1 = xn.GetAttribute("v1")
								v2 = xn.GetAttribute("v2")
							End If
							' The full-name column is built as table.field, and BuildFilterXml
							' later splits it on the dot. A row without its own logic attribute
							' inherits the root op, which is empty in advanced mode.
							.SetRow(j, PubFunc.getNodeAttr(xn, "leftBracket", ""), tabName, fldName, String.Format("{0}.{1}", tabName, fldName), CInt(xn.GetAttribute("op")),
									v1, v2, PubFunc.getNodeAttr(xn, "rightBracket", ""), PubFunc.getNodeAttr(xn, "logic", NewNode.GetAttribute("op")),
									xn.GetAttribute("rttId"),
									xn.GetAttribute("rtfId"), xn.GetAttribute("type"), xn.GetAttribute("dataType"), xn.GetAttribute("itemData"))

							' The lock-state row always compares with Equal. Its data type is
							' forced to 2 and its stored codes (for example "1 2") are turned back
							' into the display text.
							If xn.GetAttribute("rtfId") = "lockstate" Then	'如果为锁定状态字段
								.CellReadonly(j, FilterColumn.Op) = True
								.Value(j, FilterColumn.Op) = CInt(CESEnum_CompOp.CS_Equal)
								.Text(j, FilterColumn.DataType) = CStr(2)
								If init Then
									.Text(j, FilterColumn.V1) = StateCrl(xn.GetAttribute("v1"), True)
								End If
							End If

							j += 1
						Next
					End With
				End If
			End If
		End If
		' In simple mode, every field in the table XML that is not yet a row gets an empty row, so
		' the user sees all available fields.
		If Not op Then SetFilterTextOfRows()
		grd.AutoResizeColumn(FilterColumn.FullName)
	End Sub

	'读取表格数据
	Private Sub readTables()
		Dim tableName As String
		' Does nothing without a field list. Otherwise it reads rtId from the root and loads that
		' table collection.
		If String.IsNullOrEmpty(mTabsXml) Then Exit Sub
        Dim nXml As XmlDocument = New XmlDocument
        nXml.XmlResolver = Nothing
        nXml.LoadXml(mTabsXml)
		If nXml Is Nothing Then Exit Sub
		Dim NewNode As XmlElement = nXml.DocumentElement
		If NewNode.ChildNodes.Count = 0 Then Exit Sub
		tableName = PubFunc.getNodeAttr(NewNode, "rtId", "")
		If Not String.IsNullOrEmpty(tableName) Then mdicRtTables = DeptQuery.GetRtTables(tableName)
	End Sub

	''' <summary>
	''' 返回运算符列表
	''' </summary>
	''' <param name="allowbetween">是否允许有记录数运算符</param>
	''' <returns></returns>
	Private Function GetCboOp(ByVal allowbetween As Boolean) As ArrayList
		' Lists the operators from CS_Equal through CS_repeat in enum order, each item carrying
		' its integer value. Count is appended last and only on request.
		Dim ls As New ArrayList
		Dim p As ControlLibrary.CboItem
		For i As Integer = CESEnum_CompOp.CS_Equal To CESEnum_CompOp.CS_repeat
			p = New ControlLibrary.CboItem(DataFilterFunc.CompareOpText(CType(i, CESEnum_CompOp)), i)
			ls.Add(p)
		Next
		If allowbetween Then
			p = New ControlLibrary.CboItem(DataFilterFunc.CompareOpText(CESEnum_CompOp.CS_count), CInt(CESEnum_CompOp.CS_count))
			ls.Add(p)
		End If
		Return ls
	End Function

	''' <summary>
	''' Adds a row for each field of mTabsXml whose id is not already present in the RtfId column,
	''' searching from row 0. Field ids must be numeric because CInt is applied to them. New rows
	''' get the default operator, the "and" logic, type 0 and a read-only V2.
	''' </summary>
	Private Sub SetFilterTextOfRows()
		If String.IsNullOrEmpty(mTabsXml) Then Exit Sub
        Dim nXml As XmlDocument = New XmlDocument
        nXml.XmlResolver = Nothing
        nXml.LoadXml(mTabsXml)
		If nXml Is Nothing Then Exit Sub
		Dim NewNode As XmlElement = nXml.DocumentElement
		If NewNode.ChildNodes.Count = 0 Then Exit Sub
		Dim tName As String
		With grd
            For Each tNode As XmlElement In NewNode.ChildNodes
                tName = tNode.GetAttribute("name")
                Dim tId = tNode.GetAttribute("id")
                For Each xn As XmlElement In tNode.ChildNodes
                    ' FindRow returns a negative index when nothing matches, so the Not ... >= 0
                    ' test means "field missing".
                    If Not .FindRow(FilterColumn.RtfId, CInt(xn.GetAttribute("id")), 0) >= 0 Then
                        .RowCount += 1
                        .SetRow(.RowCount - 1, _
                        "", _
                        tName, _
                        xn.GetAttribute("name"), _
                        tName & "." & xn.GetAttribute("name"), _
                        GetDdlOp(CType(CInt(xn.GetAttribute("dataType")), CESEnum_BaseType)), _
                        "", "", "", "and", tId, xn.GetAttribute("id"), 0, xn.GetAttribute("dataType"))
                        .CellReadonly(.RowCount - 1, 7) = True
                    End If
                Next
            Next
		End With
	End Sub

	''' <summary>
	''' 根据字段数据类型,返回默认运算符
	''' </summary>
	''' <param name="dataType"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Private Function GetDdlOp(ByVal dataType As CESEnum_BaseType) As Integer
		' Data types 2 and 8 default to CS_CONTAIN, and every other type defaults to CS_Equal.
		Return If(dataType = 2 Or dataType = 8, CESEnum_CompOp.CS_CONTAIN, CESEnum_CompOp.CS_Equal)
	End Function

    ''' <summary>
    ''' Appends the cond elements returned by the field dialog to the end of the grid, without
    ''' touching existing rows. Each new row gets the default operator for its data type, empty
    ''' values, and a read-only V2.
    ''' </summary>
    Friend Sub AppendFilterXml(ByVal filter As String)
        If filter.Length = 0 Then Exit Sub
        Dim nXml As XmlDocument = New XmlDocument
        nXml.XmlResolver = Nothing
        nXml.LoadXml(filter)
        If nXml Is Nothing Then Exit Sub
        Dim NewNode As XmlElement = nXml.DocumentElement
        If NewNode.ChildNodes.Count = 0 Then Exit Sub
        Dim op As String = "and"
        ' In advanced mode without brackets, all rows share one logic value (see
        ' grd_SelectedIndexChanged), so new rows copy row 0's value. In every other case they
        ' default to "and".
        If ChkAdv.Checked Then
            Dim b = HasCondition()
            If Not b AndAlso grd.RowCount > 0 Then op = CStr(grd.Value(0, FilterColumn.Logic))
        End If
        Dim j As Integer = grd.RowCount
        grd.RowCount += NewNode.ChildNodes.Count
        For Each xn As XmlElement In NewNode.ChildNodes
            grd.SetRow(j, "", xn.GetAttribute("rtTName"), xn.GetAttribute("rtfName"), xn.GetAttribute("rtTName") & "." & xn.GetAttribute("rtfName"), _
            GetDdlOp(CType(CInt(xn.GetAttribute("dataType")), CESEnum_BaseType)), _
            "", "", "", op, _
            xn.GetAttribute("rttId"), xn.GetAttribute("rtfId"), xn.GetAttribute("type"), xn.GetAttribute("dataType"))
            ' Column 7 is V2. For the lock-state field, column 5 (Op) is also locked to Equal, as
            ' in LoadFilterXml.
            grd.CellReadonly(j, 7) = True
            If xn.GetAttribute("rtfId") = "lockstate" Then	'如果为锁定状态字段
                grd.CellReadonly(j, 5) = True '不允许再选择比较符
                grd.Value(j, 5) = CInt(CESEnum_CompOp.CS_Equal)
            End If
            j += 1
        Next
        grd.AutoResizeColumn(FilterColumn.FullName)
    End Sub

    ''' <summary>
    ''' Returns True as soon as any row has an opening or closing bracket, which is taken as the
    ''' sign that bracket grouping is in use. An empty grid returns False.
    ''' </summary>
    Private Function HasCondition() As Boolean
		If grd.RowCount = 0 Then Return False
		For i = 0 To grd.RowCount - 1
			If grd.Text(i, FilterColumn.LeftBracket) <> "" OrElse grd.Text(i, FilterColumn.RightBracket) <> "" Then Return True
		Next
		Return False
	End Function

	''' <summary>
	''' 把GRID中的内容生成XML
	''' </summary>
	''' <param name="rtn">XML内容</param>
	''' <returns>是否有效</returns>
	''' <remarks></remarks>
	Friend Function BuildFilterXml(ByRef rtn As String) As Boolean
		' Same as the two-argument form, with the readable text thrown away.
		Return BuildFilterXml(rtn, "")
	End Function

    ''' <summary>
    ''' Returns False and leaves rtn empty when the brackets do not match, when a numeric field has
    ''' a non-numeric value, when a count expression is malformed, or, in advanced mode, when a row
    ''' lacks its value. In simple mode, incomplete rows are just skipped. On success, rtn holds the
    ''' filter XML, or stays empty when no row qualified.
    ''' </summary>
    Friend Function BuildFilterXml(ByRef rtn As String, ByRef retHtml As String) As Boolean
        Dim ret As Boolean = False
        Dim op, lastValue, sOp As String
        Dim op1 As String = ""
        Dim advChecked As Boolean = ChkAdv.Checked
        If advChecked AndAlso Not IsValidCondition() Then Return False
		Dim NewNode As XmlElement
        Dim opCnt As Integer
		Dim sFullName As String
        sOp = DpiScaler.LocalizeText(27543)
        ' Resource 27502 is the "and" text and 27503 the "or" text (the same ids as mlsLogic),
        ' chosen by adding 0 or 1.
        Dim s1 As String = DpiScaler.LocalizeText(27502 + IIf(rdoOr.Checked, 1, 0))
        rtn = ""
        retHtml = ""
        Dim XmlNodeTree As New XmlDocument
        Dim RootNode As XmlElement = XmlNodeTree.CreateElement("filter")
        ' The op attribute is written only in simple mode, which is the marker LoadFilterXml later
        ' uses to pick the mode.
        If Not advChecked Then RootNode.SetAttribute("op", IIf(rdoAnd.Checked, "and", "or"))

        opCnt = grd.RowCount
        For i As Integer = 0 To opCnt - 1
            Dim op2 As Integer = grd.Text(i, 5)
            Dim v1 = Trim(grd.Text(i, FilterColumn.V1))
            Dim v2 = Trim(grd.Text(i, FilterColumn.V2))
            ' Operators 9, 10 and 11 need no value. For example, op 3 with an empty V1 jumps to
            ' nexti, while op 10 with an empty V1 carries on. Op 0 means no operator was chosen.
            If op2 = 0 OrElse (op2 <> 10 AndAlso op2 <> 9 AndAlso op2 <> 11 AndAlso v1 = "") Then
                GoTo nexti
            End If
            ' Operator 7 also needs V2. Without it, the row falls to the Else branch, which
            ' rejects the row in advanced mode and skips it in simple mode.
            If (op2 <> 7) OrElse (op2 = 7 AndAlso Not String.IsNullOrEmpty(v2)) Then
                ' For numeric rows (data type 1), the two empty If branches drop through to the
                ' error message, and only the Else, with both values empty or numeric, jumps past
                ' it to nextj.
                If grd.Text(i, 13) = 1 AndAlso op2 <> CESEnum_CompOp.CS_count Then '如果是数值型,
                    If v1 <> "" AndAlso Not IsNumeric(v1) Then
                    ElseIf v2 <> "" AndAlso Not IsNumeric(v2) Then
                    Else
                        GoTo nextj
                    End If
                    Dim msg1 As String = ErrorControl.GetErrMsg(DpiScaler.LocalizeText(27531), grd.Text(i, 4), DpiScaler.LocalizeText(27532))
                    ErrorControl.EchoMsg(msg1, True, DpiScaler.LocalizeText(14))
                    GoTo exithere
                End If
nextj:
                If op2 = CESEnum_CompOp.CS_count Then
                    ' The value must be a comparison followed by an integer. For example, ">=12"
                    ' matches (the alternation backtracks from ">" to ">="), while "12" or ">=x"
                    ' fail and abort the build.
                    If Not Regex.IsMatch(v1, "^(=|<>|<|<=|>|>={1})(\d+)$") Then
                        Dim msg1 As String = ErrorControl.GetErrMsg(DpiScaler.LocalizeText(27531), grd.Text(i, 4), DpiScaler.LocalizeText("R27560", "=n或<>n或<n或<=n或>n或>=n(n为整数，例：>0)"))
                        ErrorControl.EchoMsg(msg1)
                        GoTo exithere
                    End If
                End If
                ' sFullName is the operator's display text from the Op column, not the field name.
                sFullName = grd.FormattedValue(i, 5)
                NewNode = XmlNodeTree.CreateElement("cond")
                RootNode.AppendChild(NewNode)

                ' Comparison operators up to CS_Less_Eq use their display text as op1, and the
                ' others map to fixed keywords.
                If op2 <= CESEnum_CompOp.CS_Less_Eq Then
                    op1 = sFullName
                ElseIf op2 = CESEnum_CompOp.CS_Between_Equal Then
                    op1 = "between"
                ElseIf op2 = CESEnum_CompOp.CS_Contain Then
                    op1 = "like"
                ElseIf op2 = CESEnum_CompOp.CS_not_null Then
                    op1 = "is not null"
                ElseIf op2 = CESEnum_CompOp.CS_IS_NULL_EMPTY Then
                    op1 = "is null"
                ElseIf op2 = CESEnum_CompOp.CS_repeat Then
                    op1 = "repeat"
                ElseIf op2 = CESEnum_CompOp.CS_count Then
                    op1 = "count"
                End If

                lastValue = grd.Text(i, 4)
                With NewNode
                    ' Column 4 must hold "table.field". For example, "Orders.Amount" splits into
                    ' "Orders" and "Amount", and a value without a dot would make the index 1
                    ' lookup throw.
                    .SetAttribute("rtTName", lastValue.Split(".")(0))
                    .SetAttribute("rtfName", lastValue.Split(".")(1))
                    .SetAttribute("rttId", grd.Text(i, 10))
                    .SetAttribute("rtfId", grd.Text(i, 11))
                    .SetAttribute("type", grd.Text(i, 12))
                    .SetAttribute("op", op2)
                    .SetAttribute("op1", op1)
                    ' Lock-state rows store the codes ("1 2" or "0 3 4") rather than the display
                    ' text that is shown in the cell.
                    .SetAttribute("v1", IIf(grd.Text(i, FilterColumn.RtfId) = "lockstate", StateCrl(v1, False), v1))
                    .SetAttribute("v2", v2)
                    .SetAttribute("dataType", grd.Text(i, 13))
                    .SetAttribute("itemData", grd.Text(i, 14))
                    If advChecked Then
                        .SetAttribute("leftBracket", grd.Text(i, FilterColumn.LeftBracket))	'左括号
                        .SetAttribute("rightBracket", grd.Text(i, FilterColumn.RightBracket))	'右括号
                        .SetAttribute("logic", grd.Text(i, 9))	'逻辑
                    End If
                End With
                op = ""
                ' Builds one line of readable text: the opening bracket (advanced mode only), the
                ' full name, the operator text and the value. For example, "T.F", "=" and "5" give
                ' "T.F = '5'".
                If advChecked Then op = grd.Text(i, FilterColumn.LeftBracket)
                op = op & lastValue & " " & sFullName
                ' 可以修改 ExPress 值
                If op2 <= 6 Then
                    ' For a date row whose period item is 0, the date the user entered is in V2,
                    ' so V2 is printed instead of V1.
                    If grd.Text(i, 13) = 3 AndAlso grd.Text(i, 14) = 0 Then
                        op = op & " '" & v2 & "'"
                    Else
                        op = op & " '" & v1 & "'"
                    End If

                Else
                    If op2 = CESEnum_CompOp.CS_Between_Equal Then
                        ' Range operators print both values, joined by the localized text in sOp.
                        op = op & " '" & v1 & "'" & sOp & "'" & v2 & "'"
                    Else
                        If op2 = CESEnum_CompOp.CS_Contain Then
                            op = op & " '" & v1 & "'" & ""
                        Else
                            If op2 = CESEnum_CompOp.CS_count Then
                                op = op & " '" & v1 & "'" & ""
                            Else
                                ' 没有 ExPress 值
                            End If
                        End If
                    End If
                End If
                If advChecked Then
                    op = op & grd.Text(i, FilterColumn.RightBracket)
                    ' Every row except the last gets its logic text appended, so the last line
                    ' never ends with and/or.
                    If Not (opCnt = 1 OrElse i = opCnt - 1) Then
                        op = op & " " & grd.EditedFormattedValue(i, 9)
                    End If

                    PubFunc.AppItemToList(op, retHtml, vbCrLf, True)
                Else
                    ' In simple mode, lines are joined by a line break plus the single localized
                    ' and/or word.
                    PubFunc.AppItemToList(op, retHtml, vbCrLf & " " & s1 & " ", True)
                End If
            Else
nexti:
                If advChecked Then
                    ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27553", "请输入 @ 的查询数值"), grd.Text(i, 4)), "", True, 0)
                    GoTo exithere
                End If
            End If
        Next
        ' OuterXml is read from the root element itself. The root is never added to the document,
        ' and nothing is written when no row produced a cond.
        If RootNode.ChildNodes.Count > 0 Then rtn = RootNode.OuterXml
        ret = True
exithere:
        Return ret
    End Function

    Private Function IsValidCondition() As Boolean
		' Only checks when brackets are present. It joins every row's opening and closing brackets
		' in row order, for example "(", "" and ")" giving "()", and passes the result to
		' PubFunc.AreBracketMatched.
		If grd.RowCount = 0 Then Return True
		If Not HasCondition() Then Return True
		Dim s As String
		For i = 0 To grd.RowCount - 1
			s = s & grd.Text(i, FilterColumn.LeftBracket) & grd.Text(i, FilterColumn.RightBracket)
		Next
		If Not PubFunc.AreBracketMatched(s) Then
			ErrorControl.EchoError(-1, DpiScaler.LocalizeText("R27555", "括号不匹配"), "", True, 0)
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' 手动销毁
	''' </summary>
	''' <remarks></remarks>
	Friend Overrides Sub ReleaseDesignerResources()
		' Drops the reference to the date-period list.
		Me.mItemsDateBetween = Nothing
	End Sub

#Region " 操作方法 "

	''' <summary>
	''' 结束编辑时触发
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Private Sub grd_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellEndEdit
		' Copies the overlay combo's display text, such as a period name or lock text, into the
		' cell. The handler is detached so that a later overlay does not also fire on this one.
		If mCbo IsNot Nothing Then
			grd.Text(e.RowIndex, grd.RealColumnIndex(e.ColumnIndex)) = mCbo.Text
			RemoveHandler mCbo.SelectedIndexChanged, AddressOf mCbo_SelectedIndexChanged
			mCbo = Nothing
		End If

		If mCboDate IsNot Nothing Then
			Dim dt As Date = mCboDate.Value
			' When the end date of operator 7 is picked on a date row (column 7 is V2), the time
			' is pushed to 23:59:59 so that the range includes that whole day.
			If CInt(grd.Text(e.RowIndex, FilterColumn.Op)) = 7 AndAlso CInt(grd.Text(e.RowIndex, FilterColumn.DataType)) = 3 AndAlso _
			grd.RealColumnIndex(e.ColumnIndex) = 7 Then '是时间型,且为结束时间
				dt = New Date(dt.Year, dt.Month, dt.Day, 23, 59, 59)
			End If
			grd.Text(e.RowIndex, grd.RealColumnIndex(e.ColumnIndex)) = dt
			mCboDate = Nothing
		End If

	End Sub

	Private Sub grd_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grd.EditingControlShowing
		' Read-only cells get no overlay, so locked V2 and Op cells keep the default editor.
		If grd.CurrentCell.ReadOnly Then Exit Sub
		Dim op As CESEnum_CompOp = CType(CInt(grd.Text(FilterColumn.Op)), CESEnum_CompOp)
		If grd.CurrentCell.ColumnIndex = grd.ColumnIndex(FilterColumn.V1) Then
			' The grid's own TextBox sits in a Panel. The panel is emptied and the overlay is
			' added and brought to the front, and then the TextBox is added back under it.
			Dim cbo As TextBox = CType(e.Control, TextBox)
			Dim pnl As Panel = cbo.Parent
			pnl.Controls.Clear()
			If mCbo IsNot Nothing Then
				RemoveHandler mCbo.SelectedIndexChanged, AddressOf mCbo_SelectedIndexChanged
			End If
			If CInt(grd.Text(FilterColumn.DataType)) = CESEnum_BaseType.CS_DATETIME Then
				' For date comparisons, V1 offers the period list, and choosing an item updates
				' ItemData and V2 through mCbo_SelectedIndexChanged. Range operators get a
				' calendar instead.
				If op >= CESEnum_CompOp.CS_Equal And op <= CESEnum_CompOp.CS_Less_Eq Then
					mCbo = New DataGridViewComboBoxEditingControl
					pnl.Controls.Add(mCbo)
					mCbo.Tag = "date"
					mCbo.DropDownStyle = ComboBoxStyle.DropDownList
					mCbo.EditingControlDataGridView = sender
					mCbo.DataSource = mItemsDateBetween
					mCbo.DisplayMember = "text"
					mCbo.ValueMember = "item"

					mCbo.Text = cbo.Text
					mCbo.Dock = DockStyle.Fill
					mCbo.BringToFront()
					AddHandler mCbo.SelectedIndexChanged, AddressOf mCbo_SelectedIndexChanged
				ElseIf op = CESEnum_CompOp.CS_Between_Equal Then
					mCboDate = New ControlLibrary.DataGridViewCalendarEditingControl
					pnl.Controls.Add(mCboDate)
					mCboDate.EditingControlDataGridView = sender
					mCboDate.EditingControlFormattedValue = cbo.Text
					mCboDate.Dock = DockStyle.Fill
					mCboDate.BringToFront()		'如果缺少此行不能显示控件
				End If
			ElseIf grd.Text(FilterColumn.RtfId) = "lockstate" Then		'是否有锁定状态条件
				mCbo = New DataGridViewComboBoxEditingControl
				pnl.Controls.Add(mCbo)
				mCbo.Tag = "lockstate"
				mCbo.DropDownStyle = ComboBoxStyle.DropDownList
				mCbo.EditingControlDataGridView = sender
				mCbo.DataSource = mlsLockState
				mCbo.DisplayMember = "text"
				mCbo.ValueMember = "item"
				mCbo.Text = cbo.Text
				mCbo.Dock = DockStyle.Fill
				mCbo.BringToFront()
			End If
			pnl.Controls.Add(cbo)
			cbo.Dock = DockStyle.Fill
		ElseIf grd.CurrentCell.ColumnIndex = grd.ColumnIndex(FilterColumn.V2) Then	'v2
			Dim cbo As TextBox = CType(e.Control, TextBox)
			Dim pnl As Panel = cbo.Parent
			pnl.Controls.Clear()
			' VB's And binds tighter than Or, so this reads as (op >= CS_Equal And ItemData = "0")
			' Or op = CS_Between_Equal. Either case shows a calendar, which starts at today when
			' the cell is empty.
			If CInt(grd.Text(FilterColumn.DataType)) = CESEnum_BaseType.CS_DATETIME AndAlso _
			(op >= CESEnum_CompOp.CS_Equal And grd.Text(FilterColumn.ItemData) = "0" Or op = CESEnum_CompOp.CS_Between_Equal) Then
				mCboDate = New ControlLibrary.DataGridViewCalendarEditingControl
				pnl.Controls.Add(mCboDate)
				mCboDate.EditingControlDataGridView = sender
				mCboDate.Format = DateTimePickerFormat.[Short]
				mCboDate.ShowUpDown = False
				If String.IsNullOrEmpty(cbo.Text) Then cbo.Text = Date.Today
				mCboDate.EditingControlFormattedValue = cbo.Text
				mCboDate.Dock = DockStyle.Fill
				mCboDate.BringToFront()		'如果缺少此行不能显示控件
			End If
			pnl.Controls.Add(cbo)
			cbo.Parent = pnl
			cbo.Dock = DockStyle.Fill
		ElseIf grd.CurrentCell.ColumnIndex = grd.ColumnIndex(5) Then
			Dim showDateRange = False
			If mdicRtTables.Count > 0 AndAlso IsNumeric(grd.Text(FilterColumn.RttId)) AndAlso mdicRtTables.ContainsId(CInt(grd.Text(FilterColumn.RttId))) Then
				showDateRange = (mdicRtTables.ItemById(CInt(grd.Text(FilterColumn.RttId))).Style <> CType(1, CESEnum_TabStyle))
			End If
			Dim cbo As DataGridViewComboBoxEditingControl = CType(e.Control, DataGridViewComboBoxEditingControl)
			Dim pnl As Panel = CType(cbo.Parent, Panel)
			pnl.Controls.Clear()
			pnl.Controls.Add(cbo)
			cbo.DropDownStyle = ComboBoxStyle.DropDownList
			cbo.EditingControlDataGridView = sender
			cbo.DataSource = GetCboOp(showDateRange)
			' Sets SelectedValue to the row's current operator so that the rebuilt list opens on
			' it.
			cbo.SelectedValue = CInt(op)
			cbo.DisplayMember = "text"
			cbo.ValueMember = "item"
			cbo.Parent = pnl
			cbo.Dock = DockStyle.Fill
			cbo.BringToFront()
		ElseIf grd.CurrentCell.ColumnIndex = grd.ColumnIndex(1) Then	'左括号
			Dim cbo As DataGridViewComboBoxEditingControl = CType(e.Control, DataGridViewComboBoxEditingControl)
			Dim pnl As Panel = CType(cbo.Parent, Panel)
			pnl.Controls.Clear()
			pnl.Controls.Add(cbo)
			cbo.DropDownStyle = ComboBoxStyle.DropDownList
			cbo.EditingControlDataGridView = sender
			cbo.DataSource = mlsBrackets
			cbo.DisplayMember = "text"
			cbo.ValueMember = "item"
			cbo.Parent = pnl
			cbo.Dock = DockStyle.Fill
			cbo.BringToFront()
		ElseIf grd.CurrentCell.ColumnIndex = grd.ColumnIndex(8) Then	'右括号
			Dim cbo As DataGridViewComboBoxEditingControl = CType(e.Control, DataGridViewComboBoxEditingControl)
			Dim pnl As Panel = CType(cbo.Parent, Panel)
			pnl.Controls.Clear()
			pnl.Controls.Add(cbo)
			cbo.DropDownStyle = ComboBoxStyle.DropDownList
			cbo.EditingControlDataGridView = sender
			cbo.DataSource = mlsBrackets2
			cbo.DisplayMember = "text"
			cbo.ValueMember = "item"
			cbo.Parent = pnl
			cbo.Dock = DockStyle.Fill
			cbo.BringToFront()
		ElseIf grd.CurrentCell.ColumnIndex = grd.ColumnIndex(9) Then	'逻辑
			Dim cbo As DataGridViewComboBoxEditingControl = CType(e.Control, DataGridViewComboBoxEditingControl)
			Dim pnl As Panel = cbo.Parent
			pnl.Controls.Clear()
			pnl.Controls.Add(cbo)
			cbo.DropDownStyle = ComboBoxStyle.DropDownList
			cbo.EditingControlDataGridView = sender
			cbo.DataSource = mlsLogic
			cbo.DisplayMember = "text"
			cbo.ValueMember = "item"
			cbo.Parent = pnl
			cbo.Dock = DockStyle.Fill
			cbo.BringToFront()
		End If
	End Sub

	''' <summary>
	''' The selected value is the integer of an mItemsDateBetween item (for example 1, or 0 for the
	''' V2 date), which is passed on as the date type.
	''' </summary>
	Private Sub mCbo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		If mCbo Is Nothing Then Exit Sub
		SetDdlDateItemData(grd.CurrentRowIndex, CType(CInt(mCbo.SelectedValue), CesEnum_FilterDateType))
	End Sub

    ''' <summary>
    ''' 设置子类型列的值为指定的日期类型,并据此设置值2列是否可编辑
    ''' </summary>
    ''' <param name="rowIndex">行号</param>
    ''' <param name="typeId">日期类型</param>
    ''' <remarks></remarks>
    Private Sub SetDdlDateItemData(ByVal rowIndex As Integer, ByVal typeId As CesEnum_FilterDateType)
		' Writes the period code to column 14. The user-defined type fills V2 with today when V2
		' is empty and unlocks it, and any other type clears and locks V2.
		grd.Text(rowIndex, 14) = CStr(CInt(typeId))
		If typeId = CesEnum_FilterDateType.CesUserDefined Then
			If grd.Text(rowIndex, FilterColumn.V2) = "" Then
				'填充默认当前时间
				grd.Text(rowIndex, FilterColumn.V2) = Date.Today
				grd.CellReadonly(rowIndex, FilterColumn.V2) = False
			End If
		Else
			grd.Text(rowIndex, FilterColumn.V2) = ""
			grd.CellReadonly(rowIndex, FilterColumn.V2) = True
		End If
	End Sub

	Private Sub grd_SelectedIndexChanged(ByVal RowIndex As Integer, ByVal ColIndex As Integer, ByVal Value As Object, ByVal Text As String) Handles grd.SelectedIndexChanged
		' A new operator in column 5 re-applies the read-only rules and defaults for the row.
		If ColIndex = 5 Then
			SetList(RowIndex, CType(CInt(grd.Text(RowIndex, FilterColumn.DataType)), CESEnum_BaseType), CType(CInt(Value), CESEnum_CompOp))
		ElseIf ColIndex = FilterColumn.Logic Then	'逻辑
			' Without brackets, changing one row's logic copies it to every other row, so the
			' whole filter is joined by a single and/or.
			Dim hasCond As Boolean = HasCondition()
			If Not hasCond Then
				For i As Integer = 0 To grd.RowCount - 1
					If i <> RowIndex AndAlso grd.Value(i, FilterColumn.Logic) <> Value Then
						grd.Value(i, FilterColumn.Logic) = Value
					End If
				Next
			End If
		End If
	End Sub

	''' <summary>
	''' 根据运算符设定单元格是否允许编辑,并填入默认值
	''' </summary>
	''' <param name="rowIndex"></param>
	''' <param name="dataType">字段数据类型</param>
	''' <param name="op">运算符</param>
	''' <remarks></remarks>
	Private Sub SetList(ByVal rowIndex As Integer, ByVal dataType As CESEnum_BaseType, ByVal op As CESEnum_CompOp)
		' Starts from V1 editable and V2 locked, and each operator branch then adjusts that.
		' Defaults are written only when the current value is missing or invalid.
		grd.CellReadonly(rowIndex, FilterColumn.V1) = False
		grd.CellReadonly(rowIndex, FilterColumn.V2) = True
		If dataType = CESEnum_BaseType.CS_DATETIME Then
			If op >= CESEnum_CompOp.CS_Equal And op <= CESEnum_CompOp.CS_Less_Eq Then		'各种时间定义
				grd.Text(rowIndex, FilterColumn.V2) = ""
				' An empty ItemData marks a newly added date row. It gets period 1 and text 27523,
				' the first item of mItemsDateBetween.
				If grd.Text(rowIndex, FilterColumn.ItemData) = "" Then		'如果ItemData为空,表示新添加的字段,设置默认值
					grd.Text(rowIndex, FilterColumn.ItemData) = CStr(1)
					grd.Text(rowIndex, FilterColumn.V1) = DpiScaler.LocalizeText(27523)	'本月份
				End If
			ElseIf op = CESEnum_CompOp.CS_Between_Equal Then	'日期范围选择
				If Not IsDate(grd.Text(rowIndex, FilterColumn.V1)) Then grd.Text(rowIndex, FilterColumn.V1) = Date.Today.ToShortDateString()
				' The default range runs from today to today at 23:59:59, matching the end-of-day
				' time applied in grd_CellEndEdit.
				If Not IsDate(grd.Text(rowIndex, FilterColumn.V2)) Then grd.Text(rowIndex, FilterColumn.V2) = Date.Today.ToShortDateString() & " 23:59:59"
				grd.Text(rowIndex, FilterColumn.ItemData) = ""
				grd.CellReadonly(rowIndex, FilterColumn.V2) = False
			ElseIf op = CESEnum_CompOp.CS_Contain Then
				If Not IsDate(grd.Text(rowIndex, FilterColumn.V1)) Then grd.Text(rowIndex, FilterColumn.V1) = Date.Today.ToShortDateString()
				grd.Text(rowIndex, FilterColumn.V2) = ""
				grd.Text(rowIndex, FilterColumn.ItemData) = ""
			Else
				' Operators outside the handled groups take no value, so both values are cleared
				' and V1 is locked.
				grd.Text(rowIndex, FilterColumn.V1) = ""
				grd.Text(rowIndex, FilterColumn.V2) = ""
				grd.Text(rowIndex, FilterColumn.ItemData) = ""
				grd.CellReadonly(rowIndex, FilterColumn.V1) = True
			End If
		Else
			If op >= CESEnum_CompOp.CS_Equal And op <= CESEnum_CompOp.CS_Less_Eq Then
				grd.Text(rowIndex, FilterColumn.V2) = ""
			ElseIf op = CESEnum_CompOp.CS_Between_Equal Then
				grd.CellReadonly(rowIndex, FilterColumn.V2) = False
			ElseIf op = CESEnum_CompOp.CS_Contain Then
				grd.Text(rowIndex, FilterColumn.V2) = ""
			ElseIf op = CESEnum_CompOp.CS_count Then
				grd.Text(rowIndex, FilterColumn.V2) = "" '操作符是记录数控件,将尾值清空
			Else
				grd.Text(rowIndex, FilterColumn.V1) = ""
				grd.Text(rowIndex, FilterColumn.V2) = ""
				grd.CellReadonly(rowIndex, FilterColumn.V1) = True
			End If
		End If
	End Sub


	''' <summary>
	''' Translates in both directions: t = True turns stored codes into display text, and t = False
	''' turns display text into codes. For example, "2" becomes the locked text, and the unlocked
	''' text becomes "0 3 4". Unknown input gives "".
	''' </summary>
	Private Function StateCrl(ByVal s As String, ByVal t As Boolean) As String
		Dim rtn As String = ""
		If t Then
			If s = "1" OrElse s = "2" OrElse s = "1 2" Then
				rtn = DpiScaler.LocalizeText("R27550", "锁定")
			ElseIf s = "0" OrElse s = "3" OrElse s = "4" OrElse s = "0 3 4" Then
				rtn = DpiScaler.LocalizeText("R27551", "未锁")
			Else
				rtn = ""
			End If
		Else
			If s = DpiScaler.LocalizeText("R27550", "锁定") Then
				rtn = "1 2"
			ElseIf s = DpiScaler.LocalizeText("R27551", "未锁") Then
				rtn = "0 3 4"
			Else
				rtn = ""
			End If
		End If
		Return rtn
	End Function

	''' <summary>
	''' 点击添加数据项按钮
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
		If String.IsNullOrEmpty(mTabsXml) Then Exit Sub
		Dim f As New frmDat_SelectFlds
		Dim s As String = ""
		' Only continues when the dialog returns OK. The dialog hands back filter XML of the
		' chosen fields, which is appended as new rows.
		If f.ShowAndReturn(mTabsXml, Me.mType, s) <> DialogResult.OK Then Exit Sub
		AppendFilterXml(s)
	End Sub


	''' <summary>
	''' 删除一行
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
		If grd.RowCount = 0 Then Exit Sub
		' Removes the rows from the last selected to the first, so that removing one does not
		' shift the remaining items of SelectedRows.
		For i = grd.SelectedRows.Count - 1 To 0 Step -1
			grd.Rows.Remove(grd.SelectedRows(i))
		Next
	End Sub

	''' <summary>
	''' 行上移
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
		If grd.RowCount = 0 Then Exit Sub
		' Moves the selected rows up. The guard skips the call on an empty grid.
		grd.UpSelectedRows()
	End Sub

	''' <summary>
	''' 行下移
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
		If grd.RowCount = 0 Then Exit Sub
		' Moves the selected rows down. The guard skips the call on an empty grid.
		grd.DownSelectedRows()
	End Sub

	''' <summary>
	''' 切换"高级"CheckBox状态
	''' </summary>
	''' <param name="sender"></param>
	''' <param name="e"></param>
	''' <remarks></remarks>
	Private Sub ChkAdv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAdv.CheckedChanged
		Dim op As Boolean = ChkAdv.Checked
		ShowBtns(op)
		Dim op2 As String
		' Walks the rows backwards so that RemoveAt does not skip any. Rows with an empty V1 are
		' removed unless their operator is 9, 10 or 11, which need no value.
		For i As Integer = grd.RowCount - 1 To 0 Step -1
			op2 = Trim(grd.Text(i, FilterColumn.V1))
			Dim op1 As Integer = grd.Text(i, FilterColumn.Op)
			If (op1 <> 10 AndAlso op1 <> 9 AndAlso op1 <> 11) Then
				If op2 <> "" Then
					Continue For
				Else
					grd.Rows.RemoveAt(i)
				End If
			End If
		Next
		' Switching back to simple mode re-adds an empty row for every field that is missing.
		If op = False Then SetFilterTextOfRows()
	End Sub


	''' <summary>
	''' 根据"高级"条件,隐藏控件
	''' </summary>
	''' <param name="visible"></param>
	''' <remarks></remarks>
	Private Sub ShowBtns(ByVal visible As Boolean)
		' Advanced mode shows the full-name, bracket and logic columns. Simple mode shows separate
		' table and field columns and the and/or radio panel.
		Me.PnlAdvBtn.Visible = visible
		PnlNorBtn.Visible = Not visible
		' Exits once the panels are set if no columns exist yet, which happens when Init sets
		' ChkAdv before GridInit has run.
		If grd.Columns.Count = 0 Then Exit Sub
		grd.Columns(grd.ColumnIndex(2)).Visible = Not visible
		grd.Columns(grd.ColumnIndex(3)).Visible = Not visible
		grd.Columns(grd.ColumnIndex(4)).Visible = visible
		grd.Columns(grd.ColumnIndex(1)).Visible = visible
		grd.Columns(grd.ColumnIndex(8)).Visible = visible
		grd.Columns(grd.ColumnIndex(9)).Visible = visible


		grd.Columns(grd.ColumnIndex(2)).Width = IIf(visible, 0, 100)    '表名
		grd.Columns(grd.ColumnIndex(3)).Width = IIf(visible, 0, 100)
		grd.Columns(grd.ColumnIndex(4)).Width = IIf(visible, 100, 0)


		grd.Columns(grd.ColumnIndex(1)).Width = IIf(visible, 40, 0)   '左括号
		grd.Columns(grd.ColumnIndex(8)).Width = IIf(visible, 40, 0)   '右括号
		grd.Columns(grd.ColumnIndex(9)).Width = IIf(visible, 100, 0) '逻辑
		If visible Then grd.AutoResizeColumn(FilterColumn.FullName)
	End Sub

#End Region

	''' <summary>
	''' Reports the current mode, which decides whether BuildFilterXml writes brackets and logic or
	''' a root op attribute.
	''' </summary>
	Public Function AdvChecked() As Boolean
		Return ChkAdv.Checked
	End Function

End Class
End Namespace
