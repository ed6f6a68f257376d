' Runs a multi-page wizard that defines a report table's fields and then creates a table, adds
' fields to one, or maps it to a database table, depending on whether NewOption, AddOption or
' MapOption is checked. ShowMapDialog stores its arguments in fields. OnFormLoad uses _isSimple to
' pick the start page and the default style or direction. GoNext and GoPrevious move _pageIndex,
' and ShowCurrentStep brings the matching panel to the front. On the last page Next calls
' CommitChanges, which saves through CreateTable, UpdateTableFields or SaveMap; on a positive id
' it bumps the version of _rtId and closes with OK.
Option Compare Text
Imports EsLang.EsLang
Imports System.Xml
Imports ESCXX
Imports ESBaseX
Imports ESBaseX.modGeneral
Imports ESBaseX.modConst
Imports ESUtil.modGlobal
Imports ESOCX.modOCX
Imports EsDAO.cDAO
Imports EsDAO.modCDAO
Imports ESSync.modSync
Imports ESSync.cSync


Namespace ObtaTor
Partial Friend Class FieldDefinitionDialog
    Inherits BaseDialogForm

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in this class can bind to these controls'
    ''' events.
    ''' </summary>
    Private WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Private WithEvents NextButton As MetroFramework.Controls.MetroButton
    Private WithEvents PreviousButton As MetroFramework.Controls.MetroButton
    Private WithEvents DividerLine As MetroFramework.Controls.MetroLabel
    Private WithEvents NameButton As MetroFramework.Controls.MetroButton
    Private WithEvents StyleButton As MetroFramework.Controls.MetroButton
    Private WithEvents ToDownCheck As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ToRightCheck As MetroFramework.Controls.MetroCheckBox
    Private WithEvents CreateOption As MetroFramework.Controls.MetroRadioButton
    Private WithEvents HeadMarkOption As MetroFramework.Controls.MetroRadioButton
    Private WithEvents UpButton As MetroFramework.Controls.MetroButton
    Private WithEvents DownButton As MetroFramework.Controls.MetroButton
    Private WithEvents MapTabTextBox As MetroFramework.Controls.MetroTextBox

    ''' <summary>
    ''' Copies the arguments into the fields that OnFormLoad and the save steps read, then shows the
    ''' dialog and reads DialogResult once ShowAndReturn returns; iSheetId is written only for OK,
    ''' so on any other result the caller's value is left as it was.
    ''' </summary>
    Public Function ShowMapDialog(sRtId As String, sRtCaption As String, sRptName As String, bModify As Boolean, ByRef iSheetId As Integer) As DialogResult
		_rtId = sRtId
		_baseName = sRtCaption
		_sheetXml = sRptName
		_isSimple = bModify
		MyBase.ShowAndReturn()

		Select Case Me.DialogResult
		Case System.Windows.Forms.DialogResult.OK
			' iSheetId gets the id that CommitChanges stored in _definedTableId, which is the positive
			' result of create, add or map.
			iSheetId = _definedTableId
		End Select

		ShowMapDialog = Me.DialogResult
	End Function

	Private Sub CommitChanges()
		' The current page is checked again before saving, so Finish with invalid input does
		' nothing.
		If Not ValidateStep(_pageIndex) Then Exit Sub

		Dim iRet As Integer
		' If none of the three options is checked, iRet stays 0 and the dialog stays open.
		If NewOption.Checked Then
			iRet = CreateTable()
		ElseIf AddOption.Checked Then
			iRet = UpdateTableFields()
		ElseIf MapOption.Checked Then
			iRet = SaveMap()
		End If

        Dim oRtRefRepo As New cTmpRepo
		' A result of 0 or less, which SaveMap returns after any error or a failed overlap check,
		' keeps the dialog open; the version bump must also succeed before it closes with OK, and
		' if it fails _definedTableId is already set but the dialog stays open.
		If iRet > 0 Then
			_definedTableId = iRet
			oRtRefRepo.Connect(SessionContext.ConnState, "", "")
			If Not oRtRefRepo.IncrementVer(_rtId) Then
                ErrorControl.EchoError(oRtRefRepo.ErrNumber, oRtRefRepo.ErrDescription, Me.Text, True, 0)
				Exit Sub
			End If
			Me.DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' Returns the id of the mapped report table, or 0 when the overlap check fails or any error is
	''' raised, because the handler only shows the error and the function's default value is
	''' returned.
	''' </summary>
	Private Function SaveMap() As Integer
		On Error GoTo local_err
		Dim oCurRtTab As ESRtTable

		' With no table picked in RtTabCombo, a new table is built from the name box and the
		' chosen style; otherwise the selected table is mapped as it is.
		If _currentRtTable Is Nothing Then
			oCurRtTab = New ESRtTable
			With oCurRtTab
				.RtId = _rtId
				.SheetId = _sheetId
				.Name = TableNameBox.Text
                .Style = _tabStyle
                ' Growth flags are copied only when not simple. For a simple table _tabStyle is
                ' simple, set on load, and none of these branches would apply.
                If Not _isSimple Then
                    If _tabStyle = CESEnum_TabStyle.byRow Then
                        .ExtDownward = ToDownCheck0.Checked
                    ElseIf _tabStyle = CESEnum_TabStyle.byCol Then
                        .ExtRightward = ToRightCheck0.Checked
                    ElseIf _tabStyle = CESEnum_TabStyle.cross Then
                        .ExtDownward = ToDownCheck1.Checked
                        .ExtRightward = ToRightCheck1.Checked
                    End If
                End If
			End With
		Else
			oCurRtTab = _currentRtTable
		End If

        BuildFields(oCurRtTab)

		' Repo failures are raised with the repo's own number and text, so the handler shows them
		' and the function returns 0.
		If Not _tableRepo.ValidFldsRng(oCurRtTab) Then
			Err.Raise(_tableRepo.ErrNumber, , _tableRepo.ErrDescription)
		End If

		' Checked across every table in _rtTables; a failure leaves the function with 0 without
		' raising an error here.
		If Not FieldOverlapValidator.ValidateFieldOverlaps(_rtTables) Then Exit Function
		Dim iDBTabId As Integer
		iDBTabId = _dbTable.Id
		If Not _tableRepo.MapToTable(oCurRtTab, iDBTabId) Then
			' Error 10104 gets a localized message in place of the repo's description, and other
			' codes pass the repo text through.
			If _tableRepo.ErrNumber = 10104 Then
                Err.Raise(_tableRepo.ErrNumber, , DpiScaler.LocalizeText("R35777", "同一个模板的同一个数据表不能出现在多个sheet中"))
			Else
				Err.Raise(_tableRepo.ErrNumber, , _tableRepo.ErrDescription)
			End If
		End If

		SaveMap = oCurRtTab.Id
		Exit Function
