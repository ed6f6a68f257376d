Option Compare Text

Imports ObtaTor.PubFunc

Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    Dim _contextName As String
    Dim _editMode As Integer
    Dim _defaultNoticeEnabled As Boolean
    Dim _isModified As Boolean

    Private Sub LoadRuleGrids()
        Dim jj As Integer, ii As Integer
        Dim oTmpRule As CESType_wftRule
        Dim oTmpRules As New cWftRules

        With ItemsGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35086"), 250, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '规则名称
            ' Width 0 keeps RuleId hidden; it exists only for the FindRow lookup below.
            .AddCol("RuleId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35087"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '规则表达式
            .RowCount = 0
            .ChkMultiSelect = True
        End With

        With DetailsGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35086"), 250, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '规则名称
            .AddCol("RuleId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R35087"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.EditBox, , DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '规则表达式
            .RowCount = 0
            .ChkMultiSelect = True
        End With

        oTmpRules = _workflowRepo.GetAllRules(_rtId, True)

        ' On a failed load both grids stay empty and none of the task's own rules get checked.
        If oTmpRules Is Nothing Then
            ErrorControl.EchoError(_workflowRepo.ErrNumber, _workflowRepo.ErrDescription, "", True, 0)
            Exit Sub
        End If

        For ii = 0 To oTmpRules.Count - 1
            oTmpRule = oTmpRules.Item(ii)
            ' Gen and NewPolicy rules go to ItemsGrid with offset 0. Every other rule type goes to
            ' DetailsGrid with offset 8, so the two grids read their operand text from different
            ' resource ranges.
            If oTmpRule.RuleType = Enum_RuleType.Gen Or oTmpRule.RuleType = Enum_RuleType.NewPolicy Then
                ItemsGrid.RowCount += 1
                ItemsGrid.SetRow(ItemsGrid.RowCount - 1, False, oTmpRule.RuleName, oTmpRule.RuleId, FormatRuleOperands(oTmpRule.RuleOp, 0))
            Else
                DetailsGrid.RowCount += 1
                DetailsGrid.SetRow(DetailsGrid.RowCount - 1, False, oTmpRule.RuleName, oTmpRule.RuleId, FormatRuleOperands(oTmpRule.RuleOp, 8))
            End If
        Next

        ItemsGrid.AutoResizeColumns()
        DetailsGrid.AutoResizeColumns()

        ' The task's saved rules are matched by RuleId, ItemsGrid first. A rule found in neither
        ' grid is skipped without notice.
        oTmpRules = _currentTask.Rules

        For jj = 0 To oTmpRules.Count - 1
            oTmpRule = oTmpRules.Item(jj)
            ii = ItemsGrid.FindRow(2, oTmpRule.RuleId, 0)    '找到该校验规则,设置选择为true
            If ii > -1 Then
                ItemsGrid.Checked(ii) = True
            Else
                ii = DetailsGrid.FindRow(2, oTmpRule.RuleId, 0)    '找到该校验规则,设置选择为true
                If ii > -1 Then
                    DetailsGrid.Checked(ii) = True
                End If
            End If
        Next

        oTmpRules = Nothing

    End Sub

    ''' <summary>
    ''' Each comma-separated code becomes the resource key "R" &amp; (36303 + offset + code). With
    ''' offset 8 and code "2" this is "R36313". An empty code counts as 0, and a non-numeric code
    ''' makes CDbl throw.
    ''' </summary>
    Private Function FormatRuleOperands(ByRef ruleOp As String, Optional offset As Integer = 0) As String

        Dim parts() As String, ii As Integer

        Dim fmt As String = ""

        parts = Split(ruleOp, ",")

        For ii = 0 To UBound(parts)
            ' Addition runs before "&", so the number is summed first and then appended to "R".
            ' The leading comma is stripped after the loop.
            fmt = fmt & "," & DpiScaler.LocalizeText("R" & (36303 + offset) + CDbl(IIf(parts(ii) = "", 0, parts(ii))))
        Next

        If Len(fmt) > 0 Then fmt = Mid(fmt, 2)

        Return fmt

    End Function

    Private Sub LoadDataTransforms(ByRef RtId As String)
        Dim jj As Integer, ii As Integer
        Dim oTmpDt As New cWftDataTrans
        Dim oTmpDts As CESType_wftDataTran

        oTmpDt = _workflowRepo.GetDtFlds(RtId)

        ' RowCount is set before the loop so every SetRow index already exists. A count of zero
        ' leaves the grid empty.
        SelectionGrid.RowCount = oTmpDt.Count

        If oTmpDt.Count > 0 Then
            With SelectionGrid
                For ii = 0 To oTmpDt.Count - 1
                    oTmpDts = oTmpDt.Item(ii)
                    .SetRow(ii, "", "-->", oTmpDts.DtName, oTmpDts.RtfNameTo, oTmpDts.RtfIdTo, 0, oTmpDts.RtfIdFrom)
                Next
            End With
        End If

        oTmpDt = Nothing

    End Sub

    Private Sub InitializeComboItems()
        Dim ii As Integer
        ' Item values are offsets from 35061, so these three combos use 0 to 4.
        For ii = 35061 To 35065
            ComboBox5.AddItem(ii - 35061, DpiScaler.LocalizeText("R" & ii), True)
            SourceComboBox.AddItem(ii - 35061, DpiScaler.LocalizeText("R" & ii), True)
            ViewComboBox.AddItem(ii - 35061, DpiScaler.LocalizeText("R" & ii), True)
        Next

        ComboBox5.ItemData = 0    '文本
        '时间段
        For ii = 35063 To 35065
            ComboBox1.AddItem(ii - 35061, DpiScaler.LocalizeText("R" & ii), True)
        Next
        ComboBox1.ItemData = 2    '文本

        ' The -1 entry is a blank choice placed ahead of values 0 to 6.
        ComboBox3.AddItem(-1, " ", True)
        For ii = 35066 To 35072
            ComboBox3.AddItem(ii - 35066, DpiScaler.LocalizeText("R" & ii), True)
        Next

        ' Values 1 to 3 have their own text. Values 4 to 31 show the number followed by a shared
        ' suffix.
        ComboBox2.AddItem(1, DpiScaler.LocalizeText("R35073"), True)
        ComboBox2.AddItem(2, DpiScaler.LocalizeText("R35074"), True)
        ComboBox2.AddItem(3, DpiScaler.LocalizeText("R35075"), True)
        For ii = 4 To 31
            ComboBox2.AddItem(ii, ii & DpiScaler.LocalizeText("R35076"), True) '号
        Next

        DatePicker2.Value = Now
        EndDatePicker.Value = #12/31/1899#
        StartDatePicker.Value = #12/31/1899 11:59:59 PM#

    End Sub

    Private Sub ShowEditorForCell(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles TaskGrid.CellEnter
        Dim Row As Integer, lngRow As Integer
        Dim lngTop As Integer, lngLeft As Integer
        Dim oTop As Integer, oLeft As Integer
        Dim CurrCol As Integer

        ' Any error while placing the editor is reported, and the editor stays hidden.
        On Error GoTo ErrExit

        AmountTextBox.Visible = False

        If TaskGrid.RowCount = 0 Then Exit Sub
        If Not _isModified Then Exit Sub
        Row = TaskGrid.CurrentRowIndex
        CurrCol = TaskGrid.CurrentCell.ColumnIndex

        ' The editor is only shown for rows after row 0, and only while column 4 of the row is
        ' true and the dialog is in modified state.
        If Row = 0 Then Exit Sub
        If TaskGrid.Text(Row, 4) = False Then Exit Sub

        oTop = TaskGrid.Top : oLeft = TaskGrid.Left

        ' The editor is shown over the cell only in the auto-commit column (8).
        If CurrCol = TaskGrid.ColumnIndex(8) Then  '普通编辑框
            AmountTextBox.Text = TaskGrid.Text(Row, 8)
            AmountTextBox.Top = TaskGrid.Top + TaskGrid.GetCellDisplayRectangle(CurrCol, Row, False).Top
            AmountTextBox.Left = TaskGrid.Left + TaskGrid.GetCellDisplayRectangle(CurrCol, Row, False).Left
            AmountTextBox.Visible = True : AmountTextBox.BringToFront()
        End If

        Exit Sub

ErrExit:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)

    End Sub

    Private Sub UpdateRuleOptions(sender As Object, e As EventArgs) Handles RadioOption2.CheckedChanged

        ' CheckedChanged also fires when a radio button is cleared, so only the newly checked one
        ' applies its state.
        If sender.Checked Then
            ' MasterCheckBox is enabled only when LogTab is present and the no-template option is
            ' off. Its check state follows the same option.
            MasterCheckBox.Enabled = MainTabControl.TabPages.Contains(LogTab) And (Not RadioOption2.Checked)
            TextBox2.Enabled = RadioOption1.Checked
            ComboBox5.Enabled = RadioOption1.Checked  '容器
            DatePicker2.Enabled = RadioOption3.Checked
            DatePicker1.Enabled = RadioOption3.Checked
            TextBox1.Enabled = RadioOption4.Checked
            ComboBox1.Enabled = RadioOption4.Checked   '值
            ComboBox3.Enabled = RadioOption4.Checked    '容器(用于时间)
            ComboBox2.Enabled = RadioOption4.Checked    '重复周期
            DatePicker3.Enabled = RadioOption4.Checked
            MasterCheckBox.CheckState = IIf(RadioOption2.Checked = False, CheckState.Checked, CheckState.Unchecked) '"启用模板" 设置未设置时启动模板为选择态
        End If

    End Sub

    Private Sub HandleNoOp(sender As Object, e As EventArgs) Handles ManualRadioButton.CheckedChanged

    End Sub

    Private Sub OnOptionChecked(sender As Object, e As EventArgs) Handles SecondaryRadioButton.CheckedChanged
        If sender.Checked Then
            UpdateSecondaryControls()
        End If
    End Sub

    Private Sub UpdateSecondaryControls()

        ViewComboBox.Enabled = PrimaryRadioButton.Checked And PrimaryRadioButton.Enabled
        ViewComboBox.Enabled = SearchTextBox.Enabled

    End Sub


    ''' <summary>
    ''' oTask is replaced only when the dialog returns OK. On any other result the caller keeps its
    ''' own reference. _currentTask is cleared afterwards so the dialog keeps no hold on the task.
    ''' </summary>
    Public Function ShowForTask(ByRef oTask As cWfTask, insertMode As Boolean, RtName As String) As DialogResult

        _currentTask = oTask
        _rtId = oTask.RtId
        _editMode = oTask.TType
        _contextName = RtName
        ' insertMode is kept as the default notice flag used while the dialog is shown.
        _defaultNoticeEnabled = insertMode

        ShowForTask = ShowDialog()

        If ShowForTask = Windows.Forms.DialogResult.OK Then
            oTask = _currentTask
        End If

        _currentTask = Nothing

    End Function

    Private Sub CommitEditorText(sender As Object, e As EventArgs) Handles AmountTextBox.TextChanged
        TaskGrid.Text(TaskGrid.CurrentRowIndex, 8) = AmountTextBox.Text
    End Sub

    Private Sub HandleEditorKeyDown(sender As Object, e As KeyEventArgs) Handles AmountTextBox.KeyDown

        Dim bCancel As New System.ComponentModel.CancelEventArgs
        Dim r As Integer = TaskGrid.CurrentRowIndex, c As Integer = TaskGrid.CurrentCell.ColumnIndex
        Select Case e.KeyCode

            Case Keys.Left '左
                ValidateEditorInput(AmountTextBox, bCancel)
                If bCancel.Cancel Then Exit Sub
                TaskGrid.Focus()
                TaskGrid.CurrentCell = TaskGrid.Rows(r).Cells(c - 1)

            Case Keys.Up '上
                ValidateEditorInput(AmountTextBox, bCancel)
                If bCancel.Cancel Then Exit Sub
                TaskGrid.Focus()
                If r > 0 Then
                    TaskGrid.CurrentCell = TaskGrid.Rows(r - 1).Cells(c)
                End If

            Case Keys.Down '下
                ValidateEditorInput(AmountTextBox, bCancel)
                If bCancel.Cancel Then Exit Sub
                TaskGrid.Focus()
                If r < TaskGrid.RowCount - 1 Then
                    TaskGrid.CurrentCell = TaskGrid.Rows(r + 1).Cells(c)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Empty text always passes. Only data type 1 (number) and type 3 (date) are checked; any other
    ''' type is accepted as typed.
    ''' </summary>
    Private Sub ValidateEditorInput(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles AmountTextBox.Validating
        Dim Rtn As Boolean = e.Cancel
        Dim RowName As String, nDataType As Integer

        On Error GoTo ErrExit

        If AmountTextBox.Text = "" Then Exit Sub

        RowName = TaskGrid.Text(TaskGrid.CurrentRowIndex, 3)
        nDataType = TaskGrid.Text(TaskGrid.CurrentRowIndex, 9)

        Select Case nDataType
            Case 1  '数字型

                If Not IsNumeric(AmountTextBox.Text) Then
                    ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27531"), RowName, DpiScaler.LocalizeText("R27532")), True, DpiScaler.LocalizeText("R14"))
                    Rtn = True
                End If

            Case 3   '时间

                If Not IsDate(AmountTextBox.Text) Then
                    ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27531"), RowName, DpiScaler.LocalizeText("R27533")), True, DpiScaler.LocalizeText("R14"))
                    Rtn = True
                End If

        End Select

        e.Cancel = Rtn
        Exit Sub

' Any runtime error also cancels validation, so focus stays in the editor.
ErrExit:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Rtn = True
        e.Cancel = Rtn
    End Sub

    Private Sub UpdateFilterVisibility(sender As Object, e As EventArgs) Handles RadioOption2.CheckedChanged

        ' Several radio handlers write MasterCheckBox.Enabled, so the handler that runs last
        ' decides its state.
        MasterCheckBox.Enabled = Not (RadioOption2.Checked)  '不使用模板

        If RadioOption2.Checked Then
            ' Clearing TriStateCheckBox raises its own handler, which disables and clears all
            ' controls that depend on it.
            TriStateCheckBox.Checked = False
            TriStateCheckBox.Enabled = False
        Else
            TriStateCheckBox.Enabled = True
        End If
    End Sub

    Private Sub UpdateGroupOneControls(sender As Object, e As EventArgs) Handles RadioOption1.CheckedChanged

        TextBox2.Enabled = (RadioOption1.Checked)
        ComboBox5.Enabled = (RadioOption1.Checked)
        MasterCheckBox.Enabled = RadioOption1.Checked   '选择'固定时间(相对)' 时使用'
    End Sub

    Private Sub UpdateGroupTwoControls(sender As Object, e As EventArgs) Handles RadioOption3.CheckedChanged

        DatePicker2.Enabled = RadioOption3.Checked
        DatePicker1.Enabled = RadioOption3.Checked
        MasterCheckBox.Enabled = RadioOption3.Checked   '选择'每天(绝对)' 时使用'

    End Sub

    Private Sub UpdateGroupThreeControls(sender As Object, e As EventArgs) Handles RadioOption4.CheckedChanged

        TextBox1.Enabled = RadioOption4.Checked
        ComboBox1.Enabled = RadioOption4.Checked   '值
        ComboBox3.Enabled = RadioOption4.Checked    '容器(用于时间)
        ComboBox2.Enabled = RadioOption4.Checked    '重复周期
        DatePicker3.Enabled = RadioOption4.Checked
        MasterCheckBox.Enabled = RadioOption4.Checked   '选择'每月开始(相对)' 时使用'

    End Sub

    Private Sub UpdateDependentControls(sender As Object, e As EventArgs) Handles TriStateCheckBox.CheckedChanged

        PathTextBox.Enabled = TriStateCheckBox.Checked
        SourceComboBox.Enabled = TriStateCheckBox.Checked
        SecondaryRadioButton.Enabled = TriStateCheckBox.Checked
        PrimaryRadioButton.Enabled = TriStateCheckBox.Checked
        ' The date text and its combo need both the parent box and PrimaryRadioButton checked.
        SearchTextBox.Enabled = (TriStateCheckBox.Checked And PrimaryRadioButton.Checked)     '手工指定下一次任务日期
        ViewComboBox.Enabled = (TriStateCheckBox.Checked And PrimaryRadioButton.Checked)

        RepeatCheckBox.Enabled = (TriStateCheckBox.Checked)  '允许手工指定下一实例
        ' Unchecking clears these boxes. Their own handlers then disable Panel10 and drop the mark
        ' from the N2 label.
        If Not TriStateCheckBox.Checked Then RepeatCheckBox.Checked = False

        Panel3.Enabled = (TriStateCheckBox.Checked)  '该实例自动算下次日期
        If Not TriStateCheckBox.Checked Then CheckBox3.Checked = False

    End Sub

    Private Sub UpdateSubOptions(sender As Object, e As EventArgs) Handles PrimaryRadioButton.CheckedChanged

        SearchTextBox.Enabled = PrimaryRadioButton.Checked
        ViewComboBox.Enabled = PrimaryRadioButton.Checked   '每月开始(相对)

    End Sub

    Private Sub UpdateLinkedPanelOne(sender As Object, e As EventArgs) Handles InvertCheckBox.CheckedChanged

        ' A checked box that is disabled does not enable its dependents. This is worked out only
        ' when the check changes, not when Enabled alone changes.
        ResetButton.Enabled = InvertCheckBox.Checked And InvertCheckBox.Enabled
        DescriptionTextBox.Enabled = (ResetButton.Enabled)

    End Sub

    Private Sub UpdateLinkedPanelTwo(sender As Object, e As EventArgs) Handles SelectAllCheckBox.CheckedChanged

        SortComboBox.Enabled = SelectAllCheckBox.Checked And SelectAllCheckBox.Enabled
        ArchivedCheckBox.Enabled = SortComboBox.Enabled
        HiddenCheckBox.Enabled = (SortComboBox.Enabled)
        LockedCheckBox.Enabled = (SortComboBox.Enabled)
        PublicCheckBox.Enabled = (SortComboBox.Enabled)

    End Sub

    Private Sub UpdateLinkedPanelThree(sender As Object, e As EventArgs) Handles ExpandCheckBox.CheckedChanged

        LayoutComboBox.Enabled = ExpandCheckBox.Checked And ExpandCheckBox.Enabled
        CategoryComboBox.Enabled = LayoutComboBox.Enabled
        TextBox11.Enabled = (LayoutComboBox.Enabled)
        Button10.Enabled = (LayoutComboBox.Enabled)
        PathTextBox2.Enabled = ExpandCheckBox.Checked And ExpandCheckBox.Enabled

    End Sub

    Private Sub UpdateCheckedDetail(sender As Object, e As EventArgs) Handles MixedCheckBox.CheckedChanged

        SaveButton.Enabled = MixedCheckBox.Checked
        EmailTextBox.Enabled = SaveButton.Enabled

    End Sub

    Private Sub UpdateRadioDependents(sender As Object, e As EventArgs) Handles RadioOption8.CheckedChanged

        If RadioOption8.Checked Then
            ComboBox4.Enabled = True
            MasterCheckBox.Enabled = True
        Else
            ComboBox4.Enabled = False
            MasterCheckBox.Enabled = False
        End If

    End Sub

    Private Sub SelectFields(sender As Object, e As EventArgs) Handles Button10.Click
        Dim Flds() As String

        Dim ofwf As New frmDgn_SelectFields
        Dim ii As Integer
        Dim oFlds As String = "", rGetV As String = ""

        ' Existing choices are read from whichever control is visible: TextBox11 holds several
        ' names, CategoryComboBox holds a single id.
        If TextBox11.Visible = True Then
            rGetV = BuildSelectedFieldIds()
        ElseIf CategoryComboBox.Visible = True Then
            rGetV = CategoryComboBox.ItemData
        End If

        If ofwf.ShowAndReturn(_workflowFields, rGetV) = Windows.Forms.DialogResult.OK Then
            If rGetV <> "" Then    '处理以前已有的项目
                Flds = Split(rGetV, ",")
                ' UBound is not 0 when more than one id came back. Those are shown as
                ' "DtName.RtfName" text; a single id goes back into the combo.
                If UBound(Flds) <> 0 Then
                    CategoryComboBox.Visible = False
                    TextBox11.Visible = True

                    For ii = 0 To UBound(Flds)
                        AppItemToList(_workflowFields.ItemById(Flds(ii)).DtName & "." & _workflowFields.ItemById(Flds(ii)).RtfName, oFlds, ",", False)
                    Next
                    TextBox11.Text = oFlds
                Else
                    TextBox11.Visible = False
                    TextBox11.Text = ""
                    CategoryComboBox.Visible = True
                    CategoryComboBox.ItemData = rGetV
                End If
            Else
                ' With nothing picked, the combo is reset to value 0 and the text list is cleared.
                TextBox11.Text = "" : TextBox11.Visible = False : CategoryComboBox.Visible = True : CategoryComboBox.ItemData = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the "DtName.RtfName" list in TextBox11 back into comma-separated field ids. A name
    ''' with no match in _workflowFields is dropped.
    ''' </summary>
    Private Function BuildSelectedFieldIds() As String
        Dim mDt() As String, aryFlds() As String
        Dim ii As Integer, jj As Integer
        Dim DtName As String
        Dim oFldStr As String = ""

        On Error GoTo ErrExit

        If TextBox11.Text = "" Then Return ""

        aryFlds = Split(TextBox11.Text, ",")
        For ii = 0 To UBound(aryFlds)
            ' An entry with no "." has no mDt(1) and raises an error. The error is reported, and
            ' the function then returns Nothing because no value is assigned.
            mDt = Split(aryFlds(ii), ".")
            For jj = 0 To _workflowFields.Count - 1
                If mDt(0) = _workflowFields.Item(jj).DtName AndAlso mDt(1) = _workflowFields.Item(jj).RtfName Then '定位找到
                    AppItemToList(_workflowFields.Item(jj).RtfId, oFldStr, ",", False)
                    Exit For
                End If
            Next
        Next

        Return oFldStr

ErrExit:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Function

    Private Sub RefreshNodeOneLabel(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        Panel9.Enabled = CheckBox2.Checked

        If Not TreeView1.Nodes("N1") Is Nothing Then
            ' Node Nn shows _authTypes(n), with " √" appended while its box is checked. A node
            ' that is absent is left alone.
            TreeView1.Nodes("N1").Text = _authTypes(1) & IIf(CheckBox2.Checked, " √", "")
        End If

    End Sub

    Private Sub RefreshNodeTwoLabel(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        Panel10.Enabled = CheckBox3.Checked

        If Not TreeView1.Nodes("N2") Is Nothing Then
            TreeView1.Nodes("N2").Text = _authTypes(2) & IIf(CheckBox3.Checked, " √", "")
        End If
    End Sub


    Private Sub RefreshNodeThreeLabel(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        Panel11.Enabled = CheckBox4.Checked

        If Not TreeView1.Nodes("N3") Is Nothing Then
            TreeView1.Nodes("N3").Text = _authTypes(3) & IIf(CheckBox4.Checked, " √", "")
        End If

    End Sub

    Private Sub RefreshNodeFourLabel(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        Panel8.Enabled = CheckBox5.Checked

        If Not TreeView1.Nodes("N4") Is Nothing Then
            TreeView1.Nodes("N4").Text = _authTypes(4) & IIf(CheckBox5.Checked, " √", "")
        End If
    End Sub

    Private Sub RefreshNodeFiveLabel(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        Panel7.Enabled = CheckBox6.Checked

        If Not TreeView1.Nodes("N5") Is Nothing Then
            TreeView1.Nodes("N5").Text = _authTypes(5) & IIf(CheckBox6.Checked, " √", "")
        End If
    End Sub


End Class

End Namespace
