Option Compare Text
Imports ESCOMM
Imports ESBASE
Imports ControlLibrary

Namespace ObtaTor
Partial Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    Private Sub LoadAuth()
        Dim i As Integer

        Dim cfgRs As MetroFramework.Controls.MetroRadioButton
        Dim auth As cWftAuth
        Dim aScope As CESType_wftAuthScope
        Dim aCond As String = ""
        Dim uParas() As String

        Dim i1 As Integer

        auth = New cWftAuth
        auth = _currentTask.Auth

        With auth
            TypeComboBox.ItemData = .AuthType
            RequiredCheckBox.Checked = .ExceptCom
            ArchiveCheckBox.Checked = .LogicAnd
        End With

        ' With no authorisation there are no scopes to read. Skip straight to refreshing the type
        ' controls and the co-manner radios.
        If auth.AuthType = CESEnum_wfAuthType.WfAuth_None Then
            GoTo WfAFound
        End If
        For i = 0 To auth.Scopes.Count - 1
            aScope = auth.Scopes.Item(i)
            With aScope
                Select Case .ScopeType
                    Case CESEnum_wfScopeType.WfScope_Roles
                        InvertCheckBox.Checked = True
                        DescriptionTextBox.Text = .RoleDisp
                    Case CESEnum_wfScopeType.WfScope_Stations
                        SelectAllCheckBox.Checked = True
                        SortComboBox.ItemData = .ActorType

                        ' Each digit 0 to 3 found anywhere in Relation ticks one box. Characters
                        ' are matched, not tokens, so "13" ticks HiddenCheckBox and
                        ' PublicCheckBox, and "10" also ticks ArchivedCheckBox.
                        For i1 = 0 To 3
                            Select Case i1
                                Case 0
                                    ArchivedCheckBox.Checked = (InStr(1, .Relation, i1, CompareMethod.Text) > 0)
                                Case 1
                                    HiddenCheckBox.Checked = (InStr(1, .Relation, i1, CompareMethod.Text) > 0)
                                Case 2
                                    LockedCheckBox.Checked = (InStr(1, .Relation, i1, CompareMethod.Text) > 0)
                                Case 3
                                    PublicCheckBox.Checked = (InStr(1, .Relation, i1, CompareMethod.Text) > 0)
                            End Select
                        Next
                    Case CESEnum_wfScopeType.WfScope_Rtfld
                        ExpandCheckBox.Checked = True

                        If .RtfIds <> "" Then
                            ' A single id without a comma is shown as a selection in
                            ' CategoryComboBox. A list such as "12,15" is shown as comma-joined
                            ' "DtName.RtfName" text in TextBox11.
                            If InStr(1, .RtfIds, ",", CompareMethod.Text) = 0 Then
                                TextBox11.Visible = False
                                CategoryComboBox.Visible = True
                                CategoryComboBox.ItemData = .RtfIds
                            Else
                                CategoryComboBox.Visible = False
                                TextBox11.Visible = True
                                uParas = Split(.RtfIds, ",", , CompareMethod.Text)
                                For i1 = 0 To UBound(uParas)
                                    ObtaTor.PubFunc.AppItemToList(_currentTask.Flds.ItemById(uParas(i1)).DtName & "." & _currentTask.Flds.ItemById(uParas(i1)).RtfName, aCond, ",", False)
                                Next
                                TextBox11.Text = aCond
                            End If
                        End If
                        ' The meaning is loaded even when RtfIds is empty.
                        LayoutComboBox.ItemData = .RtfMeaning
                    Case CESEnum_wfScopeType.WfScope_Users
                        LimitCheckBox.Checked = True
                        If Not String.IsNullOrEmpty(.UserIds) Then
                            Dim uRepo As ESUserRepo
                            Dim uRs As ESUsers
                            Dim uList As String

                            uRepo = New ESUserRepo
                            uRepo.Connect(SessionContext.ConnState, "", "")
                            uRs = uRepo.GetList("", 0, -1, "", False, .UserIds, False, 0, False, True)

                            uList = ""
                            For i1 = 0 To uRs.Count - 1
                                ObtaTor.PubFunc.AppItemToList(uRs(i1).Name, uList, ",", False)
                            Next
                            ' The raw id list is kept for saving, while the text box shows only
                            ' the names.
                            _selectedField = .UserIds

                            EditTextBox.Text = uList
                        End If
                End Select
            End With
        Next

