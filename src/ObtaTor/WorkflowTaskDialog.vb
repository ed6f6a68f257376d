Option Compare Text
Namespace ObtaTor
Partial Class WorkflowTaskDialog
    Inherits ObtaTor.BaseDialogForm

    Friend WithEvents SettingsTab2 As System.Windows.Forms.TabPage
    Friend WithEvents ContentPanel2 As System.Windows.Forms.Panel
    Private WithEvents TitleLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents OkButton As MetroFramework.Controls.MetroButton
    Private WithEvents CancelButton As MetroFramework.Controls.MetroButton
    Private WithEvents BrowseButton2 As MetroFramework.Controls.MetroButton
    Private WithEvents AddButton As MetroFramework.Controls.MetroButton
    Private WithEvents RemoveButton As MetroFramework.Controls.MetroButton
    Private WithEvents AdvancedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ShowAdvancedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents StatusLabel2 As MetroFramework.Controls.MetroLabel
    Private WithEvents ApplyButton As MetroFramework.Controls.MetroButton
    Private WithEvents NameTextBox2 As MetroFramework.Controls.MetroTextBox
    Private WithEvents ManualRadioButton As MetroFramework.Controls.MetroRadioButton
    Private WithEvents ScheduleRadioButton As MetroFramework.Controls.MetroRadioButton
    Private WithEvents TaskRadioButton As MetroFramework.Controls.MetroRadioButton
    Private WithEvents EditButton As MetroFramework.Controls.MetroButton
    Private WithEvents EditTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents LimitCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents StartDatePicker As System.Windows.Forms.DateTimePicker
    Private WithEvents EndDatePicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents PeriodLabel As System.Windows.Forms.Label
    Private WithEvents RepeatCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents IntervalUpDown As System.Windows.Forms.NumericUpDown
    Private WithEvents IntervalLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents UnitLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents NextButton As MetroFramework.Controls.MetroButton
    Private WithEvents ArchiveCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents HelpButton As MetroFramework.Controls.MetroButton
    Private WithEvents OptionsGroupBox2 As ControlLibrary.MyGroupBox
    Friend WithEvents OwnerLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Private WithEvents PreviewButton As MetroFramework.Controls.MetroButton
    Private WithEvents PathTextBox2 As MetroFramework.Controls.MetroTextBox
    Private WithEvents CommentTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents PathLabel2 As System.Windows.Forms.Label
    Private WithEvents ResetButton2 As MetroFramework.Controls.MetroButton
    Private WithEvents FilterTextBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents FilterLabel As System.Windows.Forms.Label
    Private WithEvents TestButton As MetroFramework.Controls.MetroButton
    Private WithEvents ValueTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents TaskGrid As ControlLibrary.MyGrid
    Private WithEvents ActiveCheckBox2 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents VisibleCheckBox2 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents LockCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ShowColumnCheckBox As MetroFramework.Controls.MetroCheckBox

    Private Sub OnAuthTypeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TypeComboBox.SelectedIndexChanged
        '特权身份
        InvertCheckBox.Enabled = Not (TypeComboBox.ItemData = CESEnum_wfAuthType.Buzhouren)
        SelectAllCheckBox.Enabled = Not (TypeComboBox.ItemData = CESEnum_wfAuthType.Buzhouren)
        ExpandCheckBox.Enabled = Not (TypeComboBox.ItemData = CESEnum_wfAuthType.Buzhouren)
        LimitCheckBox.Enabled = Not (TypeComboBox.ItemData = CESEnum_wfAuthType.Buzhouren)
        ArchiveCheckBox.Enabled = Not (TypeComboBox.ItemData = CESEnum_wfAuthType.Buzhouren)
        OptionsGroupBox2.Enabled = Not (TypeComboBox.ItemData = CESEnum_wfAuthType.Buzhouren)

        ' UpdateEnabledStates reads the Enabled values set above, so it must run after them. A
        ' disabled parent box disables its dependents whatever its check state.
        Me.UpdateEnabledStates()
    End Sub

    Private Sub OnTaskSourceChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        '签字人类型和签字模式

        Dim bIdx As Integer, bSignMode As Integer
        ' With ComboBox5 as sender, sign mode 0 is used and neither extra combo is shown.
        ' Otherwise ComboBox1.ItemData picks the signer type: 4 shows ComboBox2, 3 shows
        ' ComboBox3, and any other value leaves both hidden.
        If sender.Equals(ComboBox5) Then '签字方式
            bSignMode = 0
            bIdx = ComboBox5.SelectedIndex
        Else
            bIdx = ComboBox1.ItemData
            bSignMode = 1
        End If
        ' Both are hidden first so at most one is shown at a time.
        ComboBox2.Visible = False : ComboBox3.Visible = False
        If bSignMode = 1 Then '签字人类型
            If bIdx = 4 Then
                ComboBox2.Visible = True : ComboBox2.BringToFront()
            End If
            If bIdx = 3 Then
                ComboBox3.Visible = True : ComboBox3.BringToFront()
            End If
        End If
    End Sub

    Private Sub LoadTasks(ByRef lTaskType As Integer)
        Dim szText As String
        FilterComboBox.Clear()
        Dim sLine As String = _workflowRepo.GetAllTasks(lTaskType)
        If sLine = "" Then
            FilterComboBox.AddItem(-1, " ", True)
        End If
        ' The list is "id:text" entries joined by "|", so "12:Review|15:Sign" gives items 12 and
        ' 15. Empty entries are skipped, and an empty list leaves one blank item with data -1.
        Dim asLine() As String = Split(sLine, "|")
        Dim i As Integer, lNum As Integer, sOneLine As String, lTaskId As Integer
        lNum = UBound(asLine)
        For i = 0 To lNum
            sOneLine = asLine(i)
            If sOneLine = "" Then Continue For

            ' An entry without ":" raises IndexOutOfRangeException, and a non-numeric id fails the
            ' conversion to Integer.
            lTaskId = Split(sOneLine, ":")(0)
            szText = Split(sOneLine, ":")(1)
            FilterComboBox.AddItem(lTaskId, szText, True)
        Next
        FilterComboBox.ItemData = -1
    End Sub

    Private Sub ApplyTaskSelection(ByVal sender As Object, ByVal e As EventArgs) Handles FilterComboBox.SelectedIndexChanged
        ' Nothing changes when no task is selected or the task has no RtId. RtIdNew is set before
        ' the transforms are loaded.
        If FilterComboBox.Text = "" Then Return
        Dim szRtId As String = _workflowRepo.GetTaskRtId(FilterComboBox.ItemData)
        If szRtId = "" Then Return
        _currentTask.RtIdNew = szRtId
        Me.LoadDataTransforms(szRtId)
    End Sub

    Private Sub OnRefreshRequested(ByVal sender As Object, ByVal e As EventArgs) Handles LimitCheckBox.CheckStateChanged
        Me.UpdateEnabledStates()
    End Sub

    Private Sub UpdateEnabledStates()
        ' A dependent control is enabled only when its box is checked or indeterminate and the box
        ' itself is enabled.
        ResetButton.Enabled = (InvertCheckBox.CheckState <> CheckState.Unchecked) And InvertCheckBox.Enabled
        DescriptionTextBox.Enabled = ResetButton.Enabled

        '监督签字 
        SortComboBox.Enabled = (SelectAllCheckBox.CheckState <> CheckState.Unchecked) And SelectAllCheckBox.Enabled
        ArchivedCheckBox.Enabled = SortComboBox.Enabled
        HiddenCheckBox.Enabled = SortComboBox.Enabled
        LockedCheckBox.Enabled = SortComboBox.Enabled
        PublicCheckBox.Enabled = SortComboBox.Enabled

        '过程巡查
        LayoutComboBox.Enabled = (ExpandCheckBox.CheckState <> CheckState.Unchecked) And ExpandCheckBox.Enabled
        CategoryComboBox.Enabled = LayoutComboBox.Enabled
        PathLabel.Enabled = LayoutComboBox.Enabled
        DateLabel.Enabled = LayoutComboBox.Enabled
        Button10.Enabled = LayoutComboBox.Enabled

        'iesign
        EditButton.Enabled = (Me.LimitCheckBox.Checked AndAlso Me.LimitCheckBox.Enabled)

        EditTextBox.Enabled = EditButton.Enabled
    End Sub

    Private Sub OnColumnToggled(ByVal sender As Object, ByVal e As EventArgs) Handles MasterCheckBox.CheckStateChanged
        '状态表
        _isModified = ((MasterCheckBox.Enabled AndAlso MasterCheckBox.Checked) OrElse (ShowColumnCheckBox.Enabled AndAlso ShowColumnCheckBox.Checked))
        ' Column 7 is shown at width 120 when MasterCheckBox or ShowColumnCheckBox is both enabled
        ' and checked. Otherwise it is collapsed to width 0 and hidden.
        TaskGrid.Columns(7).Width = CInt(IIf(_isModified, 120, 0))
        TaskGrid.Columns(7).Visible = _isModified
    End Sub

    Private Sub OnColumnCheckChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowColumnCheckBox.CheckStateChanged
        ' Same rule as OnColumnToggled; keep the two in step.
        _isModified = ((MasterCheckBox.Enabled AndAlso MasterCheckBox.Checked) OrElse (ShowColumnCheckBox.Enabled AndAlso ShowColumnCheckBox.Checked))
        TaskGrid.Columns(7).Width = CInt(IIf(_isModified, 120, 0))
        TaskGrid.Columns(7).Visible = _isModified
    End Sub

    Private Sub UpdateTabPages(ByVal sender As Object, ByVal e As EventArgs) Handles SwitchCheckBox.CheckedChanged
        ' ToggleCheckBox is disabled in edit mode 2 or when SwitchCheckBox is enabled and checked.
        ToggleCheckBox.Enabled = (_editMode <> 2) And Not (SwitchCheckBox.Enabled And SwitchCheckBox.Checked)

        OptionCheckBox.Enabled = ToggleCheckBox.Enabled And SwitchCheckBox.Enabled

        '如果 保密员联合制发！
        If SwitchCheckBox.Checked Then
            ' Checking SwitchCheckBox forces RadioOption7. Unchecking it leaves the radio choice
            ' as it was.
            RadioOption7.Checked = True
        End If

        If ToggleCheckBox.Enabled Then
            '要设置审批流顺序
            If Not MainTabControl.TabPages.Contains(LogTab) Then
                If MainTabControl.TabPages.Contains(HistoryTab) Then
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(HistoryTab) + 1, LogTab)
                ElseIf MainTabControl.TabPages.Contains(AdvancedTab) Then
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(AdvancedTab) + 1, LogTab)
                Else
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(GeneralTab) + 1, LogTab)
                End If
            End If

            ' LogTab is always present at this point, so ReportsTab is inserted directly after it.
            If Not MainTabControl.TabPages.Contains(ReportsTab) Then
                MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(LogTab) + 1, ReportsTab)
            End If

            ' ReportsTab is also present here, so PreviewTab falls back to sitting after it when
            ' SettingsTab is absent.
            If Not MainTabControl.TabPages.Contains(PreviewTab) Then
                If MainTabControl.TabPages.Contains(SettingsTab) Then
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(SettingsTab) + 1, PreviewTab)
                Else
                    MainTabControl.TabPages.Insert(MainTabControl.TabPages.IndexOf(ReportsTab) + 1, PreviewTab)
                End If
            End If
        Else


            ' LogTab is removed only in edit mode 2. When SwitchCheckBox alone disables
            ' ToggleCheckBox, LogTab stays and only ReportsTab and PreviewTab go.
            If _editMode = 2 Then
                MainTabControl.TabPages.Remove(LogTab)
            End If
            MainTabControl.TabPages.Remove(ReportsTab)
            MainTabControl.TabPages.Remove(PreviewTab)
        End If
        ' This reads the tab collection, so it must follow the insert and remove steps above.
        MasterCheckBox.Enabled = MainTabControl.TabPages.Contains(LogTab) And Not RadioOption2.Checked
        ActiveCheckBox.Enabled = ToggleCheckBox.Enabled
        EnabledCheckBox.Enabled = (Not SwitchCheckBox.Checked) And (_editMode <> 2)
        ' Changing ToggleCheckBox.Enabled raises no CheckedChanged, so the radio states are
        ' refreshed by a direct call.
        Me.UpdateRadioStates(ToggleCheckBox, New EventArgs)
    End Sub

    Private Sub OnFilterToggled(ByVal sender As Object, ByVal e As EventArgs) Handles TriStateCheckBox.CheckStateChanged
        Me.PathTextBox.Enabled = Me.TriStateCheckBox.Checked
        SourceComboBox.Enabled = Me.PathTextBox.Enabled
        SourceComboBox.Enabled = Me.PathTextBox.Enabled
        ViewComboBox.Enabled = Me.PathTextBox.Enabled
        UpdateSecondaryControls()
    End Sub

    Private Sub OnOptionToggled(ByVal sender As Object, ByVal e As EventArgs) Handles IndeterminateCheckBox.CheckStateChanged
        PhoneTextBox.Enabled = Me.IndeterminateCheckBox.Checked
    End Sub

    Private Sub OnDetailToggled(ByVal sender As Object, ByVal e As EventArgs) Handles MixedCheckBox.CheckStateChanged
        SaveButton.Enabled = Me.MixedCheckBox.Checked
        EmailTextBox.Enabled = Me.MixedCheckBox.Checked
    End Sub

    Private Sub UpdateRadioStates(ByVal sender As Object, ByVal e As EventArgs) Handles ToggleCheckBox.CheckedChanged
        VisibleCheckBox.Enabled = (ToggleCheckBox.Enabled And ToggleCheckBox.Checked) And (ModeComboBox.ItemData <> 1)
        ' Unchecking ToggleCheckBox also clears VisibleCheckBox, not only disables it.
        If Not ToggleCheckBox.Checked Then VisibleCheckBox.Checked = False

        TaskRadioButton.Enabled = ToggleCheckBox.Enabled AndAlso ToggleCheckBox.Checked
        ScheduleRadioButton.Enabled = ToggleCheckBox.Enabled AndAlso ToggleCheckBox.Checked AndAlso ModeComboBox.ItemData <> 1
        ' ModeComboBox data 1 disables ScheduleRadioButton and VisibleCheckBox, and forces
        ' TaskRadioButton when that button is enabled.
        If ModeComboBox.ItemData = 1 AndAlso TaskRadioButton.Enabled Then
            TaskRadioButton.Checked = True
        End If

        ' This runs after the ModeComboBox rule and sets TaskRadioButton even when that button is
        ' disabled.
        If ToggleCheckBox.Checked AndAlso _currentTask.ReturnType = CESEnum_wfTaskReturnType.HuiqianBack Then
            TaskRadioButton.Checked = True
        End If


    End Sub

    Private Sub OnNoOp(ByVal sender As Object, ByVal e As EventArgs) Handles BrowseButton.Click
    End Sub

    Private Sub EditRoles(ByVal sender As Object, ByVal e As EventArgs) Handles ResetButton.Click
        Dim bsRoles As cWftRoles
        Dim szText As String = ""
        bsRoles = _currentTask.Auth.Roles
        ' The task's roles and the description text change only when SelectWorkflowRoles returns
        ' True.
        If ReportDialogHelpers.SelectWorkflowRoles(bsRoles, szText) Then
            _currentTask.Auth.Roles = bsRoles
            DescriptionTextBox.Text = szText
        End If
        bsRoles = Nothing
    End Sub

End Class
End Namespace