local_err:
        ErrorControl.EchoError(Err.Number, Err.Description, "save_map", True, 0)
	End Function

	''' <summary>
	''' The direction comes from the last character of the sender's name, which is read late-bound:
	''' NameButton3 gives 3 and so "up", while NameButton0 falls to Case Else and clears
	''' _directionName. All five buttons are reset to the form colour before the sender is
	''' highlighted, so only one shows as chosen.
	''' </summary>
	Private Sub SetDirectionName(sender As Object, e As EventArgs) Handles NameButton4.Click, NameButton2.Click, NameButton0.Click, NameButton3.Click, NameButton1.Click
		Dim iDir As Integer

		iDir = CInt(sender.name.substring(sender.name.length - 1))

		NameButton0.BackColor = Me.BackColor
		NameButton1.BackColor = Me.BackColor
		NameButton2.BackColor = Me.BackColor
		NameButton3.BackColor = Me.BackColor
		NameButton4.BackColor = Me.BackColor

		sender.backcolor = System.Drawing.ColorTranslator.FromOle(_highlightColor)

		Select Case iDir
			Case 1
				_directionName = "left"
			Case 2
				_directionName = "right"
			Case 3
				_directionName = "up"
			Case 4
				_directionName = "down"
			Case Else
				_directionName = ""
		End Select
	End Sub


	Private Sub SelectMapTable(sender As Object, e As EventArgs) Handles SelTableButton.Click
		On Error GoTo local_err

		Dim strRef As String = ""
		' A zero id is passed as an empty string rather than "0".
		If _tableId <> 0 Then
			strRef = _tableId
		End If

		' _tableId takes whatever strRef holds when the picker returns True; on False it keeps its
		' old value.
		If CMControl.ShowStdDropDownSelTableDialog(strRef, True, False, True, False, "", False, MapTabTextBox.Text) Then
			_tableId = strRef
		End If

		Exit Sub
