' Builds and reads the page-setup dialog's per-sheet print properties, which are stored as Prop
' child elements of a sheet XML node. LoadGridRows fills a grid of cell-bound print variables from
' PropType 1 entries, and the editing hooks swap a combo or a cell-picker button into each cell's
' editor panel, then remove them when editing ends. On OK, ValidateAndSave checks the header and
' footer page ranges and the numeric and field settings. CommitPropertiesToSheet then writes every
' setting through SetPropElement into a fresh shallow copy of the sheet node, and that copy
' replaces the sheet in the property document. The cell picker hides the dialog, raises an
' application event and applies the returned address to the header, the footer or the current grid
' row, depending on _currentPageTarget.
Option Compare Text

Imports System.Xml
Imports ObtaTor.CMControl

Namespace ObtaTor
Partial Friend Class PageSetupDialog
    Inherits ObtaTor.BaseDialogForm

    ''' <summary>
    ''' Rebuilds grid rows from the sheet's PropType 1 Prop elements, the same shape
    ''' CommitPropertiesToSheet writes: PropValue1 holds the expression type, PropValue2 the cell
    ''' address and DisplayValue the stored expression.
    ''' </summary>
    Private Sub LoadGridRows()
        Dim lst As XmlNodeList
        Dim node As XmlElement

        lst = _sheetNode.SelectNodes("Prop[@PropType=1]")
        If lst.Count > 0 Then
            Grid.RowCount = lst.Count

            Dim index As Integer = 0
            For Each node In lst
                Grid.Text(index, GridColumn.Address) = node.GetAttribute("PropValue2")
                Grid.Text(index, GridColumn.ExpType) = node.GetAttribute("PropValue1")
                Grid.Text(index, GridColumn.Exp) = node.GetAttribute("DisplayValue")

                ' Type 0 stores an expression that is shown through the cell formatter, so its
                ' visible text is derived from the hidden Exp column; every other type shows the
                ' stored text unchanged.
                If Grid.Text(index, GridColumn.ExpType) = "0" Then
                    ' The formatter's table name is set on every pass, so each conversion uses the
                    ' dialog's current expression context.
                    _cellFormatter.TableName = _expressionContext
                    Grid.Text(index, GridColumn.Display) = _cellFormatter.ToDisplayExpression(Grid.Text(index, GridColumn.Exp))
                Else
                    Grid.Text(index, GridColumn.Display) = Grid.Text(index, GridColumn.Exp)
                End If
                Grid.ImageValue(index, GridColumn.Delete) = ImageList.Images("delete")

                index += 1
            Next
        End If
        ' Added even when no rows were loaded, so an empty sheet still gets one editable row;
        ' selecting RowCount - 1 puts the cursor on that blank row.
        AddRow()
        Grid.SelectedRow(Grid.RowCount - 1)

    End Sub
    ''' <summary>
    ''' Replaces all grid columns with two localized visible columns, a 40-pixel image-button
    ''' column, and two zero-width columns named exp and expType that carry the stored expression
    ''' and its type out of sight. Other methods read these columns back through GridColumn with
    ''' Grid.ColumnIndex or RealColumnIndex rather than through raw positions.
    ''' </summary>
    Private Sub SetupGridColumns()

        With Grid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R33015"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geFile, ControlLibrary.MyGrid.CESEnum_GridColDataType.gdString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R33016"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geFile, ControlLibrary.MyGrid.CESEnum_GridColDataType.gdString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 40, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geButtonImg, ControlLibrary.MyGrid.CESEnum_GridColDataType.gdString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("exp", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.gdString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("expType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.gdString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With

        ' Two blank rows start the grid; LoadGridRows later resets RowCount when the sheet has
        ' saved rows.
        AddRow()
        AddRow()
    End Sub
    ''' <summary>
    ''' The list order matters because FindComboIndex returns a position in this list: an expression
    ''' type of 3 selects index 2, and type 0, listed last, selects index 5. The combo binds to
    ''' these items through their text and item members.
    ''' </summary>
    Private Sub FillComboItems()
        _comboItems.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R33017"), 1))
        _comboItems.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R33018"), 2))
        _comboItems.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R33019"), 3))
        _comboItems.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R33020"), 4))
        _comboItems.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R33021"), 5))
        _comboItems.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R33022"), 0))
    End Sub
    ''' <summary>
    ''' Applies the address returned by the cell selector. An empty result, or one ending in "!",
    ''' carries no cell part and changes nothing; OnSelectCellClick builds prefix &amp; "!" &amp;
    ''' address, so an empty grid address comes back with a trailing "!". Every path, including
    ''' errors, ends by showing and activating the dialog that OpenCellSelector hid.
    ''' </summary>
    Private Sub ApplyCellSelectorResult(ByVal address$)
        On Error GoTo SUB_ERR
        If address = "" Then GoTo SUB_EXIT
        If Mid(address, Len(address)) = "!" Then GoTo SUB_EXIT

        Dim exp$ = "", txt$ = ""
        ' ParseRange fills exp and txt from the address; exp goes to grid rows, while txt goes to
        ' the header or footer box.
        PrinterForms.ParseRange(address, exp, txt)
        If _currentPageTarget = PrinterForms.PropertyName.ePageHeader Then
            ' The apply button is enabled only when the text actually changes, so picking the same
            ' range again leaves it as it was.
            If Not HeaderBox.Text = txt Then
                HeaderBox.Text = txt
                SetHeaderButton.Enabled = True
            End If
        ElseIf _currentPageTarget = PrinterForms.PropertyName.ePageFooter Then
            If Not FooterBox.Text = txt Then
                FooterBox.Text = txt
                SetFooterButton.Enabled = True
            End If
        Else
            Dim rowIndex As Integer
            rowIndex = Grid.CurrentRowIndex
            _activeTextBox.Text = exp
            Grid.Text(rowIndex, GridColumn.Address) = exp
            ' Filling the address of the blank row would leave no blank row, so a new one is
            ' appended to keep one at the end.
            If Not HasEmptyRow() Then
                AddRow()
            End If
        End If
