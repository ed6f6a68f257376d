' Runs a dialog that lists named inputs in a grid, lets the user type or pick a value for each,
' checks integer and date values, and hands back "name:value" pairs. Prompt stores the
' "name:type,..." input string and optional table name, then shows the form. Load turns each item
' into a grid row and, for three-part names, fills hidden metadata columns from table field
' definitions. EditingControlShowing swaps in a combo, pop-button or calendar editor chosen from
' those hidden columns; CellEndEdit copies that editor's value back and removes it. mCombo,
' mPopButton and mCalendar carry each editor from show to end-edit, and Option Compare Text makes
' string comparisons case-insensitive.
Option Compare Text

Imports CLDBCommon
Imports ObtaTor

Partial Friend Class RuleInputForm
    Inherits ObtaTor.BaseDialogForm

    ''' <summary>
    ''' 列
    ''' </summary>
    ''' <remarks></remarks>
    Private Enum GridColumn As Integer
        ''' <summary>
        ''' Column indexes as passed to grd.Text, CellReadonly and FindRow; their order matches the
        ''' eight AddCol calls in Load and the argument order of SetRow.
        ''' </summary>
        ColName = 1
        Value = 2
        RtfId = 3
        DataType = 4
        StdType = 5
        StdId = 6
        StdName = 7
        StdFill = 8
    End Enum


    ''' <summary>
    ''' 数据表
    ''' </summary>
    ''' <remarks></remarks>
    Private msDataTable As String
    ''' <summary>
    ''' 输入串
    ''' </summary>
    ''' <remarks>“名称:数据类型,...”</remarks>
    Private msInList As String
    ''' <summary>
    ''' 输出串
    ''' </summary>
    ''' <remarks>“名称:值,...”</remarks>
    Private msOutList As String

    ''' <summary>
    ''' 当前正在编辑的控件
    ''' </summary>
    ''' <remarks>供一些非自动获得Focus的控件记录当前的Focus</remarks>
    Private mCombo As System.Windows.Forms.DataGridViewComboBoxEditingControl
    ''' <summary>
    ''' Like mCombo, each of these is set by its _Show routine and set back to Nothing by its Done
    ''' routine, so a non-Nothing value means that editor is still hosted in the grid.
    ''' </summary>
    Private mPopButton As ControlLibrary.DataGridViewPopButtonEditingControl
    Private mCalendar As ControlLibrary.DataGridViewCalendarEditingControl

    ''' <summary>
    ''' Leaves DialogResult as Cancel, so Prompt does not assign asOutList and the caller's variable
    ''' keeps its old value.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmRun_RuleInput_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' An error anywhere while building rows jumps to ErrHandler, which reports it; rows not
        ' yet reached stay unfilled.
        On Error GoTo ErrHandler

        Dim lItems() As String
        Dim lNameParts() As String
        Dim lUserInfo As Dictionary(Of String, Object)
        Dim lDataType As CESEnum_BaseType
        Dim lFillStds As ESFillStds
        Dim lField As ESRtField
        Dim lTables As ESRtTables
        Dim lDropdown As ESStdDropdown
        Dim lDropdownRepo As ESStdDropdownRepo
        Dim lName As String
        Dim lFill As String
        Dim lFieldName As String
        Dim lTableName As String
        Dim lKey As String
        Dim lDefault As String
        Dim lTableRepo As ESRtTableRepo
        Dim lRow As Integer

        With Me.grd
            .ClearCols()

            ' Only the first two columns, the input name and its value, have a width; the six
            ' zero-width columns that follow hold per-row metadata.
            .AddCol(CStr(DpiScaler.LocalizeText("R23101")), 180, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Text, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(CStr(DpiScaler.LocalizeText("R23102")), 180, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Lable, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' Hidden columns, in order: RtfId, DataType, StdType, StdId, StdName, StdFill.
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Text, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Text, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Text, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Text, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Text, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Text, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
        End With

        ' One grid row per comma-separated item, e.g. "A.T.F:3,X:1" gives two rows; an empty
        ' msInList still splits into one empty item, whose missing ":" part raises an error that
        ' ErrHandler reports.
        lItems = Split(msInList, ",")

        Me.grd.RowCount = UBound(lItems) + 1

        lTables = Nothing
        ' Field metadata for three-part names is loaded only when a data table name was passed to
        ' Prompt.
        If Not String.IsNullOrEmpty(msDataTable) Then
            lTableRepo = New ESRtTableRepo

            lTableRepo.Connect(SessionContext.ConnState, "", "")
            lTables = lTableRepo.GetAll(msDataTable, True, False, False, False)
        End If

        ' 利用登录用户信息缺省值 开始
        lDropdown = New ESStdDropdown
        lDropdownRepo = New ESStdDropdownRepo
        ' Starts empty and is filled at most once, on the first BuiltIn field.
        lFillStds = New ESFillStds

        ' Filled on the first BuiltIn field only, so user info is fetched no more than once per
        ' load.
        lUserInfo = New Dictionary(Of String, Object)

        lDropdownRepo.Connect(SessionContext.ConnState, "", "")
        ' 利用登录用户信息缺省值 结束

        For lRow = 0 To UBound(lItems)
            ' The text before the first ":" is the row name and the second part is the numeric
            ' data type, e.g. "R.Orders.Qty:2" gives name "R.Orders.Qty" and type 2.
            lName = Split(lItems(lRow), ":")(0)
            lDataType = Split(lItems(lRow), ":")(1)

            lNameParts = lName.Split(".")
            ' Only names with exactly three dot-separated parts are looked up; the first part is
            ' not used, and any other shape gets a plain row with RtfId 0.
            If lNameParts.Length = 3 Then
                lTableName = lNameParts(1)          '第二部份是表名
                lFieldName = lNameParts(2)         '第三部份是域名

                lDefault = ""
                lFill = ""

                lField = lTables.FindFld(lTableName, lFieldName)
                ' Identity, SerialId and Dropdown fields get no default and no fill; BuiltIn
                ' fields get a user-derived default, and Formula fields keep their ListFill for
                ' DoFormula_Popup.
                If lField.IsIdentity Then
                ElseIf lField.StdType = CESEnum_StdType.SerialId OrElse lField.StdType = CESEnum_StdType.Dropdown Then
                Else
                    If lField.StdType = CESEnum_StdType.BuiltIn Then
                        If lFillStds.Count = 0 Then
                            lFillStds = TemplateService.LoadStds(CESEnum_StdType.BuiltIn, False, 0, "", "")
                        End If

                        ' 利用登录用户信息缺省值 开始
                        If lUserInfo.Count = 0 Then
                            SessionContext.Esm.getUserInfo(lUserInfo, SessionContext.User.Id, True)
                        End If

                        ' The field's StdId selects a built-in standard, whose BuiltInId maps to a
                        ' user-info key; that entry becomes the row's default value.
                        lKey = SessionContext.Esm.getUserInfoKey(lFillStds.ItemById(lField.StdId).BuiltInId)
                        lDefault = CStr(lUserInfo(lKey))

                        ' The user-derived default cannot be edited, because EditingControlShowing
                        ' and each _Show routine return at once for a read-only cell.
                        Me.grd.CellReadonly(lRow, GridColumn.Value) = True
                        ' 利用登录用户信息缺省值 结束
                    ElseIf lField.StdType = CESEnum_StdType.Formula Then
                        lFill = lField.ListFill
                    End If
                End If

                ' Values go into the columns in GridColumn order: name, default, field id, data
                ' type, standard type, standard id, standard name, fill.
                Call Me.grd.SetRow(lRow, lName, lDefault, lField.Id, CInt(lDataType), CInt(lField.StdType), lField.StdId, lField.StdName, lFill)
            Else
                ' RtfId 0 marks the row as unresolved, and EditingControlShowing then keeps the
                ' grid's plain text editor for it.
                Call Me.grd.SetRow(lRow, lName, "", 0, CInt(lDataType), 0, 0, "", "")
            End If
        Next

        Exit Sub

ErrHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Counterpart of EditingControlShowing: the row's hidden StdType picks which Done routine
    ''' copies the temporary editor's value into the cell.
    ''' </summary>
    Private Sub grd_CellEndEdit(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellEndEdit
        Dim lRow As Integer
        Dim lStdType As CESEnum_StdType

        lRow = Me.grd.CurrentCell.RowIndex
        lStdType = Me.grd.Text(Me.grd.CurrentCell.RowIndex, GridColumn.StdType)

        If lStdType = CESEnum_StdType.Dropdown Then
            Call DoStdDropdown_Done(eventSender, eventArgs)
        ElseIf lStdType = CESEnum_StdType.Formula Or lStdType = CESEnum_StdType.Attach Then
            Call DoFormula_Formula()
        Else
            ' Checked is read before DoDate_Done, which sets mCalendar to Nothing; an unchecked
            ' box then blanks the value, so clearing the check gives an empty date rather than the
            ' calendar's formatted date.
            If CDbl(Me.grd.Text(lRow, GridColumn.DataType)) = CESEnum_BaseType.Date_ Then
                Me.txtData.Text = Me.grd.Text(lRow, GridColumn.Value)
                If Me.mCalendar IsNot Nothing Then
                    Dim lChecked As Boolean
                    lChecked = Me.mCalendar.Checked
                    Call DoDate_Done()
                    If lChecked = False Then
                        Me.grd.Text(lRow, GridColumn.Value) = ""
                    End If
                End If
            Else
                ' txtData mirrors the value of the row just edited.
                Me.txtData.Text = Me.grd.Text(lRow, GridColumn.Value)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each time a cell editor opens, the side controls are hidden and, for the Value column, a
    ''' replacement editor is chosen from the row's standard type and data type.
    ''' </summary>
    Private Sub grd_EditingControlShowing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grd.EditingControlShowing
        On Error GoTo ErrHandler

        Dim lRow As Integer
        Dim lCol As Integer

        ' Read-only cells, such as BuiltIn defaults, return before anything is hidden or replaced.
        If Me.grd.CurrentCell.ReadOnly = True Then
            Exit Sub
        End If

        Me.txtData.Visible = False
        Me.cmdDate.Visible = False
        Me.cmdPop.Visible = False
        Me.cmdClear.Visible = False

        lRow = Me.grd.CurrentCell.RowIndex
        lCol = Me.grd.RealColumnIndex(Me.grd.CurrentCell.ColumnIndex)

        ' Rows with no index, an empty grid, a blank name or RtfId 0 keep the grid's plain text
        ' editor.
        If lRow < 0 Then
            Exit Sub
        End If

        If Me.grd.RowCount = 0 Then
            Exit Sub
        End If

        If Me.grd.Text(lRow, GridColumn.ColName) = "" Then
            Exit Sub
        End If

        If CDbl(Me.grd.Text(lRow, GridColumn.RtfId)) = 0 Then
            Exit Sub
        End If

        ' Only the Value column gets a special editor; other columns use the grid's own editor.
        If lCol = GridColumn.Value Then
            Dim lStdType As CESEnum_StdType

            lStdType = Me.grd.Text(lRow, GridColumn.StdType)    '标准类型
            If lStdType = CESEnum_StdType.Dropdown Then
                Call DoStdDropdown_Show(eventSender, eventArgs)
            ElseIf lStdType = CESEnum_StdType.Formula Or lStdType = CESEnum_StdType.Attach Then
                Call DoFormula_Show(eventSender, eventArgs)
            Else
                If CDbl(Me.grd.Text(lRow, GridColumn.DataType)) = CESEnum_BaseType.Date_ Then
                    Me.txtData.Text = Me.grd.Text(lRow, GridColumn.Value)
                    Call DoDate_Show(eventSender, eventArgs)
                End If
            End If
        End If

        Exit Sub

ErrHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)

    End Sub

    ''' <summary>
    ''' Swaps the grid's TextBox editor for a drop-down-list combo in the same host panel; errors
    ''' from HmComboLoad reach the ErrHandler of EditingControlShowing.
    ''' </summary>
    Private Sub DoStdDropdown_Show(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
        Dim lPanel As Panel
        Dim lText As TextBox
        Dim lCol As Integer

        If Me.grd.CurrentCell.ReadOnly = True Then
            Exit Sub
        End If

        lCol = Me.grd.RealColumnIndex(Me.grd.CurrentCell.ColumnIndex)

        lText = CType(eventArgs.Control, TextBox)
        lPanel = CType(lText.Parent, System.Windows.Forms.Panel)
        ' The TextBox is removed so the combo is added first, then added back behind it, so the
        ' grid's own editing control stays in the panel while the combo shows on top.
        lPanel.Controls.Clear()
        lPanel.Dock = DockStyle.Fill

        mCombo = New System.Windows.Forms.DataGridViewComboBoxEditingControl
        lPanel.Controls.Add(mCombo)
        mCombo.DropDownStyle = ComboBoxStyle.DropDownList
        mCombo.EditingControlDataGridView = eventSender
        ' HmComboLoad builds the list from the row's StdId alone; the column argument does not
        ' change the result.
        mCombo.DataSource = HmComboLoad(Me.grd.CurrentRowIndex, lCol - 1)
        mCombo.DisplayMember = "text"
        mCombo.ValueMember = "item"
        ' Setting Text to the cell's current text preselects the matching item when one exists.
        mCombo.Text = lText.Text
        mCombo.Dock = System.Windows.Forms.DockStyle.Fill
        mCombo.BringToFront()
        lPanel.Controls.Add(lText)
        lText.Dock = System.Windows.Forms.DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Writes the combo's text to the current cell, then drops the combo and clears mCombo so a
    ''' later end-edit does not read a stale editor.
    ''' </summary>
    Private Sub DoStdDropdown_Done(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim lCol As Integer

        If Not Me.mCombo Is Nothing Then
            lCol = Me.grd.RealColumnIndex(Me.grd.CurrentCell.ColumnIndex)

            Me.grd.Text(Me.grd.CurrentRowIndex, lCol) = mCombo.Text
            Dim lPanel As Panel
            lPanel = CType(mCombo.Parent, Panel)
            lPanel.Controls.Remove(mCombo)
            mCombo = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Loads the dropdown definition named by the row's StdId, runs it, and returns one item per
    ''' record from its first field; a failed load or run raises an error for the caller's handler.
    ''' </summary>
    Private Function HmComboLoad(ByVal aiRow As Integer, ByVal aiCol As Integer) As ArrayList
        Dim lDropdown As ESStdDropdown
        Dim lRepo As ESStdDropdownRepo
        Dim lRecords As CLDBCommon.IESRecordset
        Dim lList As ArrayList
        Dim lIndex As Integer
        Dim lResult As ArrayList

        '取得下拉框值
        lDropdown = New ESStdDropdown

        lRepo = New ESStdDropdownRepo
        lRepo.Connect(SessionContext.ConnState, "", "")
        lDropdown = lRepo.GetOne(CInt(Me.grd.Text(aiRow, GridColumn.StdId)))
        If lDropdown Is Nothing Then
            Err.Raise(lRepo.ErrNumber, , lRepo.ErrDescription)
        End If

        lRecords = lRepo.Execute(lDropdown)
        If lDropdown.ErrNumber <> 0 Then
            Err.Raise(lDropdown.ErrNumber, , lDropdown.ErrDescription)
        End If

        lList = New ArrayList

        ' The list always starts with a single-space item ahead of the records.
        lList.Add(New ControlLibrary.CboItem(" "))
        For lIndex = 0 To lRecords.rowCount - 1
            ' A Nothing in the first field becomes an empty string instead of failing CStr.
            lList.Add(New ControlLibrary.CboItem(CStr(IIf(lRecords.fields(0) Is Nothing _
                      , "", lRecords.fields(0)))))
            lRecords.MoveNext()
        Next

        lResult = lList

        Return lResult

    End Function

    ''' <summary>
    ''' Same panel swap as DoStdDropdown_Show, but with a pop-button editor seeded with the cell
    ''' text; its Popup and popClear events go to DoFormula_Popup and DoFormula_popClear.
    ''' </summary>
    Private Sub DoFormula_Show(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
        Dim lPanel As Panel
        Dim lText As TextBox
        Dim lCol As Integer

        If Me.grd.CurrentCell.ReadOnly = True Then
            Exit Sub
        End If

        lCol = Me.grd.RealColumnIndex(Me.grd.CurrentCell.ColumnIndex)

        lText = CType(eventArgs.Control, TextBox)
        lPanel = CType(lText.Parent, System.Windows.Forms.Panel)
        lPanel.Controls.Clear()
        lPanel.Dock = DockStyle.Fill

        mPopButton = New ControlLibrary.DataGridViewPopButtonEditingControl

        mPopButton.EditingControlFormattedValue = lText.Text

        lPanel.Controls.Add(mPopButton)

        mPopButton.EditingControlDataGridView = eventSender
        AddHandler mPopButton.Popup, AddressOf Me.DoFormula_Popup
        AddHandler mPopButton.popClear, AddressOf Me.DoFormula_popClear
        mPopButton.Dock = System.Windows.Forms.DockStyle.Fill
        mPopButton.BringToFront()

        lPanel.Controls.Add(lText)
        lText.Dock = System.Windows.Forms.DockStyle.Fill

    End Sub

    ''' <summary>
    ''' Copies the pop-button's formatted value into the current cell, then removes the editor and
    ''' clears mPopButton.
    ''' </summary>
    Private Sub DoFormula_Formula()
        Dim lCol As Integer

        If Not Me.mPopButton Is Nothing Then
            lCol = Me.grd.RealColumnIndex(Me.grd.CurrentCell.ColumnIndex)

            Me.grd.Text(Me.grd.CurrentRowIndex, lCol) = CStr(mPopButton.EditingControlFormattedValue)

            Dim lPanel As Panel
            lPanel = CType(mPopButton.Parent, Panel)
            lPanel.Controls.Remove(mPopButton)
            mPopButton = Nothing
        End If

    End Sub

    ''' <summary>
    ''' 用户点击表达式按钮
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DoFormula_Popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs)
        ' Any error is reported using Err.Source, and Resume ExitHere clears it before leaving.
        On Error GoTo ErrHandler
        '!!!!!! 传入的RowIndex 与 ColIndex 是实际的列编号

        Dim lParts() As String
        Dim lResult(,) As String
        Dim lIndex As Integer
        Dim lFieldId As Integer
        Dim lStdType As CESEnum_StdType
        Dim lFoundRow As Integer
        Dim lLast As Integer
        Dim lFill As String
        Dim lStdName As String
        Dim lFillItems() As String
        Dim lTreeValue As String

        lStdType = CInt(Me.grd.Text(e.RowIndex, GridColumn.StdType))
        lStdName = Me.grd.Text(e.RowIndex, GridColumn.StdName)
        lFill = Me.grd.Text(e.RowIndex, GridColumn.StdFill)
        lResult = Nothing

        ' When the fill is empty, the first result value goes into this row; otherwise item i of
        ' the fill, shaped "x->fieldId", sends result(i,0) to the row whose RtfId equals fieldId.
        If lStdType = CESEnum_StdType.Formula Then
            If CMControl.PopListSelect(lStdName, lResult, lFill) Then
                If String.IsNullOrEmpty(lFill) Then
                    Me.grd.Text(e.RowIndex, GridColumn.Value) = lResult(0, 0)

                Else
                    lFillItems = Split(lFill, ",")
                    lLast = UBound(lFillItems)
                    For lIndex = 0 To lLast
                        lParts = Split(lFillItems(lIndex), "->")
                        lFieldId = CInt(lParts(1))
                        ' With fill "a->12,b->15", result(0,0) goes to the row with RtfId 12 and
                        ' result(1,0) to the row with RtfId 15; an id FindRow does not place at
                        ' zero or above is skipped.
                        lFoundRow = Me.grd.FindRow(GridColumn.RtfId, lFieldId, 0)
                        If lFoundRow >= 0 Then
                            Me.grd.Text(lFoundRow, GridColumn.Value) = lResult(lIndex, 0)
                        End If
                    Next
                End If
            End If
        ElseIf lStdType = CESEnum_StdType.Attach Then
            ' Attach standards take a single value picked from a tree and write it into this row.
            lTreeValue = ""
            If CMControl.PopTreeSelect(lStdName, lTreeValue) Then
                Me.grd.Text(e.RowIndex, GridColumn.Value) = lTreeValue
            End If
        End If

ExitHere:
        Exit Sub
ErrHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Err.Source, True, 0)
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' 用户点击清空（-）按钮
    ''' </summary>
    ''' <param name="aiRow"></param>
    ''' <param name="aiCol"></param>
    ''' <remarks></remarks>
    Private Sub DoFormula_popClear(ByVal aiRow As Integer, ByVal aiCol As Integer)
        ' Blanks the cell at the row and column passed by the pop-button.
        Me.grd.Text(aiRow, aiCol) = ""
    End Sub

    ''' <summary>
    ''' 显示日期控件
    ''' </summary>
    ''' <param name="eventSender"></param>
    ''' <param name="eventArgs"></param>
    ''' <remarks></remarks>
    Private Sub DoDate_Show(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs)
        ' Swaps in a calendar with a check box; an empty cell leaves the calendar at its own
        ' initial value instead of parsing "".
        Dim lPanel As Panel
        Dim lText As TextBox
        Dim lCol As Integer

        ' Any exception while building the calendar is caught and discarded.
        Try
            If Me.grd.CurrentCell.ReadOnly = True Then
                Exit Sub
            End If

            lCol = Me.grd.RealColumnIndex(Me.grd.CurrentCell.ColumnIndex)

            lText = CType(eventArgs.Control, TextBox)
            lPanel = CType(lText.Parent, System.Windows.Forms.Panel)
            lPanel.Controls.Clear()
            lPanel.Dock = DockStyle.Fill

            Me.mCalendar = New ControlLibrary.DataGridViewCalendarEditingControl
            ' The check box lets the user switch the date off, and CellEndEdit turns an unchecked
            ' box into an empty value.
            Me.mCalendar.ShowCheckBox = True
            lPanel.Controls.Add(Me.mCalendar)
            Me.mCalendar.EditingControlDataGridView = eventSender
            If Me.grd.Text(Me.grd.CurrentRowIndex, lCol) <> "" Then
                Me.mCalendar.EditingControlFormattedValue = Me.grd.Text(Me.grd.CurrentRowIndex, lCol)
            End If

            Me.mCalendar.Dock = System.Windows.Forms.DockStyle.Fill
            Me.mCalendar.BringToFront()

            lPanel.Controls.Add(lText)
            lText.Dock = System.Windows.Forms.DockStyle.Fill
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' 完成日期控件的选中
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoDate_Done()
        ' Writes the calendar's formatted value to the current cell and removes the calendar;
        ' CellEndEdit reads Checked first because mCalendar is Nothing afterwards.
        Dim lCol As Integer

        Try
            If Not Me.mCalendar Is Nothing Then
                lCol = Me.grd.RealColumnIndex(Me.grd.CurrentCell.ColumnIndex)
                Me.grd.Text(Me.grd.CurrentRowIndex, lCol) = CStr(Me.mCalendar.EditingControlFormattedValue)

                Dim lPanel As Panel
                lPanel = CType(Me.mCalendar.Parent, Panel)
                lPanel.Controls.Remove(Me.mCalendar)
                Me.mCalendar = Nothing
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Checks each row by data type; the first bad value shows a message and returns with the
    ''' dialog still open and msOutList unchanged, and blank values always pass.
    ''' </summary>
    Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk.Click

        On Error GoTo ErrHandler

        Dim lRow As Integer
        Dim lName As String
        Dim lValue As String
        Dim lDataType As CESEnum_BaseType
        Dim lOutList As String

        lOutList = ""

        For lRow = 0 To Me.grd.RowCount - 1
            lName = Me.grd.Text(lRow, GridColumn.ColName)
            lValue = Me.grd.Text(lRow, GridColumn.Value)
            lDataType = CInt(Me.grd.Text(lRow, GridColumn.DataType))

            If lDataType = CESEnum_BaseType.Int_ Then
                If Trim(lValue) <> "" Then
                    ' IsNumeric also accepts decimals, so "1.5" passes the integer check while
                    ' "abc" does not.
                    If Not IsNumeric(lValue) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText(CStr(23104)))
                        Exit Sub
                    End If
                End If
            ElseIf lDataType = CESEnum_BaseType.Date_ Then

                If Trim(lValue) <> "" Then
                    Dim lIsDate As Boolean

                    ' IsDate parses with the current culture's date formats.
                    lIsDate = IsDate(lValue)
                    If lIsDate = False Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText(CStr(23103)))
                        Exit Sub
                    End If
                End If
            End If

            ' Each row is added as "name:value" in grid order, with "," given to AppItemToList as
            ' the separator.
            Call PubFunc.AppItemToList(lName & ":" & lValue, lOutList, ",", True)
        Next

        ' Assigned only after every row passes, and read by Prompt when the result is OK.
        msOutList = lOutList

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

        Exit Sub

ErrHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Entry point: the input list and table name are stored before ShowAndReturn because Load
    ''' reads them, and asOutList is assigned only when the dialog ends with OK.
    ''' </summary>
    Public Function Prompt(ByVal asInList As String, ByRef asOutList As String, Optional ByVal asDataTable As String = "") As System.Windows.Forms.DialogResult

        msInList = asInList
        msDataTable = asDataTable
        MyBase.ShowAndReturn()

        Prompt = Me.DialogResult
        If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
            asOutList = msOutList
        End If

    End Function
End Class