WfAFound:
        ' This runs explicitly so the controls that depend on the type match the loaded value. It
        ' also runs when AuthType is none and the scope loop was skipped.
        Call OnAuthTypeChanged(TypeComboBox, New System.EventArgs)
        cfgRs = Nothing
        ' Any Flag value outside the three known manners falls back to RadioOption7, the same as
        ' WftCom_All.
        With _currentTask
            Select Case .Flag
                Case CESEnum_wftaskCoManner.WftCom_All
                    RadioOption7.Checked = True
                    cfgRs = RadioOption7
                Case CESEnum_wftaskCoManner.WftCom_One
                    RadioOption6.Checked = True
                    cfgRs = RadioOption6
                Case CESEnum_wftaskCoManner.WftCom_Circle
                    RadioOption5.Checked = True
                    cfgRs = RadioOption5
                Case Else
                    RadioOption7.Checked = True
                    cfgRs = RadioOption7
            End Select
            auth = Nothing
        End With
    End Sub
    Private Sub LoadDeadLine()
        Dim aDl As CESType_wftDeadLine

        aDl = _currentTask.DLType
        With aDl

            Select Case .IfDeadLine
                Case CESEnum_wfdlType.WfdlType_NoM
                    RadioOption2.Checked = True
                Case CESEnum_wfdlType.WfdlType_TmFromR
                    RadioOption1.Checked = True
                Case CESEnum_wfdlType.WfdlType_Tm
                    RadioOption3.Checked = True
                Case CESEnum_wfdlType.WfdlType_Field
                    RadioOption8.Checked = True
                Case CESEnum_wfdlType.WfdlType_TmFromTm
                    RadioOption4.Checked = True
            End Select

            ' Only these types carry detail values. WfdlType_NoM leaves the detail controls
            ' untouched.
            Select Case .IfDeadLine
                Case CESEnum_wfdlType.WfdlType_TmFromR
                    ComboBox5.ItemData = .TdUnit
                    TextBox2.Text = .TdNum
                Case CESEnum_wfdlType.WfdlType_Tm
                    DatePicker2.Value = .DlTime
                    DatePicker1.Value = .DlTime
                Case CESEnum_wfdlType.WfdlType_TmFromTm
                    ComboBox1.ItemData = .TdUnit

                    TextBox1.Text = .TdNum
                    DatePicker3.Value = .DlTime
                    ' Only month and week units have a day selector to fill.
                    Select Case .TdUnit
                        Case CESEnum_wftimeUnit.Wftu_Month
                            ComboBox2.ItemData = .DlDay
                        Case CESEnum_wftimeUnit.Wftu_Week
                            ComboBox3.ItemData = .DlWk
                    End Select
                Case CESEnum_wfdlType.WfdlType_Field
                    ComboBox4.ItemData = .DlRtfId
            End Select

            ' Any positive remind manner turns the reminder check box on.
            TriStateCheckBox.Checked = (.IfRemind > 0)
            If .IfRemind = CESEnum_wfrmdManner.Reminded Then
                SecondaryRadioButton.Checked = True
            ElseIf .IfRemind = CESEnum_wfrmdManner.RepeatReminded Then
                PrimaryRadioButton.Checked = True
            End If

            ' The unit and number are loaded whatever the remind manner is.
            SourceComboBox.ItemData = .RmdUnit
            PathTextBox.Text = .RmdNum

            ViewComboBox.ItemData = .ReUnit
            SearchTextBox.Text = .ReNum

            ' The reminder time window is read only when some reminding is configured.
            If .IfRemind <> CESEnum_wfrmdManner.NoReminded Then
                If .IfRmdTime Then
                    EndDatePicker.Value = .RmdStartTime
                    StartDatePicker.Value = .RmdEndTime
                End If
                RepeatCheckBox.Checked = .IfRmdTime
            End If

            MasterCheckBox.Checked = .AutoCommit
            VisibleCheckBox2.Checked = .AutoCommitExecRuleQry
        End With
    End Sub
    ''' <summary>
    ''' Writes the deadline and reminder back into the task, the reverse of LoadDeadLine.
    ''' </summary>
    Private Sub SaveDeadLine()
        With _currentTask.DLType
            If RadioOption1.Checked Then
                .IfDeadLine = CESEnum_wfdlType.WfdlType_TmFromR
                .TdUnit = ComboBox5.ItemData : .TdNum = Val(TextBox2.Text)
            ElseIf RadioOption3.Checked Then
                .IfDeadLine = CESEnum_wfdlType.WfdlType_Tm
                .DlTime = DatePicker2.Value.Date + DatePicker1.Value.TimeOfDay
            ElseIf RadioOption4.Checked Then
                .IfDeadLine = CESEnum_wfdlType.WfdlType_TmFromTm
                .TdUnit = ComboBox1.ItemData : .TdNum = Val(TextBox1.Text) : .DlTime = DatePicker3.Value
                .DlDay = ComboBox2.ItemData : .DlWk = ComboBox3.ItemData
            ElseIf RadioOption8.Checked Then
                .IfDeadLine = CESEnum_wfdlType.WfdlType_Field
                .DlRtfId = ComboBox4.ItemData
            Else
                .IfDeadLine = CESEnum_wfdlType.WfdlType_NoM
            End If
            .IfRemind = IIf(Not TriStateCheckBox.Checked, CESEnum_wfrmdManner.NoReminded, IIf(PrimaryRadioButton.Checked, CESEnum_wfrmdManner.RepeatReminded, CESEnum_wfrmdManner.Reminded))
            .RmdUnit = SourceComboBox.ItemData : .RmdNum = Val(PathTextBox.Text)
            .ReUnit = ViewComboBox.ItemData : .ReNum = Val(SearchTextBox.Text)
            .IfRmdTime = .IfRemind <> CESEnum_wfrmdManner.NoReminded AndAlso RepeatCheckBox.Checked
            If .IfRmdTime Then
                .RmdStartTime = EndDatePicker.Value
                .RmdEndTime = StartDatePicker.Value
            End If
            .AutoCommit = MasterCheckBox.Checked
            .AutoCommitExecRuleQry = VisibleCheckBox2.Checked
        End With
    End Sub
    Private Sub LoadLinkedWorkflow()
        Dim aPId As Integer
        Dim aP As cWorkflow

        aPId = _currentTask.PIdNew
        ' PIdNew 0 means no linked workflow, and the link controls keep their current values.
        If aPId = 0 Then
            Exit Sub
        End If

        aP = _workflowRepo.GetOne(aPId, True)
        NameTextBox2.Text = aP.PName
        ' The Tag keeps the workflow id because the text box shows only the name.
        NameTextBox2.Tag = aPId

        ' LoadTasks must fill the task list before its ItemData is set to the linked task id.
        Call LoadTasks(aPId)
        aPId = _currentTask.TIdNew
        FilterComboBox.ItemData = aPId
    End Sub
    ''' <summary>
    ''' The mode decides which tabs exist and which options may be edited. _editMode 2 enables
    ''' OptionsGroupBox, ApplyButton and FilterComboBox, and mode item 1 counts as past.
    ''' </summary>
    Private Sub ApplyRoleVisibility(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModeComboBox.SelectedIndexChanged
        Dim enableR As Boolean
        Dim past As Boolean
        enableR = (_editMode = 2)
        past = (ModeComboBox.ItemData = 1)

        OptionsGroupBox.Visible = enableR
        ApplyButton.Enabled = enableR
        FilterComboBox.Enabled = enableR

        ' Pages are cleared and re-added on every change so the tab order stays fixed: General,
        ' Advanced, the four history/log pages, Settings, Preview, TabPage2.
        MainTabControl.TabPages.Clear()
        MainTabControl.TabPages.Add(GeneralTab)

        If Not past Then
            MainTabControl.TabPages.Add(AdvancedTab)
            AdvancedCheckBox.Enabled = True
            AdvancedCheckBox.Checked = _currentTask.OtherVisible

            ActiveCheckBox2.Enabled = False
            ActiveCheckBox2.Checked = False
        Else
            AdvancedCheckBox.Enabled = False
            AdvancedCheckBox.Checked = False

            ActiveCheckBox2.Enabled = True
            ActiveCheckBox2.Checked = _currentTask.TodoUserCanDel
        End If


        If Not enableR Then
            MainTabControl.TabPages.Add(HistoryTab)
            MainTabControl.TabPages.Add(LogTab)
            MainTabControl.TabPages.Add(ReportsTab)
            MainTabControl.TabPages.Add(TabPage1)
        End If
        If enableR Then MainTabControl.TabPages.Add(SettingsTab)

        If Not enableR Then
            MainTabControl.TabPages.Add(PreviewTab)
        End If
        MainTabControl.TabPages.Add(TabPage2)

        RadioOption6.Visible = Not enableR '回传后，超时处理为整体完成的
        SwitchCheckBox.Enabled = Not enableR And Not past
        ToggleCheckBox.Enabled = Not enableR
        ' OptionCheckBox follows SwitchCheckBox, so this line must come after SwitchCheckBox is
        ' enabled or disabled.
        OptionCheckBox.Enabled = SwitchCheckBox.Enabled

        ActiveCheckBox.Enabled = Not enableR
        EnabledCheckBox.Enabled = Not enableR

        CheckBox1.Enabled = Not enableR
        CheckBox8.Enabled = Not enableR

        CheckBox7.Enabled = Not enableR
        ShowColumnCheckBox.Enabled = Not enableR

        ' Disabled options are reset here so that settings no longer editable in this mode are not
        ' kept.
        If Not SwitchCheckBox.Enabled Then SwitchCheckBox.Checked = False
        If Not OptionCheckBox.Enabled Then OptionCheckBox.Checked = False

        If Not ToggleCheckBox.Enabled Then ToggleCheckBox.Checked = False

        ' In past mode VisibleCheckBox is cleared but stays enabled.
        If past Then VisibleCheckBox.Checked = False

        If Not ActiveCheckBox.Enabled Then ActiveCheckBox.Checked = False

        ' When it is disabled, EnabledCheckBox is forced on rather than off.
        If Not EnabledCheckBox.Enabled Then EnabledCheckBox.Checked = True

        If Not CheckBox1.Enabled Then CheckBox1.Checked = False
        If Not CheckBox8.Enabled Then CheckBox8.Checked = False
        If Not CheckBox7.Enabled Then CheckBox7.Checked = False

        ' This runs after the resets so the dependent tabs reflect the final check states.
        Call UpdateTabPages(SwitchCheckBox, New System.EventArgs)
        ' The choice lists are rebuilt only when the mode is neither past nor mode 2.
        If Not past And Not enableR Then Call FillChoiceLists()
    End Sub
    Private Sub FillChoiceLists()
        Dim i As Integer

        ' Clear drops any earlier selection, so values must be loaded into these lists after this
        ' runs.
        TypeComboBox.Clear()
        For i = 0 To 2
            TypeComboBox.AddItem(i, DpiScaler.LocalizeText("R" & (35046 + i)), True)
        Next
        TypeComboBox.ItemData = 1

        SortComboBox.Clear()
        For i = 0 To 2
            SortComboBox.AddItem(i, DpiScaler.LocalizeText("R" & (34997 + i)), True)
        Next
        SortComboBox.ItemData = 0

        LayoutComboBox.Clear()
        ' Items 0 to 4 come from R35056 to R35060. Items 5 and 6 have fallback texts, and
        ' SelectedIndex -1 leaves nothing chosen.
        For i = 0 To 4
            LayoutComboBox.AddItem(i, DpiScaler.LocalizeText("R" & (35056 + i)), True)
        Next
        LayoutComboBox.AddItem(5, DpiScaler.LocalizeText("R34936", "机构编码"), True)
        LayoutComboBox.AddItem(6, DpiScaler.LocalizeText("R34937", "机构全称"), True)
        LayoutComboBox.SelectedIndex = -1

        Button10.Enabled = False

        ' In mode 2 RadioOption6 is hidden, so only 7 or 5 count as a valid choice; otherwise 7 is
        ' chosen.
        If _editMode = 2 Then
            If Not (RadioOption7.Checked Or RadioOption5.Checked) Then
                RadioOption7.Checked = True
            End If
        Else
            If Not (RadioOption7.Checked Or RadioOption6.Checked Or RadioOption5.Checked) Then
                RadioOption7.Checked = True
            End If
        End If
    End Sub
    Private Sub LoadFieldGrid()
        Dim i As Integer
        Dim colRs As CESType_wftFld
        Dim aStr As String = ""
        Dim newStr As String
        Dim tStr As String
        Dim aRows As Integer
        Dim rsGrid As ControlLibrary.MyGrid

        ' When enabled, the task's field list is rebuilt before it is read.
        If _defaultNoticeEnabled Then
            _workflowRepo.InitWftFlds(_currentTask)
            _workflowFields = _currentTask.Flds
        Else
            _workflowFields = _currentTask.Flds
        End If

        ComboBox7.Clear()
        ComboBox6.Clear()
        For i = 0 To 1
            ComboBox6.AddItem(i, DpiScaler.LocalizeText("R" & (35077 + i)), True)
        Next
        ComboBox6.AddItem(2, DpiScaler.LocalizeText("R34975"), True) ' 两种情况使用该选项，手动处理或提交。
        ' Option 3 is offered only when VisibleCheckBox is enabled and checked.
        If VisibleCheckBox.Enabled Then
            If VisibleCheckBox.Checked Then ComboBox6.AddItem(3, DpiScaler.LocalizeText("R60400"), True) ' 拒绝时清空
        End If

        ComboBox6.SelectedIndex = 0

        With TaskGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35079"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("rtfId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35080"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35077"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35078"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R34975"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' This column has width 0 unless VisibleCheckBox is both enabled and checked. That is
            ' the same condition that adds option 3 to ComboBox6, so the list and the column
            ' appear together.
            .AddCol(DpiScaler.LocalizeText("R60400", "退回时清空"), IIf(VisibleCheckBox.Enabled AndAlso VisibleCheckBox.Checked, 100, 0), ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35081", "自动提交填充内容"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Txt, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("baseType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabName", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("FldName", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            rsGrid = TaskGrid
        End With

        aRows = _workflowFields.Count
        If aRows > 0 Then
            rsGrid.RowCount = aRows
            For i = 0 To aRows - 1
                colRs = _workflowFields.Item(i)
                With colRs
                    ' The label includes the alias when there is one, for example DtName "Orders"
                    ' with TabAlias "SO" gives "Orders(SO)".
                    tStr = IIf(String.IsNullOrEmpty(.TabAlias), .DtName, .DtName & "(" & .TabAlias & ")")
                    newStr = IIf(String.IsNullOrEmpty(.FldAlias), .RtfName, .RtfName & "(" & .FldAlias & ")")
                    ' The argument order must match the AddCol order above. Column 1 and columns 7
                    ' to 10 have zero width, so they carry ids and raw names without being
                    ' visible.
                    rsGrid.SetRow(i, tStr, .RtfId, newStr,
                                  .Editable,
                                  .Hidden,
                                  .DelData,
                                  .ClearAtBack,
                                   .AutoCommitData, CInt(.BaseType), .DtName, .RtfName)
                    ' A table entry is added only when the label differs from the previous row's,
                    ' so this removes duplicates only when rows arrive grouped by table. A table
                    ' that reappears after another table is listed again.
                    If tStr <> aStr Then
                        ComboBox7.AddItem(tStr, "", True)
                        aStr = tStr
                    End If

                    ' Virtual fields get read-only cells in columns 6 and 7. They are also never
                    ' offered in CategoryComboBox or ComboBox4.
                    If .IsVirtual Then
                        rsGrid.CellReadonly(i, 6) = True
                        rsGrid.CellReadonly(i, 7) = True
                    Else
                        CategoryComboBox.AddItem(.RtfId, tStr & "." & newStr, True)
                        ' Only integer fields of one-to-N tables can drive a field-based deadline.
                        If .Style = CESEnum_TabStyle.Style_OneNRelation And .BaseType = CESEnum_BaseType.Base_Integer Then
                            ComboBox4.AddItem(.RtfId, newStr, True)
                        End If
                    End If
                End With
            Next
        End If
        TaskGrid.AutoResizeColumns()
        rsGrid = Nothing

        ' With no candidate field, the field-deadline option is disabled instead of being left
        ' with an empty list.
        If ComboBox4.Items.Count = 0 Then
            RadioOption8.Enabled = False
            ComboBox4.Enabled = False
        Else
            ComboBox4.SelectedIndex = 0
        End If

        ' A task with no field rows cannot be edited. The dialog shows a message and closes, and
        ' Exit Sub stops any further setup here.
        If ComboBox7.Items.Count > 0 Then
            ComboBox7.SelectedIndex = 0
        Else
            Call ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R60401"), True, DpiScaler.LocalizeText("R14"))
            Me.Close()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' This fills the candidate list from every field of RtId, not just the task's own fields.
    ''' </summary>
    Private Sub LoadRtFieldGrid()
        Dim i As Integer
        Dim colRs As CESType_wftFld
        Dim nItems(1, 1) As String
        Dim nCount As Integer
        Dim rtFlds As WorkflowFields

        Dim tStr As String
        Dim newStr As String
        Dim rtTabRepo As ESRtTableRepo

        With SelectionGrid
            .RowCount = 0
            .ClearCols()

            .AddCol(DpiScaler.LocalizeText("R35082"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_HLk, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35083"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35084"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("Id", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35085"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Cmb, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("fromRtfId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditStyle_Lab, ControlLibrary.MyGrid.CESEnum_GridColDataType.DataType_Str, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
        End With

        rtFlds = New WorkflowFields
        '. 初始化执行候选列表
        _workflowRepo.InitWftFlds(_currentTask.RtId, 0, rtFlds)
        ' _workflowFields now points at the candidate list and replaces the one set by
        ' LoadFieldGrid, so whichever method ran last decides its content.
        _workflowFields = rtFlds

        rtTabRepo = New ESRtTableRepo
        rtTabRepo.Connect(SessionContext.ConnState, "", "")
        _rtTables = rtTabRepo.GetRtTablesOnRt(_currentTask.RtId, False)

        nCount = rtFlds.Count
        If nCount > 0 Then
            ' Row 0 holds the ids and row 1 the "table.field" labels, one column per field.
            ReDim nItems(1, nCount - 1)
            For i = 0 To nCount - 1
                colRs = rtFlds.Item(i)
                With colRs
                    tStr = IIf(String.IsNullOrEmpty(.TabAlias), .DtName, .DtName & "(" & .TabAlias & ")")
                    newStr = IIf(String.IsNullOrEmpty(.FldAlias), .RtfName, .RtfName & "(" & .FldAlias & ")")

                    nItems(0, i) = .RtfId
                    nItems(1, i) = tStr & "." & newStr
                End With
            Next
        End If

        ' When there are no fields, the initial 2-by-2 array of empty entries is passed on
        ' unchanged.
        CategoryComboBox.AddRange(nItems)
        rtFlds = Nothing
    End Sub
End Class
End Namespace