local_err:
		ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
	End Sub

	Private Sub LoadRtTable(sender As Object, e As EventArgs) Handles RtTabCombo.SelectedIndexChanged
		On Error GoTo local_err

        ' The table picked here becomes the existing table that SaveMap maps.
        _currentRtTable = _rtTables.Item(RtTabCombo.Text)
		If _currentRtTable.Style = CESEnum_TabStyle.cross Then
			HeadMarkPanel.Visible = True
			' Only cross tables show the head-mark choice, and a result of 0 leaves both radio
			' buttons as they were.
			Select Case FindHeadMarkType()
				Case 1
					HeadMarkOption0.Checked = True
				Case 2
					HeadMarkOption1.Checked = True
			End Select
		Else
			HeadMarkPanel.Visible = False
		End If

		Exit Sub
local_err:
		ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
	End Sub

	''' <summary>
	''' Compares each field of the current table with the bounds on the cross node of
	''' _configElement. A field marked 1 whose Rf and Rt equal r1 and r2 gives 1; a field marked 2
	''' whose Cf and Ct equal c1 and c2 gives 2. The first matching field wins, and with no match
	''' the result is 0. If there is no cross node, xmlNode is Nothing and the error reaches the
	''' handler in LoadRtTable.
	''' </summary>
	Private Function FindHeadMarkType() As Integer
		Dim xmlNode As Xml.XmlElement
		xmlNode = _configElement.SelectSingleNode("cross")
		Dim iRf As Integer, iCf As Integer, iRt As Integer, iCt As Integer
		With xmlNode
			iRf = .GetAttribute("r1")
			iCf = .GetAttribute("c1")
			iRt = .GetAttribute("r2")
			iCt = .GetAttribute("c2")
		End With

		For Each oField As ESRtField In _currentRtTable.Fields
            With oField
                If (.HeadMark = 1 And .Rf = iRf And .Rt = iRt) Then
                    FindHeadMarkType = 1
                    Exit Function
                End If
                If (.HeadMark = 2 And .Cf = iCf And .Ct = iCt) Then
                    FindHeadMarkType = 2
                    Exit Function
                End If
            End With
        Next
	End Function

	Private Sub LoadDbFields()
		On Error GoTo local_err
        ' With no table name in MapTabTextBox, nothing is loaded and the MapFld drop-down keeps
        ' its previous list.
        If String.IsNullOrEmpty(MapTabTextBox.Text) Then Exit Sub

		Dim oDBTabReop As ESDBTableRepo

		oDBTabReop = New ESDBTableRepo
		oDBTabReop.Connect(SessionContext.ConnState, "", "")
		_dbTable = oDBTabReop.GetOne(_tableId, True, False, False)

		' When GetOne brings back no fields, they are fetched separately through a second repo
		' connection.
		If _dbTable.Fields.Count = 0 Then
			Dim oDBTableRepo_ As ESDBTableRepo
			oDBTableRepo_ = New ESDBTableRepo
			oDBTableRepo_.Connect(SessionContext.ConnState, "", "")
			If Not oDBTableRepo_.GetFlds_(_dbTable) Then
				Err.Raise(oDBTableRepo_.ErrNumber, , oDBTableRepo_.ErrDescription)
			End If
		End If

		Dim iFldCnt As Integer
		iFldCnt = _dbTable.Fields.Count

		Dim arr As New ArrayList

		Dim i As Integer
		For i = 0 To iFldCnt - 1
            With _dbTable.Fields.Item(i)
                ' Each field name serves as both the shown text and the value of its drop-down
                ' item.
                arr.Add(New ControlLibrary.CboItem(.Name, .Name))
            End With
        Next

		Grid.SetDropDown(GridColumn.MapFld, arr)

		Exit Sub
local_err:
		ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
	End Sub

	Private Sub ConfirmCancel(sender As Object, e As EventArgs) Handles CancelButton.Click
		' No is the default button, so pressing Enter keeps the wizard open.
		If MsgBox(DpiScaler.LocalizeText("R35737"), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, DpiScaler.LocalizeText("R14")) = MsgBoxResult.Yes Then
			Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
			Me.Close()
		End If
	End Sub

	Private Sub RemoveSelectedRow(sender As Object, e As EventArgs) Handles DeleteButton.Click
		On Error GoTo local_err
		Dim iCurRow As Integer
		iCurRow = Grid.CurrentRowIndex

		' Only empty rows can be removed; on a filled row the button is simply disabled.
		If Not IsEmptyRow(iCurRow) Then
            DeleteButton.Enabled = False
            Exit Sub
        End If

		Grid.Rows.RemoveAt(iCurRow)

		' The selection moves to the row above only when the removed row was not the first one.
		If iCurRow > 0 Then
			Grid.SelectedRow(iCurRow - 1)
            ' Delete stays enabled only if the newly selected row is empty too; when row 0 was
            ' removed, the button keeps its state.
            DeleteButton.Enabled = IsEmptyRow(iCurRow - 1)
        End If

		' Reaching _minRowCount or fewer rows blocks both Delete and Next. For example, with a
		' minimum of 2, removing one of 3 rows leaves 2 and disables both. GoPrevious re-enables
		' Next.
		If Grid.RowCount <= _minRowCount Then
            DeleteButton.Enabled = False
            NextButton.Enabled = False
        End If

		Exit Sub
local_err:
		ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
	End Sub

	Private Sub GoNext(sender As Object, e As EventArgs) Handles NextButton.Click
		On Error GoTo local_err
		' ShowCurrentStep sets _atFinalStep on the last page, so the same button saves instead of
		' moving on.
		If _atFinalStep Then
			CommitChanges()
			Exit Sub
		End If

		If Not ValidateStep(_pageIndex) Then Exit Sub

		' Page 0 is only the simple-table start page and skips page 1, so a simple wizard runs 0,
		' 2, 3, 4 and a normal one runs 1, 2, 3, 4.
		If _pageIndex = 0 Then
			_pageIndex = _pageIndex + 2
		Else
			_pageIndex = _pageIndex + 1
		End If

		ShowCurrentStep()

		' The grid is rebuilt on each forward arrival at page 3, after the panel is shown, but not
		' when coming back to it with Previous.
		If _pageIndex = 3 Then
			Call ReloadGrid()
		End If

		Exit Sub
local_err:
		ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
	End Sub

	Private Sub GoPrevious(sender As Object, e As EventArgs) Handles PreviousButton.Click
		If _pageIndex = 2 Then
			' Page 2 can be reached from page 0 or page 1. Back therefore returns to the start
			' page, _firstPage, and not to page 1.
			_pageIndex = _firstPage
		Else
			_pageIndex = _pageIndex - 1
		End If

		ShowCurrentStep()

        ' ShowCurrentStep only ever sets _atFinalStep to True, and RemoveSelectedRow may have
        ' disabled Next, so both are undone after any backward move.
        NextButton.Enabled = True
		_atFinalStep = False
	End Sub

	''' <summary>
	''' Stacks every page panel on the bounds of PreviewPicture0 with no border; ShowCurrentStep
	''' never hides panels and only brings one to the front, so it depends on this stacking.
	''' </summary>
	Private Sub ResetPanelBorders()
		PreviewPicture0.BorderStyle = System.Windows.Forms.BorderStyle.None
		PreviewPicture1.SetBounds(PreviewPicture0.Left, PreviewPicture0.Top, PreviewPicture0.Width, PreviewPicture0.Height)
		PreviewPicture1.BorderStyle = System.Windows.Forms.BorderStyle.None
		PicturePanel.SetBounds(PreviewPicture0.Left, PreviewPicture0.Top, PreviewPicture0.Width, PreviewPicture0.Height)
		PicturePanel.BorderStyle = System.Windows.Forms.BorderStyle.None
		PreviewPicture3.SetBounds(PreviewPicture0.Left, PreviewPicture0.Top, PreviewPicture0.Width, PreviewPicture0.Height)
		PreviewPicture3.BorderStyle = System.Windows.Forms.BorderStyle.None
		PreviewPicture4.SetBounds(PreviewPicture0.Left, PreviewPicture0.Top, PreviewPicture0.Width, PreviewPicture0.Height)
		PreviewPicture4.BorderStyle = System.Windows.Forms.BorderStyle.None
	End Sub

	Private Sub ShowCurrentStep()
		On Error GoTo local_err

		Select Case _pageIndex
            Case 0
                PreviewPicture0.Visible = True
                PreviewPicture0.BringToFront()
            Case 1
                PreviewPicture1.Visible = True
                PreviewPicture1.BringToFront()
            Case 2
                PicturePanel.Visible = True
                PicturePanel.BringToFront()
            Case 3
                PreviewPicture3.Visible = True
                PreviewPicture3.BringToFront()
            Case 4
                PreviewPicture4.Visible = True
                PreviewPicture4.BringToFront()
		End Select
		Call UpdateTitle(_pageIndex)

        ' Next gets text R9 on the last page and R31 on the others.
        If IsFinalStep() Then
            NextButton.Text = DpiScaler.LocalizeText("R9")
            _atFinalStep = True
        Else
            NextButton.Text = DpiScaler.LocalizeText("R31")
        End If

        ' The start page (_firstPage) is the first step, so Previous is disabled there.
        PreviousButton.Enabled = (_pageIndex > _firstPage)

        Me.Refresh()

        Exit Sub
local_err:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
	End Sub

	''' <summary>
	''' The Map and Add flows end at page 3, while the New flow goes on to page 4.
	''' </summary>
	Private Function IsFinalStep() As Boolean
		IsFinalStep = False
		If MapOption.Checked Or AddOption.Checked Then
			If _pageIndex = 3 Then IsFinalStep = True
		Else
			If _pageIndex = 4 Then IsFinalStep = True
		End If
	End Function

	Private Sub UpdateTitle(ByVal iStep As Integer)
		' Page 0 is shown as step 1, so both flows number from 1: simple pages 0, 2, 3 read as
		' steps 1, 2, 3, and normal pages 1, 2, 3 read the same.
		If iStep = 0 Then iStep = 1
		If _isSimple Then
			Me.Text = ErrorControl.ErrMsg(35700, iStep)
		Else
			Me.Text = ErrorControl.ErrMsg(35730, iStep)
		End If
	End Sub

	''' <summary>
	''' Every style control is disabled and unchecked first, then only the clicked style's boxes are
	''' enabled, with their growth flags checked by default; SaveMap later reads these same check
	''' boxes. The chosen style goes to _tabStyle and on to LoadTablesForStyle.
	''' </summary>
	Private Sub ConfigureStyleOptions(sender As Object, e As EventArgs) Handles StyleButton0.Click, StyleButton1.Click, StyleButton2.Click
		StyleButton0.BackColor = Me.BackColor
		StyleButton1.BackColor = Me.BackColor
		StyleButton2.BackColor = Me.BackColor

		sender.backcolor = System.Drawing.ColorTranslator.FromOle(_highlightColor)

		RowNumBox0.Enabled = False
		RowNumBox1.Enabled = False
		ColNumBox1.Enabled = False
		ColNumBox0.Enabled = False
		ToDownCheck0.Enabled = False
		ToDownCheck1.Enabled = False
		ToRightCheck0.Enabled = False
		ToRightCheck1.Enabled = False

		ToDownCheck0.Checked = False
		ToDownCheck1.Checked = False
		ToRightCheck0.Checked = False
		ToRightCheck1.Checked = False

		' The sender is matched by name, so the three buttons need distinct names.
		Select Case sender.name
		Case StyleButton0.Name
            _tabStyle = CESEnum_TabStyle.byRow
            RowNumBox0.Enabled = True
			ToDownCheck0.Enabled = True
			ToDownCheck0.Checked = True

		Case StyleButton1.Name
            _tabStyle = CESEnum_TabStyle.byCol
            ColNumBox0.Enabled = True
			ToRightCheck0.Enabled = True
			ToRightCheck0.Checked = True

        Case StyleButton2.Name
            _tabStyle = CESEnum_TabStyle.cross
            RowNumBox1.Enabled = True
            ToDownCheck1.Enabled = True
            ToDownCheck1.Checked = True
            ColNumBox1.Enabled = True
            ToRightCheck1.Enabled = True
            ToRightCheck1.Checked = True
        End Select

        LoadTablesForStyle(_tabStyle)
	End Sub

	Private Sub ApplyDataType(sender As Object, e As EventArgs) Handles SetDataTypeButton.Click
        Dim iRows As Integer, i As Integer

		Dim strDataType As String = DataTypeCombo.Text

		' With no text in the combo, no data type is set.
		If strDataType = "" Then
			Exit Sub
		End If

		iRows = Grid.RowCount

		For i = 0 To iRows - 1
            ' Rows that already carry an RtfId keep their type; only checked rows without one are
            ' changed, and each changed row has its domain refreshed.
            If Len(Grid.Text(i, GridColumn.RtfId)) = 0 AndAlso Grid.Checked(i) Then
                    Grid.Text(i, GridColumn.DataType) = strDataType
                    RefreshCellDomain(i)
			End If
		Next
	End Sub

	Private Sub OnFormLoad(sender As Object, e As EventArgs) Handles MyBase.Load
		On Error GoTo local_err

		HeadMarkPanel.BorderStyle = System.Windows.Forms.BorderStyle.None
		HeadMarkPanel.Visible = False
		DataTypePanel.BorderStyle = System.Windows.Forms.BorderStyle.None

		' Panels are stacked before the first ShowCurrentStep, so the start page covers the
		' others.
		Call ResetPanelBorders()
		' For a simple table the dialog starts at page 0 with the simple style. Otherwise it starts at
		' page 1 with row style picked by default.
		If _isSimple Then
			_firstPage = 0
			_tabStyle = CESEnum_TabStyle.simple
			TableNameBox.Text = _baseName & DpiScaler.LocalizeText("R35715")
		Else
			_firstPage = 1
			TableNameBox.Text = _baseName & DpiScaler.LocalizeText("R35729")
		End If
		_pageIndex = _firstPage

		ShowCurrentStep()
		Call InterpretCells(0)
		_domainNames = LoadDataDomains()
		_standardNames = LoadStandards()
		' Unchecking first makes the later True a real change, so CheckedChanged is raised even if
		' the option was already checked.
		NewOption.Checked = False
		NewOption.Checked = True
		If _isSimple Then
            ' The default direction for a simple table is NameButton1, which is "left".
            SetDirectionName(NameButton1, New System.EventArgs)
            LoadTablesForStyle(CESEnum_TabStyle.simple)
        Else
            ConfigureStyleOptions(StyleButton0, New System.EventArgs)
        End If

		Exit Sub
local_err:
		ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
	End Sub
End Class
End Namespace
