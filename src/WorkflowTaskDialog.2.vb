Option Compare Text

Imports ObtaTor

Namespace ObtaTor
Partial Friend Class WorkflowTaskDialog
    Inherits BaseDialogForm

    ''' <summary>
    ''' Checks run in tab order and stop at the first failure, which selects the tab and focuses the
    ''' control involved. This returns False on any failure and True only when every check passes.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim la As String
        Dim ld As Boolean
        Dim lf As CESEnum_wfdlType
        Dim lh As Date
        Dim li As Date

        '检查任务名称是否为空
        If PubFunc.ClearSpecChar(Me.NameTextBox.Text) = "" Then
            ' The name is first tested with special characters stripped. A name made only of such
            ' characters gets the empty-name message, not the special-character one.
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35088"), True, DpiScaler.LocalizeText("R14"))
            Me.MainTabControl.SelectedTab = Me.GeneralTab        '改变Tab焦点
            Me.NameTextBox.Focus()
            Return False
        Else
            If PubFunc.HasSpecialChar(Me.NameTextBox.Text) = True Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R60402", "任务名称中不能含有特殊字符。"), True, DpiScaler.LocalizeText("R14"))
                Me.MainTabControl.SelectedTab = Me.GeneralTab
                Me.NameTextBox.Focus()
                Return False
            End If
        End If
        ' Both the list and the name are wrapped in commas so only whole entries match. With
        ' _contextName "A,AB", the name "A" is found as ",A," while "B" is not. The compare
        ' ignores case.
        la = "," & _contextName & ","
        If InStr(1, la, "," & PubFunc.ClearSpecChar(Me.NameTextBox.Text) & ",", vbTextCompare) > 0 Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35089"), True, DpiScaler.LocalizeText("R14"))
            Me.MainTabControl.SelectedTab = Me.GeneralTab        '改变Tab焦点
            Me.NameTextBox.Focus()
            Return False
        End If

        '发起任务才检查下面2个条件
        If Me.ModeComboBox.ItemData = CESEnum_wfTaskType.Start Then
            '检查发起任务名称是否为空
            If String.IsNullOrEmpty(Me.NameTextBox2.Text.Trim) Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35091"), True, DpiScaler.LocalizeText("R14"))
                Me.MainTabControl.SelectedTab = Me.GeneralTab        '改变Tab焦点
                Me.ApplyButton.Focus()
                Return False
            End If

            '检查完成任务时限是否为空
            If IsNothing(Me.FilterComboBox.ItemData) Or Me.FilterComboBox.ItemData <= 0 Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35092"), True, DpiScaler.LocalizeText("R14"))
                Me.MainTabControl.SelectedTab = Me.GeneralTab        '改变Tab焦点
                Me.FilterComboBox.Focus()
                Return False
            End If
        End If

        '查看任务不需要检查执行人
        If Me.ModeComboBox.ItemData <> CESEnum_wfTaskType.View Then
            '检查是否至少有一种授权方式
            Dim ii As Integer = 0
            ' With the SysList authorisation type, no assignee check applies and no option needs
            ' to be ticked.
            If Me.TypeComboBox.ItemData <> CESEnum_wfAuthType.SysList Then
                ' Index i maps to a check box: 0 is post, 1 is role, 2 is group and 3 is user.
                ' Each ticked one adds to ii and must have its own selection filled.
                For i As Integer = 0 To 3
                    Select Case i
                        Case 0 : ld = Me.InvertCheckBox.Checked
                        Case 1 : ld = Me.SelectAllCheckBox.Checked
                        Case 2 : ld = Me.ExpandCheckBox.Checked
                        Case 3 : ld = Me.LimitCheckBox.Checked
                    End Select
                    If ld Then
                        ii = ii + 1
                        '检查选择岗位时，岗位是否为空
                        If i = 0 Then
                            If Trim(Me.DescriptionTextBox.Text) = "" Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35090"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.AdvancedTab        '改变Tab焦点
                                Me.ResetButton.Focus()
                                Return False
                            End If
                        End If
                        '检查选择角色时，角色是否为空
                        If i = 1 And (IsNothing(Me.SortComboBox.ItemData) Or Me.SortComboBox.ItemData < 0) Then
                            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35093"), True, DpiScaler.LocalizeText("R14"))
                            Me.MainTabControl.SelectedTab = Me.AdvancedTab        '改变Tab焦点
                            Me.SortComboBox.Focus()
                            Return False
                        End If
                        '检查选择组时，人员和组属性是否都为空
                        If i = 2 Then
                            ' A group needs a person text or a category, and it always needs a
                            ' layout choice.
                            If Me.TextBox11.Text = "" AndAlso (IsNothing(Me.CategoryComboBox.ItemData) Or Me.CategoryComboBox.ItemData < 0) Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35094"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.AdvancedTab        '改变Tab焦点
                                Me.CategoryComboBox.Focus()
                                Return False
                            End If
                            If IsNothing(Me.LayoutComboBox.ItemData) Or Me.LayoutComboBox.ItemData < 0 Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35095"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.AdvancedTab        '改变Tab焦点
                                Me.LayoutComboBox.Focus()
                                Return False
                            End If
                        End If
                        ' 选择用户时，选择的用户不能为空
                        If i = 3 Then
                            If String.IsNullOrEmpty(Me.EditTextBox.Text.Trim) Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R60404", "请选择执行任务的用户"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.AdvancedTab
                                Me.EditButton.Focus()
                                Return False
                            End If
                        End If
                    End If
                Next

                ' At least one of the four assignee options must be ticked.
                If ii = 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35097"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.AdvancedTab        '改变Tab焦点
                    Return False
                End If
            End If
        End If

        ' Start tasks skip all deadline and timeout checks. Only the option matching the checked
        ' radio button is validated.
        If Me.ModeComboBox.ItemData <> CESEnum_wfTaskType.Start Then
            If Me.RadioOption2.Checked Then
                lf = CESEnum_wfdlType.None
            ElseIf Me.RadioOption1.Checked Then
                lf = CESEnum_wfdlType.Days
            ElseIf Me.RadioOption3.Checked Then
                lf = CESEnum_wfdlType.Time
            ElseIf Me.RadioOption4.Checked Then
                lf = CESEnum_wfdlType.Year
            End If
            Select Case lf
                Case CESEnum_wfdlType.Days
                    If PubFunc.ClearSpecChar(Me.TextBox2.Text) = "" Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34995"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.TextBox2.Focus()
                        Return False
                    End If
                    If Not IsNumeric(PubFunc.ClearSpecChar(Me.TextBox2.Text)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R4994"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.TextBox2.Focus()
                        Return False
                    End If
                    ' CInt rounds after IsNumeric accepts the text, so "0.5" becomes 0 and hits
                    ' the <= 0 message, and "1.5" becomes 2. Text beyond the Integer range gets
                    ' the same message.
                    If Math.Abs(CDbl(PubFunc.ClearSpecChar(Me.TextBox2.Text))) > Integer.MaxValue OrElse CInt(PubFunc.ClearSpecChar(Me.TextBox2.Text)) <= 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34987"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.TextBox2.Focus()
                        Return False
                    End If
                    If IsNothing(Me.ComboBox5.ItemData) Or Me.ComboBox5.ItemData < 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34993"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.ComboBox5.Focus()
                        Return False
                    End If
                Case CESEnum_wfdlType.Time
                    li = Me.DatePicker2.Value
                    lh = TimeSerial(Hour(Me.DatePicker1.Value), Minute(Me.DatePicker1.Value), Second(Me.DatePicker1.Value))
                    ' The date comes from DatePicker2 and the time of day from DatePicker1, added
                    ' as OLE dates. TimeSerial gives a day-zero date whose OA value is just the
                    ' day fraction. For example, 45000.0 (midnight) plus 0.5 (12:00:00) gives
                    ' 45000.5, which is noon that day. Any time part on DatePicker2.Value is added
                    ' as well.
                    If DateTime.FromOADate(li.ToOADate + lh.ToOADate) <= Now Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34992"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.DatePicker2.Focus()
                        Return False
                    End If
                Case CESEnum_wfdlType.Year
                    If PubFunc.ClearSpecChar(Me.TextBox1.Text) = "" Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34995"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.TextBox1.Focus()
                        Return False
                    End If
                    If Not IsNumeric(PubFunc.ClearSpecChar(Me.TextBox1.Text)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34994"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.TextBox1.Focus()
                        Return False
                    End If
                    If Math.Abs(CDbl(PubFunc.ClearSpecChar(Me.TextBox1.Text))) > Integer.MaxValue OrElse CInt(PubFunc.ClearSpecChar(Me.TextBox1.Text)) <= 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34987"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.TextBox1.Focus()
                        Return False
                    End If
                    If IsNothing(Me.ComboBox1.ItemData) Or Me.ComboBox1.ItemData < 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34993"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.ComboBox1.Focus()
                        Return False
                    End If
                    ' Only the Second and Minute units need the extra value combo; other units
                    ' need nothing more.
                    Select Case Me.ComboBox1.ItemData
                        Case CESEnum_wftimeUnit.Second
                            If IsNothing(Me.ComboBox2.ItemData) Or Me.ComboBox2.ItemData < 0 Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34991"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                                Me.ComboBox2.Focus()
                                Return False
                            End If
                        Case CESEnum_wftimeUnit.Minute
                            If IsNothing(Me.ComboBox3.ItemData) Or Me.ComboBox3.ItemData < 0 Then
                                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34991"), True, DpiScaler.LocalizeText("R14"))
                                Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                                Me.ComboBox3.Focus()
                                Return False
                            End If
                    End Select
            End Select
            ' Timeout fields are checked only when TriStateCheckBox is ticked. Panel3 is enabled
            ' on load by the same box.
            If Me.TriStateCheckBox.Checked = True Then
                If PubFunc.ClearSpecChar(Me.PathTextBox.Text) = "" Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34990"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.HistoryTab       '改变Tab焦点
                    Me.PathTextBox.Focus()
                    Return False
                End If
                If Not IsNumeric(PubFunc.ClearSpecChar(Me.PathTextBox.Text)) Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34994"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                    Me.PathTextBox.Focus()
                    Return False
                End If
                If Math.Abs(CDbl(PubFunc.ClearSpecChar(Me.PathTextBox.Text))) > Integer.MaxValue OrElse CInt(PubFunc.ClearSpecChar(Me.PathTextBox.Text)) <= 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34987"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                    Me.PathTextBox.Focus()
                    Return False
                End If
                If IsNothing(Me.SourceComboBox.ItemData) Or Me.SourceComboBox.ItemData < 0 Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34989"), True, DpiScaler.LocalizeText("R14"))
                    Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                    Me.SourceComboBox.Focus()
                    Return False
                End If
                ' The second timeout value is checked only when PrimaryRadioButton is selected.
                If Me.PrimaryRadioButton.Checked Then
                    If PubFunc.ClearSpecChar(Me.SearchTextBox.Text) = "" Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34988"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.SearchTextBox.Focus()
                        Return False
                    End If
                    If Not IsNumeric(PubFunc.ClearSpecChar(Me.SearchTextBox.Text)) Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34994"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.SearchTextBox.Focus()
                        Return False
                    End If
                    If Math.Abs(CDbl(PubFunc.ClearSpecChar(Me.SearchTextBox.Text))) > Integer.MaxValue OrElse CInt(PubFunc.ClearSpecChar(Me.SearchTextBox.Text)) <= 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34987"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.SearchTextBox.Focus()
                        Return False
                    End If
                    If IsNothing(Me.ViewComboBox.ItemData) Or Me.ViewComboBox.ItemData < 0 Then
                        ErrorControl.EchoMsg(DpiScaler.LocalizeText("R34989"), True, DpiScaler.LocalizeText("R14"))
                        Me.MainTabControl.SelectedTab = Me.HistoryTab        '改变Tab焦点
                        Me.ViewComboBox.Focus()
                        Return False
                    End If
                End If

                '检查是否有效性日期结束小于有效性日期开始
                If Me.RepeatCheckBox.Checked Then
                    If CDate(Me.EndDatePicker.Value).CompareTo(CDate(Me.StartDatePicker.Value)) > 0 Then
                        ErrorControl.EchoMsg((DpiScaler.LocalizeText("R5750")), True, DpiScaler.LocalizeText("R14"))    '有效性日期结束值不能小于开始值!
                        Me.MainTabControl.SelectedTab = Me.HistoryTab       '改变Tab焦点
                        Me.EndDatePicker.Focus()
                        Return False
                    End If
                End If
            End If
        End If

        '发起式任务必须填至少一个转填字段值
        If _currentTask.TType = CESEnum_wfTaskType.Start Then
            Dim lb As Boolean = False
            For i As Integer = 0 To SelectionGrid.RowCount - 1
                ' A column-1 value of "" or "0" means no source field is set for that row; at
                ' least one row must have a source.
                If SelectionGrid.Text(i, 1) <> "0" AndAlso SelectionGrid.Text(i, 1) <> "" Then
                    lb = True

                End If
            Next
            If Not lb Then
                ErrorControl.EchoMsg(DpiScaler.LocalizeText("R60403", vbTab + "转填字段不能为空"), True, DpiScaler.LocalizeText("R14"))
                Return False
            End If
        End If

        '会签式任务不允许暂存
        If Me.RadioOption6.Checked And Me.EnabledCheckBox.Checked Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R24580", "会签式任务不允许暂存"), True, DpiScaler.LocalizeText("R14"))
            Return False
        End If

        '系统参数控制数据更新前检查日期字段并且设置的最大值是否为固定值
        If _isModified Then
            If Me.TaskGrid.RowCount > 0 Then
                For i As Integer = 0 To Me.TaskGrid.RowCount - 1
                    ' This check runs only when _isModified is set. A row flagged 1 in column 9
                    ' must have an empty or numeric column 8; column 3 names the row in the
                    ' message.
                    If Me.TaskGrid.Text(i, 9) = 1 AndAlso (Not String.IsNullOrEmpty(Me.TaskGrid.Text(i, 8)) AndAlso Not IsNumeric(Me.TaskGrid.Text(i, 8))) Then
                        ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27531"), Me.TaskGrid.Text(i, 3), DpiScaler.LocalizeText("R27532")), True, DpiScaler.LocalizeText("R14"))
                        Return False
                    End If
                Next
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' 取消
    ''' </summary>
    Private Sub OnCancelClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles SecondaryButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' 插入系统变量
    ''' </summary>
    Private Sub OnInsertTextClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Dim n As New SystemVariableDialog()
        Dim strMsg As String = ""
        Dim intSel As Integer

        ' An empty result means no variable was picked, so the prompt text is left unchanged.
        n.ShowAndSelect(strMsg)
        If strMsg = "" Then
            Exit Sub
        Else
            intSel = Me.EmailTextBox.SelectionStart
            ' This inserts at the caret because Mid is 1-based. For example, "abcd" with the caret
            ' at 2 and "X" gives "abXcd". Selected text is kept, not replaced, and resetting Text
            ' moves the caret.
            Me.EmailTextBox.Text = Strings.Left(Me.EmailTextBox.Text, intSel) & strMsg & Mid(Me.EmailTextBox.Text, intSel + 1)
        End If
        n = Nothing
    End Sub

    ''' <summary>
    ''' 激活窗体
    ''' </summary>
    Private Sub ConnectRepository(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The repository reconnects each time the form becomes active, including the first
        ' activation after Load and each return from a child dialog.
        Me._workflowRepo.Connect(SessionContext.ConnState, "", "")
    End Sub

    ''' <summary>
    ''' 窗体装载
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '定义变量、初始化值
            Me._workflowRepo.Connect(SessionContext.ConnState, "", "")

            '初始化任务类型
            Me.InitializeOptions()

            Dim svFldsTmp As String = DpiScaler.LocalizeText("R34985")
            ' The names come from localized resource R34985, split on commas.
            Me._delimitedNames = Split(svFldsTmp, ",")

            '初始化控件的值
            If Not Me._defaultNoticeEnabled Then
                ' When _defaultNoticeEnabled is set, only the name is loaded and every other
                ' control keeps its designer default.
                Me.LoadTaskData()
            Else
                Me.NameTextBox.Text = Me._currentTask.TName
            End If

            '初始化数据库中其他任务的名称列表
            Me.LoadForm()

            Me.MainTabControl.SelectedIndex = 0

            '设置超时字段可用
            If Me.TriStateCheckBox.Checked = True Then
                Me.Panel3.Enabled = True
            Else
                Me.Panel3.Enabled = False
            End If

            ' These handlers are attached here in Load, so each form instance gets them once.
            AddHandler Button1.Click, AddressOf Me.OnNoticeNodeClick1
            AddHandler OkButton.Click, AddressOf Me.OnNoticeNodeClick2
            AddHandler CancelButton.Click, AddressOf Me.OnNoticeNodeClick3
            AddHandler BrowseButton2.Click, AddressOf Me.OnNoticeNodeClick4
            AddHandler AddButton.Click, AddressOf Me.OnNoticeNodeClick5
            AddHandler RemoveButton.Click, AddressOf Me.OnNoticeNodeClick6

        Catch ex As Exception
            ErrorControl.EchoError(Err.Number, Err.Description, "", True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 初始化控件的值
    ''' </summary>
    Private Sub LoadTaskData()
        '初始化控件的值
        Me.BindTaskToControls()
        ' Mode 2 loads authorisation, linked workflow and transfer fields but no deadline. Mode 0
        ' loads deadline and authorisation, and other modes load only the deadline.
        If Me._editMode = 2 Then
            Me.LoadAuth()                '初始化授权
            Me.LoadLinkedWorkflow()
            Me.FillDataTransferGrid()    '初始化替换字段
        Else
            Me.LoadDeadLine()
            If Me._editMode = 0 Then
                Me.LoadAuth()
            End If
        End If
    End Sub

    Private Sub FillDataTransferGrid()
        Dim i As Integer
        Dim j As Integer
        Dim lji As CESType_wftDataTran

        For i = 0 To Me._currentTask.DataTrans.Count - 1
            lji = Me._currentTask.DataTrans(i)
            ' Rows are matched on column 5 against the target field id. A target with no row is
            ' skipped, and later transfer entries are still shown.
            j = Me.SelectionGrid.FindRow(5, lji.RtfIdTo, 0)
            If j < 0 Then Continue For
            Me.SelectionGrid.Text(j, 1) = lji.DtNameFrom & "." & lji.RtfNameFrom
            '出现多条相同的记录，FROM表字段和TO表字段相同，导致之前转填字段设置丢失，现在不管是有没有设置都增加一列将其ID
            Me.SelectionGrid.Text(j, 7) = lji.RtfIdFrom
            Me.SelectionGrid.Text(j, 6) = (lji.IfIndex <> 0)
        Next
    End Sub

    ''' <summary>
    ''' 初始化任务类型
    ''' </summary>
    Private Sub InitializeOptions()
        ' Mode 2 offers only the Start type and the rt field grid. Other modes offer Exec and
        ' View, and choice lists are filled only for mode 0.
        If Me._editMode = 2 Then
            Me.ModeComboBox.AddItem(CESEnum_wfTaskType.Start, DpiScaler.LocalizeText("R35052"), True)    '发起任务
            Me.FillChoiceLists()
            Me.LoadRtFieldGrid()
        Else
            Me.ModeComboBox.AddItem(CESEnum_wfTaskType.Exec, DpiScaler.LocalizeText("R35050"), True)     '执行任务
            Me.ModeComboBox.AddItem(CESEnum_wfTaskType.View, DpiScaler.LocalizeText("R35051"), True)     '查看任务
            Me.InitializeComboItems()
            If Me._editMode = 0 Then
                Me.FillChoiceLists()
            End If
            Me.LoadFieldGrid()
            Me.LoadRuleGrids()
        End If
        Me.SearchBox1.Grid = Me.TaskGrid
        Me.SearchBox1.HideResult()

        ' _editMode is stored straight into ModeComboBox.ItemData, so its values must line up with
        ' the CESEnum_wfTaskType values added just above; mode 2 is the one that adds only the
        ' Start item.
        Me.ModeComboBox.ItemData = Me._editMode

        Dim lcTmpRepo As New cTmpRepo
        lcTmpRepo.Connect(SessionContext.ConnState, "", "")

        Dim lcObj As cTmp = lcTmpRepo.GetOne(_rtId, CESEnum_KeyName.esById, False, False)
        ' Print-read can be switched on only if the template's UseWfPrintRead allows it and the
        ' mode is not 2.
        CheckBox8.Enabled = lcObj.Prop.UseWfPrintRead AndAlso Not _editMode = 2
    End Sub


    Private Sub BindTaskToControls()
        With Me._currentTask
            Me.NameTextBox.Text = .TName                                   '任务名称
            Me.SwitchCheckBox.Checked = .IfReadOnly                        '保持窗体数据只读
            Me.ToggleCheckBox.Checked = .CanReturn                         '可退回任务
            Me.TaskRadioButton.Checked = (.ReturnType = CESEnum_wfTaskReturnType.Back)        '退回类型
            Me.ScheduleRadioButton.Checked = (.ReturnType = CESEnum_wfTaskReturnType.Goto)

            ' Read-only tasks show an empty caption and prompt. The two check boxes below still
            ' test the stored values, so they can be ticked while these boxes are blank.
            Me.PhoneTextBox.Text = IIf(.IfReadOnly = True, "", .SaveCaption)    '按纽标题
            Me.EmailTextBox.Text = ConvertMaskPlaceholders(IIf(.IfReadOnly = True, "", .SavePrompt), True)    '交互占位符

            Me.IndeterminateCheckBox.Checked = (.SaveCaption <> "") '提供按纽
            Me.MixedCheckBox.Checked = (.SavePrompt <> "") '提供交互

            Me.ReadOnlyCheckBox.Checked = .QuickOpen
            Me.ActiveCheckBox.Checked = .CommitByData
            Me.LockCheckBox.Checked = .CommitByDataExecRuleQry                       '执行查询规则
            Me.EnableLoggingCheckBox.Checked = .LogoutAfterCommit

            Me.VisibleCheckBox.Checked = .SaveRetData         '保存返回数据
            Me.OptionCheckBox.Checked = .BackData            '返回数据
            Me.EnabledCheckBox.Checked = Not .NoTempSave      '可以暂存
            Me.CheckBox1.Checked = .PrtEnabled
            Me.CheckBox8.Checked = .PrtReadEnabled      '是否可以打印阅读
            Me.CheckBox7.Checked = .CanBatchDealWi
            Me.CheckBox10.Checked = .SubmitByMail       '是否可邮件转发

            Me.AdvancedCheckBox.Checked = .OtherVisible
            Me.IntervalUpDown.Value = .PrintTimes          '可打印次数
            Me.ActiveCheckBox2.Checked = .TodoUserCanDel  '任务执行人可删除任务
            Me.ShowColumnCheckBox.Checked = .SenderIsSelfAutoCommit
        End With
    End Sub

End Class
End Namespace