SUB_EXIT:
        Me.Show()
        Activate()
        Exit Sub
SUB_ERR:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Me.Show()
        Activate()
    End Sub

    ''' <summary>
    ''' RealColumnIndex maps the clicked column to its GridColumn value before it is compared.
    ''' RowIndex is -1 for a header click, which is ignored. After a removal, a blank row is
    ''' restored if the deleted row was the only blank one.
    ''' </summary>
    Private Sub HandleDeleteRowClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellClick
        Dim colIndex As Integer
        colIndex = Grid.RealColumnIndex(e.ColumnIndex)
        If colIndex = GridColumn.Delete AndAlso e.RowIndex >= 0 Then
            Grid.Rows.RemoveAt(e.RowIndex)
            If Not HasEmptyRow() Then
                AddRow()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs when the user picks a type in the combo laid over the Display cell. The old Display
    ''' text is read first because ShowPrintExp needs it as input for type 0. For other types, the
    ''' chosen item text becomes both the visible text and the stored Exp, and the item's value goes
    ''' to the hidden ExpType column.
    ''' </summary>
    Private Sub OnComboSelectionChanged(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo SUB_ERR
        Dim proc As String = Grid.Text(Grid.CurrentRowIndex, GridColumn.Display)
        ' SelectedValue is the item member of the chosen CboItem, because the combo's ValueMember
        ' is "item".
        Dim expType As Integer = _cellComboEditor.SelectedValue

        _activeTextBox.Text = _cellComboEditor.Text
        Grid.Text(Grid.CurrentRowIndex, GridColumn.ExpType) = expType
        Grid.Text(Grid.CurrentRowIndex, GridColumn.Exp) = _cellComboEditor.Text
        ' Type 0 keeps the previous display text in the editor and stores showContent from
        ' ShowPrintExp as Exp, so Display and Exp differ for this type, as they do after
        ' LoadGridRows.
        If expType = 0 Then
            Dim showContent As String = ""
            ShowPrintExp(_expressionContext, proc, showContent)
            _activeTextBox.Text = proc
            Grid.Text(Grid.CurrentRowIndex, GridColumn.Exp) = showContent
        End If
        Exit Sub
SUB_ERR:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    ''' <summary>
    ''' Rebuilds the editing control's parent panel for the two editable columns. For Display, a
    ''' drop-down combo bound to _comboItems is docked over the text box; for Address, BulbButton is
    ''' docked on the right beside it. Both branches take the panel from the editing TextBox's
    ''' parent and clear it before adding controls back, and OnCellEndEdit undoes this when editing
    ''' ends.
    ''' </summary>
    Private Sub OnEditingControlShowing(sender As Object, e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid.EditingControlShowing
        If Grid.CurrentCell.ColumnIndex = Grid.ColumnIndex(GridColumn.Display) Then
            _activeTextBox = TryCast(e.Control, Windows.Forms.TextBox)
            Dim pnl As Windows.Forms.Panel = TryCast(_activeTextBox.Parent, Windows.Forms.Panel)
            pnl.Controls.Clear()
            pnl.Dock = Windows.Forms.DockStyle.Fill

            _cellComboEditor = New Windows.Forms.DataGridViewComboBoxEditingControl
            pnl.Controls.Add(_cellComboEditor)
            _cellComboEditor.DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList
            _cellComboEditor.EditingControlDataGridView = sender
            _cellComboEditor.DataSource = _comboItems
            _cellComboEditor.DisplayMember = "text"
            _cellComboEditor.ValueMember = "item"
            ' FindComboIndex turns the row's stored type into a list position; -1 leaves nothing
            ' selected for a row that has no type yet.
            _cellComboEditor.SelectedIndex = FindComboIndex(Grid.Text(Grid.CurrentRowIndex, GridColumn.ExpType))
            _cellComboEditor.Dock = Windows.Forms.DockStyle.Fill

            _cellComboEditor.BringToFront()
            ' The handler is attached only after SelectedIndex is set, so the initial selection
            ' does not run OnComboSelectionChanged and overwrite the row; OnCellEndEdit removes
            ' the handler again.
            AddHandler _cellComboEditor.SelectedIndexChanged, AddressOf OnComboSelectionChanged

            ' The text box is kept in the panel because OnCellEndEdit copies its text into the
            ' Display cell.
            pnl.Controls.Add(_activeTextBox)
            _activeTextBox.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
            _activeTextBox.Dock = Windows.Forms.DockStyle.Fill

        ElseIf Grid.CurrentCell.ColumnIndex = Grid.ColumnIndex(GridColumn.Address) Then
            _activeTextBox = TryCast(e.Control, Windows.Forms.TextBox)
            Dim pnl As Windows.Forms.Panel = TryCast(_activeTextBox.Parent, Windows.Forms.Panel)
            pnl.Controls.Clear()

            pnl.Controls.Add(BulbButton)
            BulbButton.Dock = Windows.Forms.DockStyle.Right
            BulbButton.Visible = True
            BulbButton.BringToFront()

            pnl.Controls.Add(_activeTextBox)
            _activeTextBox.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
            _activeTextBox.Dock = Windows.Forms.DockStyle.Fill
        End If
    End Sub
    ''' <summary>
    ''' Returns the position of the combo item whose item value matches the stored type, or -1 for
    ''' empty or unmatched input. The loop covers positions 0 to 5, matching the six items that
    ''' FillComboItems adds.
    ''' </summary>
    Private Function FindComboIndex(ByVal proxy$) As Integer
        If String.IsNullOrEmpty(proxy) Then Return -1
        For i = 0 To 5
            If proxy = _comboItems(i).item Then Return i
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Undoes what OnEditingControlShowing added: the editor's text is copied into the cell, the
    ''' extra control is removed from the panel, and the shared references are cleared so the next
    ''' edit starts fresh. The Address branch relies on that handler having run for this edit,
    ''' because it reads BulbButton's parent and _activeTextBox.
    ''' </summary>
    Private Sub OnCellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        If e.ColumnIndex = Grid.ColumnIndex(GridColumn.Address) Then
            Dim pnl As Windows.Forms.Panel = BulbButton.Parent
            BulbButton.Visible = False
            Grid.Text(e.RowIndex, GridColumn.Address) = _activeTextBox.Text
            pnl.Controls.Remove(BulbButton)
            _activeTextBox = Nothing
        ElseIf e.ColumnIndex = Grid.ColumnIndex(GridColumn.Display) Then
            ' The Display branch is skipped when no combo was created, which leaves the cell as
            ' the grid committed it.
            If Not _cellComboEditor Is Nothing Then
                ' Unhooked so the handler attached in OnEditingControlShowing does not stay on the
                ' discarded combo.
                RemoveHandler _cellComboEditor.SelectedIndexChanged, AddressOf OnComboSelectionChanged
                Dim pnl As Windows.Forms.Panel = _cellComboEditor.Parent
                Grid.Text(e.RowIndex, GridColumn.Display) = _activeTextBox.Text
                pnl.Controls.Remove(_cellComboEditor)
                _cellComboEditor = Nothing
                _activeTextBox = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the Address and Display columns change the help text; entering any other column leaves
    ''' the previous text in place.
    ''' </summary>
    Private Sub UpdateHelpLabel(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellEnter
        Select Case Grid.RealColumnIndex(e.ColumnIndex)
            Case GridColumn.Address
                PrintVarLabel.Text = DpiScaler.LocalizeText(33008)
            Case GridColumn.Display
                PrintVarLabel.Text = DpiScaler.LocalizeText(33031)
        End Select
    End Sub

    ''' <summary>
    ''' The dialog closes with OK only when validation and saving both succeed; otherwise it stays
    ''' open.
    ''' </summary>
    Private Sub OnOkClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If Not ValidateAndSave() Then Exit Sub
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the checks in order and stops at the first failure: header range, footer range, margins
    ''' and field settings, then the write. Only after CommitPropertiesToSheet has replaced
    ''' _sheetNode with the rebuilt node is that node swapped into _propRoot, under the RT/Sheet
    ''' element with the matching sh attribute. Any exception that reaches the outer Catch is
    ''' reported, and the function returns its default False.
    ''' </summary>
    Private Function ValidateAndSave() As Boolean
        Try
            Dim node As XmlElement

            ' ValidatePageRange reports an invalid range by raising an error rather than returning
            ' False, so the check is wrapped in Try; the second argument, 0 or 1, tags the error
            ' as header or footer.
            Try
                ValidatePageRange(HeaderBox.Text, 0)
            Catch ex As Exception
                ' The tab at index 1 is shown before the box is focused, and its whole text is
                ' selected so the user can retype the range.
                SettingsTabs.SelectedIndex = 1
                HeaderBox.Focus()
                HeaderBox.SelectionStart = 0
                HeaderBox.SelectionLength = Len(HeaderBox.Text)
                Return False
            End Try
            Try
                ValidatePageRange(FooterBox.Text, 1)
            Catch ex As Exception
                SettingsTabs.SelectedIndex = 1
                FooterBox.Focus()
                FooterBox.SelectionStart = 0
                FooterBox.SelectionLength = Len(FooterBox.Text)
                Return False
            End Try
            If Not ValidateNumericFields() Then Return False
            If Not CommitPropertiesToSheet() Then Return False
            ' If no Sheet with this number exists, node is Nothing and the next line throws into
            ' the outer Catch, so the method reports the error and returns False.
            node = _propRoot.SelectSingleNode("RT/Sheet[@sh='" & _sheetNo & "']")
            node.ParentNode.ReplaceChild(_sheetNode, node)
            Return True
        Catch ex As Exception
            ObtaTor.ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Function
    ''' <summary>
    ''' Coerces bad margins instead of rejecting them: a non-numeric or negative value becomes 0, so
    ''' "abc" or "-1.5" is saved as 0. It then requires print field ids when overprint is checked
    ''' (tab 3) and non-print field ids when a specific non-print range is chosen (tab 4). It also
    ''' rejects custom watermark text longer than 500 characters. The return value stays False until
    ''' every check passes.
    ''' </summary>
    Private Function ValidateNumericFields() As Boolean
        On Error GoTo SUB_ERR
        ValidateNumericFields = False
        With MarginLeftBox
            If Not IsNumeric(.Text) Then .Text = 0
            ' The comparison converts the text to a number, which works because the line above has
            ' already replaced any non-numeric text.
            If .Text < 0 Then .Text = 0
        End With
        With MarginTopBox
            If Not IsNumeric(.Text) Then .Text = 0
            If .Text < 0 Then .Text = 0
        End With
        With MarginRightBox
            If Not IsNumeric(.Text) Then .Text = 0
            If .Text < 0 Then .Text = 0
        End With
        With MarginBottomBox
            If Not IsNumeric(.Text) Then .Text = 0
            If .Text < 0 Then .Text = 0
        End With
        ' An indeterminate check state skips both the print-field and the not-print-field checks.
        If OverprintCheckBox.CheckState = CheckState.Checked Then
            If Len(_printFieldIds) = 0 Then
                SettingsTabs.SelectedIndex = 3
                ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R33053"), DpiScaler.LocalizeText("R14"))
                Exit Function
            End If
        ElseIf OverprintCheckBox.CheckState = CheckState.Unchecked Then
            If NotPrintAreaCombo.ItemData = PrinterForms.PrintRangeSelection.Specific Then
                If _notPrintFieldIds = "" Then
                    SettingsTabs.SelectedIndex = 4
                    ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R33060"), DpiScaler.LocalizeText("R14"))
                    Exit Function
                End If
            End If
        End If

        If Not _waterMark Is Nothing Then
            If _waterMark.WaterMarking.Word.Length > 500 Then
                Call ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("37691", "水印字符超长"))
                Exit Function
            End If
        End If

        ValidateNumericFields = True
SUB_EXIT:
        Exit Function
SUB_ERR:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume SUB_EXIT
    End Function

    ''' <summary>
    ''' Builds a new sheet node instead of editing the old one. CloneNode(False) copies the sheet
    ''' element and its attributes but no Prop children, so only properties written here survive.
    ''' Because SetPropElement skips empty values, an empty header box, for example, leaves no
    ''' header Prop at all. On success the clone becomes _sheetNode.
    ''' </summary>
    Private Function CommitPropertiesToSheet() As Boolean
        Dim node As XmlElement
        Dim i1 As Integer, i2 As Integer, i3 As Integer
        Dim s$()
        Dim str1$

        On Error GoTo SUB_ERR
        node = _sheetNode.CloneNode(False)
        i1 = 0
        ' Orientation is stored as "1" for portrait and "2" otherwise.
        If PortraitRadio.Checked Then
            str1 = "1"
        Else
            str1 = "2"
        End If

        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eOrientation), str1)
        ' The four margins are converted from centimetres to points and joined in left, top,
        ' right, bottom order, giving a value shaped like "a|b|c|d".
        ReDim s(3)
        s(0) = CmToPoints(MarginLeftBox.Text)
        s(1) = CmToPoints(MarginTopBox.Text)
        s(2) = CmToPoints(MarginRightBox.Text)
        s(3) = CmToPoints(MarginBottomBox.Text)
        str1 = Join(s, "|")
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eMargin), str1)
        str1 = IIf(IgnoreColorCheck.Checked, "1", "0")
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eIgnoreColor), str1)

        ' The paper is written where the sheet has one or the user chose one: a sheet without
        ' paper gets no PaperSize 0 and no 0 x 0 size.
        If _isChanged OrElse _paper.Index <> 0 OrElse _paper.Title <> "" Then
            SavePaperSettings(node)
        End If
        ' Zoom keeps the typed value only when ZoomType0Radio is chosen; otherwise "0" is stored.
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eZoom), IIf(ZoomType0Radio.Checked, ZoomBox.Text, "0"))
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eFitToPagesWide), FitWideBox.Text)
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eFitToPagesTall), FitTallBox.Text)

        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.ePageHeader), HeaderBox.Text)
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.ePageFooter), FooterBox.Text)
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eFooterFixed), IIf(FooterFixedCheck.Checked, "1", "0"))
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eRptFooterFixed), IIf(ReportFooterFixedCheck.Checked, "1", "0"))
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eWebPageHeader), WebHeaderTextBox.Text)
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eWebPageFooter), WebFooterTextBox.Text)
        ' CheckBox.Checked is also true in the indeterminate state, so an indeterminate box writes
        ' "1" here and takes the fixed branch below.
        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eOverprint), IIf(OverprintCheckBox.Checked, "1", "0"), _printFieldIds, PrintFieldsTextBox.Text)
        If OverprintCheckBox.CheckState = CheckState.Unchecked Then
            SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eNotPrint_rngType), NotPrintAreaCombo.ItemData, _notPrintFieldIds, NotPrintFieldsTextBox.Text)
        Else
            ' With overprint on, the non-print combo, field ids and names are ignored and fixed values
            ' are written instead.
            SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eNotPrint_rngType), "2", "", "")
        End If

        ' Each grid row with both an address and an expression type becomes a PropType 1 Prop
        ' named by its row index, the shape LoadGridRows reads back. Rows missing either value are
        ' skipped, so names can have gaps: if rows 0 and 2 are filled and row 1 is blank, the
        ' names are "0" and "2".
        i3 = Grid.RowCount - 1
        For i2 = 0 To i3
            If Not Grid.Text(i2, GridColumn.Address) = "" Then
                If Not Grid.Text(i2, GridColumn.ExpType) = "" Then
                    SetPropElement(node, 1, i2, Grid.Text(i2, GridColumn.ExpType), Grid.Text(i2, GridColumn.Address), Grid.Text(i2, GridColumn.Exp))
                End If
            End If
        Next

        SetPropElement(node, i1, PrinterForms.PropertyNames(PrinterForms.PropertyName.eRefreshHeight), IIf(RefreshHeightCheckBox.Checked, "1", "0"))

        ' watermarkingenabled is written as 0, 1 or 2 for none, custom or system; if no radio is
        ' checked, it is left out.
        If NoWatermarkRadio.Checked Then
            SetPropElement(node, i1, "watermarkingenabled", "0")
        ElseIf CustomWatermarkRadio.Checked Then
            SetPropElement(node, i1, "watermarkingenabled", "1")
        ElseIf SystemWatermarkRadio.Checked Then
            SetPropElement(node, i1, "watermarkingenabled", "2")
        End If

        ' The watermark XML is parsed into its own document and then imported, because a node from
        ' one XmlDocument cannot be appended to another.
        If CustomWatermarkRadio.Checked AndAlso Not _waterMark Is Nothing Then
            Dim xmlDoc = node.OwnerDocument
            Dim wmDoc As New XmlDocument
            wmDoc.LoadXml(_waterMark.ToXml(False))
            node.AppendChild(xmlDoc.ImportNode(wmDoc.DocumentElement, True))
        Else
            Dim xn = node.SelectSingleNode("WaterMarking")
            If Not xn Is Nothing Then
                node.RemoveChild(xn)
            End If
        End If

        ' _sheetNode is replaced only on success. On error the Resume path returns False and
        ' leaves the previous node in place.
        _sheetNode = node
        CommitPropertiesToSheet = True
SUB_EXIT:
        Exit Function
SUB_ERR:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume SUB_EXIT
    End Function
    ''' <summary>
    ''' Checks width and then height, each for empty, non-numeric and zero-or-negative text; a
    ''' failure shows the matching message, switches to tab 0 and focuses the box. It returns True
    ''' only when both pass; every failing branch falls through to the default False.
    ''' </summary>
    Private Function ValidatePaperSize() As Boolean
        If PaperWidthBox.Text = "" Then
            MsgBox(DpiScaler.LocalizeText(33049), , DpiScaler.LocalizeText(14))
            SettingsTabs.SelectedIndex = 0
            PaperWidthBox.Focus()
        ElseIf IsNumeric(PaperWidthBox.Text) = False Then
            MsgBox(DpiScaler.LocalizeText(33050), , DpiScaler.LocalizeText(14))
            SettingsTabs.SelectedIndex = 0
            PaperWidthBox.Focus()
        ElseIf PaperWidthBox.Text <= 0 Then
            MsgBox(DpiScaler.LocalizeText(33050), , DpiScaler.LocalizeText(14))
            SettingsTabs.SelectedIndex = 0
            PaperWidthBox.Focus()
        ElseIf PaperHeightBox.Text = "" Then
            MsgBox(DpiScaler.LocalizeText(33051), , DpiScaler.LocalizeText(14))
            SettingsTabs.SelectedIndex = 0
            PaperHeightBox.Focus()
        ElseIf IsNumeric(PaperHeightBox.Text) = False Then
            MsgBox(DpiScaler.LocalizeText(33052), , DpiScaler.LocalizeText(14))
            SettingsTabs.SelectedIndex = 0
            PaperHeightBox.Focus()
        ElseIf PaperHeightBox.Text <= 0 Then
            MsgBox(DpiScaler.LocalizeText(33052), , DpiScaler.LocalizeText(14))
            SettingsTabs.SelectedIndex = 0
            PaperHeightBox.Focus()
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Creates or updates the Prop child whose PropName equals nm, then overwrites all five
    ''' attributes, so omitted values clear earlier ones: SetPropElement(o, 0, "x", "1") leaves
    ''' PropValue2 and DisplayValue empty. An empty name or an empty first value writes nothing,
    ''' which on the shallow clone from CommitPropertiesToSheet means that property is absent.
    ''' </summary>
    Private Sub SetPropElement(ByVal o As XmlElement, Optional ByVal propType As Integer = 0, Optional ByVal nm As String = "", Optional ByVal s1 As String = "", Optional ByVal s2 As String = "", Optional ByVal s3 As String = "")
        If nm = "" Then Exit Sub
        If s1 = "" Then Exit Sub

        Dim propNode As XmlElement

        Dim xmlDoc = o.OwnerDocument

        ' An existing Prop with this name is reused rather than duplicated; the name is placed
        ' between single quotes in the XPath.
        propNode = o.SelectSingleNode("Prop[@PropName='" & nm & "']")
        If propNode Is Nothing Then
            propNode = xmlDoc.CreateElement("Prop")
            o.AppendChild(propNode)
        End If

        With propNode
            .SetAttribute("PropType", propType)
            .SetAttribute("PropName", nm)
            .SetAttribute("PropValue1", s1)
            .SetAttribute("PropValue2", s2)
            .SetAttribute("DisplayValue", s3)
        End With
    End Sub
    ''' <summary>
    ''' Setting _currentPageTarget to -1 sends the picked address to the grid branch of
    ''' ApplyCellSelectorResult rather than to the header or footer.
    ''' </summary>
    Private Sub OnSelectCellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles BulbButton.Click
        On Error GoTo SUB_ERR
        _currentPageTarget = -1
        OpenCellSelector(_cellSelectorPrefix & "!" & Grid.Text(GridColumn.Address))
        Exit Sub
SUB_ERR:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    ''' <summary>
    ''' Hides the dialog while the application-level cell selector is open, then passes v on to
    ''' ApplyCellSelectorResult, which shows the dialog again.
    ''' </summary>
    Private Sub OpenCellSelector(ByVal address As String)
        Me.Hide()
        Dim v As String = address
        ObtaTor.ObtaTorEvent.RaiseEventOpenCellSelector(v)
        ApplyCellSelectorResult(v)
    End Sub
    ''' <summary>
    ''' An invalid range raises an error in ValidatePageRange and jumps to the handler, which shows
    ''' the message in FooterLabel and skips the commit and the checkbox updates. A valid footer is
    ''' committed through CommitFooter, and clearing the footer unchecks and disables both
    ''' fixed-footer options.
    ''' </summary>
    Private Sub OnFooterTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FooterBox.TextChanged
        On Error GoTo SUB_ERR
        ValidatePageRange(FooterBox.Text, 1)
        CommitFooter(SetFooterButton, New EventArgs)
        If FooterBox.Text = "" Then
            FooterFixedCheck.CheckState = CheckState.Unchecked
            FooterFixedCheck.Enabled = False
            ReportFooterFixedCheck.CheckState = CheckState.Unchecked
            ReportFooterFixedCheck.Enabled = False
        Else
            FooterFixedCheck.Enabled = True
            ReportFooterFixedCheck.Enabled = True
        End If
        Exit Sub
SUB_ERR:
        FooterLabel.Text = Err.Description
    End Sub

    ''' <summary>
    ''' Follows the same flow as the footer handler: a valid header range is committed through
    ''' CommitHeader, and an invalid one only puts the error text in HeaderLabel.
    ''' </summary>
    Private Sub OnHeaderTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeaderBox.TextChanged
        On Error GoTo SUB_ERR
        ValidatePageRange(HeaderBox.Text, 0)
        CommitHeader(SetHeaderButton, New EventArgs)
        Exit Sub
SUB_ERR:
        HeaderLabel.Text = Err.Description
    End Sub

    ''' <summary>
    ''' Accepts blank text, a single integer, or an ascending range in the form "start:end". Failure
    ''' is signalled by raising an error with a localized message whose number is offset by i, so
    ''' callers can tell header (0) from footer (1); the function never returns False.
    ''' </summary>
    Private Function ValidatePageRange(ByVal pageText As String, Optional ByVal i As Integer = 0) As Boolean
        If Trim(pageText) = "" Then
            ValidatePageRange = True
            Exit Function
        End If

        Dim b As Boolean
        b = pageText.Contains(":")
        If b = True Then
            Dim t$()
            t = Split(pageText, ":")
            ' More than one colon gives more than two parts, as in "1:2:3", and is rejected.
            If UBound(t) > 1 Then GoTo SUB_ERR
            If Not IsNumeric(t(0)) Then GoTo SUB_ERR
            If Not IsNumeric(t(1)) Then GoTo SUB_ERR

            Dim t1 As Integer

            ' Each side must read back exactly as CInt prints it, which rejects forms such as
            ' "01", "1.0" or " 2"; a value outside Integer range makes CInt raise its own overflow
            ' error instead.
            t1 = CInt(t(0))
            If Not t1.ToString = t(0) Then GoTo SUB_ERR
            If Not CInt(t(1)).ToString = t(1) Then GoTo SUB_ERR
            ' The start may equal the end: "3:3" and "2:5" pass, while "5:2" fails.
            If CInt(t(0)) > CInt(t(1)) Then GoTo SUB_ERR

            ValidatePageRange = True
        Else
            If Not IsNumeric(pageText) Then GoTo SUB_ERR
            ' CInt rounds, so "3.5" becomes 4 and fails the comparison, while "3" passes; without
            ' a colon there is no read-back check, so a leading zero such as "03" is accepted.
            If CInt(pageText) <> CDbl(pageText) Then GoTo SUB_ERR
            ValidatePageRange = True
        End If
        Exit Function

SUB_ERR:
        Err.Raise(-2147212504 + i, , DpiScaler.LocalizeText(33033))
    End Function
End Class
End Namespace
