' A modal dialog that creates or edits a stored form-control definition. The definition has a
' name, a class, a source of choices (either values typed into a grid, or a field of a data table
' with a filter and a sort), a control type and a row limit. ShowAndReturn sets the name and
' class, then shows the dialog. An empty name means a new definition; otherwise the Load handler
' reads the definition and fills the controls. btnOK validates with CheckSingleRow, copies the
' controls into sfc, checks uniqueness and then adds or updates through Repo. Switching the source
' option calls ShowSeletedPart, which loads the table list the first time the table source is
' chosen, and LoadOrderFlds refills both field combos whenever the table changes. Option Compare
' Text makes the = and <> string comparisons below case-insensitive.
Option Compare Text

Imports ControlLibrary
Imports ClassOOP23
Imports ESArmamentCD
Imports EsBarcode_Lib
Imports EsBarcode
Imports ClassOOP23.ESEnum
Imports ObtaTor

Namespace ObtaTor
Public Class frmAdm_StdFormControl
    ''' <summary>
    ''' Name of the definition being edited. Empty means a new one. After a successful save it holds
    ''' the saved name, which ShowAndReturn hands back to the caller.
    ''' </summary>
    Private strName As String
    ''' <summary>
    ''' The definition being built. Load replaces it with the stored one when editing, and btnOK
    ''' replaces it with a fresh object when creating.
    ''' </summary>
    Private sfc As New ESStdFormControl()
    Private Repo As New ESStdFormControlRepo()
    ''' <summary>
    ''' Only used in Load to hold the stored value set while the grid is filled from it.
    ''' </summary>
    Private vals As New ESStdValSet
    ''' <summary>
    ''' Tables the current user may see, filled by LoadDatatables; cmdSelect looks up the chosen
    ''' table here.
    ''' </summary>
    Private g_DBTables As New ESDBTables
    ''' <summary>
    ''' Set once ShowSeletedPart has loaded the table list, so later switches to the table source
    ''' keep the list and its selection.
    ''' </summary>
    Private FirstShow As Boolean
    Private m_classId As Integer
    Private m_classFullName As String
    ''' <summary>
    ''' Sticks at True once the class dialog reports something was added, and is returned to the
    ''' caller through addNew.
    ''' </summary>
    Private pHasAdd As Boolean = False
    ''' <summary>
    ''' name is written back only when the dialog closes with OK, but addNew is written on every
    ''' return. A classId of 0 means no class, so the class text box stays empty.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef name As String, ByVal classId As Integer, Optional ByRef addNew As Boolean = False) As DialogResult
        strName = name
        m_classId = classId
        If m_classId <> 0 Then
            Dim classRepo As New ESStdClassRepo
            Dim classitem As New ESStdClassItem

            classRepo.Connect(SessionContext.ConnState, "", "")
            classitem = classRepo.GetOne(m_classId)
            m_classFullName = classitem.FullName
        Else
            m_classFullName = ""
        End If

        StdClassTextBox.Text = m_classFullName
        Me.ShowDialog()
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            name = strName
        End If
        addNew = pHasAdd
        Return Me.DialogResult
    End Function

    ''' <summary>
    ''' Returns False after showing the first problem it finds: an empty name, an empty grid with
    ''' the value-list source, a repeated value, or no value field with the table source. Any
    ''' exception is also shown and yields False.
    ''' </summary>
    Private Function CheckSingleRow() As Boolean
        Try
            Dim errInfo = ""

            CheckSingleRow = False

            If PubFunc.ClearSpecChar(txtName.Text) = "" Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("24014", "请输入数据规范名称"), Me.Text, True, 0)
                Exit Function
            End If

            If optDs0.Checked And grdval.RowCount = 0 Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("24015", "请输入标准取值"), Me.Text, True, 0)
                Exit Function
            End If

            '检查grdval里面是否有重复的行
            If grdval.RowCount > 0 Then
                Dim values As New List(Of String)
                For i = 0 To grdval.RowCount - 1

                    Dim curVal = PubFunc.ClearSpecChar(grdval.Text(i, 1))

                    ' List.Contains uses ordinary string equality, so values that differ only in
                    ' case, such as "A" and "a", are not treated as repeats here, despite Option
                    ' Compare Text. Cleaned values are compared, so two cells that clean to the
                    ' same text count as a repeat.
                    If values.Contains(curVal) Then
                        ErrorControl.EchoError(-1, DpiScaler.LocalizeText("R86000", "选项不能重复"), Me.Text, True, 0)
                        Exit Function
                    Else
                        values.Add(curVal)
                    End If
                Next
            End If

            If optDs1.Checked AndAlso cboFields.SelectedIndex = -1 Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("R86001", "选项不能为空"), Me.Text, True, 0)
                Exit Function
            End If

            CheckSingleRow = True

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Function
    Private Sub btnCancel_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i As Integer
        Dim j As Integer
        Dim errInfo As String
        Try
            If Not CheckSingleRow() Then
                Exit Sub
            End If

            ' Only the new path connects Repo here, because in edit mode the Load handler has
            ' already connected it while reading the definition.
            If strName = "" Then
                '初始化变量
                sfc = New ESStdFormControl()
                '设定连接缓冲区
                Repo.Connect(SessionContext.ConnState, "", "")
            End If

            errInfo = ""

            With sfc
                .Name = PubFunc.ClearSpecChar(txtName.Text)
                .ClassId = m_classId
                ' Any state other than the table option being checked is saved as a value-list
                ' source.
                .Ds.DsType = CInt(IIf(optDs1.Checked, CESEnum_StdDetailDsType.SpecDetail, _
                                                               CESEnum_StdDetailDsType.DicValue))
                If .Ds.DsType = CESEnum_StdDetailDsType.DicValue Then
                    ' CheckSingleRow has already rejected an empty grid for the value-list source,
                    ' so the stored values are normally replaced by the grid rows in order.
                    If grdval.RowCount > 0 Then
                        'dicVals集合不为空，先清空集合，再添加
                        .ValSet.Clear()
                        For i = 0 To grdval.RowCount - 1
                            .ValSet.Add(PubFunc.ClearSpecChar(grdval.Text(i, 1)), "", "")
                        Next
                    End If
                    ' A value-list source clears every table-related setting, so no stale table
                    ' reference survives a switch of source.
                    .Ds.DtId = 0
                    .Ds.DtFilter = ""
                    .Ds.DtName = ""
                    .ExpSpec = ""
                Else
                    .Ds.DtId = CInt(cboDatatables.ItemData)
                    .Ds.DtFilter = txtcondition.Text
                    .Ds.DtName = cboDatatables.Text
                    .VFldId = CInt(cboFields.ItemData)
                    .VFldName = cboFields.Text
                    .OrderFldId = CInt(cboOrderFields.ItemData)
                    .OrderFldName = cboOrderFields.Text
                    .OrderType = CInt(IIf(optOrder0.Checked, CESEnum_OrdType.Asc, CESEnum_OrdType.Desc))
                End If

                .OtherCanDesign = chkOtherCanUpd.Checked
                ' The null option is kept only for the table source; for a value list it is always
                ' saved as False.
                .Ds.UseIsNull = optDs1.Checked And chkUseIsNull.Checked

                .ControlType = cboControlType.ItemData
                ' An empty or non-positive entry falls back to 3. For example, "0" saves 3 and
                ' "12" saves 12.
                If Not String.IsNullOrEmpty(txtMaxOfRow.Text) AndAlso CInt(txtMaxOfRow.Text) > 0 Then
                    .MaxOfRow = CInt(txtMaxOfRow.Text)
                Else
                    .MaxOfRow = 3
                End If
            End With

            ' Uniqueness is checked for both add and update, before anything is written.
            If Not Repo.CheckUnique(sfc, errInfo) Then
                ErrorControl.EchoError(-1, errInfo, Me.Text, True, 0)
                Exit Sub
            End If

            If strName = "" Then
                If Not Repo.Add(sfc) Then
                    ' Raising turns the repository failure into an exception. The catch below
                    ' shows it and the dialog stays open with its data.
                    Err.Raise(Repo.ErrNumber, , Repo.ErrDescription)
                End If

            Else
                If Not Repo.Update(sfc) Then
                    Err.Raise(Repo.ErrNumber, , Repo.ErrDescription)
                End If
            End If
            ' Keeps the saved name so ShowAndReturn can pass it back.
            strName = sfc.Name
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Exit Sub

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' A different table invalidates the old filter and field choices, so the filter is cleared and
    ''' the combos are refilled with nothing preselected.
    ''' </summary>
    Private Sub cboDatatables_SelectedIndexChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cboDatatables.SelectedIndexChanged
        txtcondition.Text = ""
        LoadOrderFlds(0, 0)
    End Sub

    Private Sub cmdAdd_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Appends one empty row, then refreshes which buttons apply.
        grdval.RowCount = grdval.RowCount + 1
        EnableUpDown()
        EnableDelete()
    End Sub

    Private Sub cmdDelete_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim i As Integer

        If grdval.RowCount = 0 Then
            Exit Sub
        End If

        'Collection从后往前遍历，用Remove时
        For i = grdval.RowCount - 1 To 0 Step -1
            If grdval.Checked(i) = True Then
                grdval.Rows.RemoveAt(i)
            End If
        Next

        EnableUpDown()
        EnableDelete()
    End Sub

    Private Sub EnableDelete()
        If grdval.RowCount = 0 Then
            cmdDelete.Enabled = False
        Else
            cmdDelete.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' tbId carries the current table id into the selection dialog and receives the chosen one. If
    ''' the choice came by name, or the chosen id is missing from g_DBTables, the list is reloaded
    ''' so the combo holds that table before its ItemData is set.
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        Try
            Dim tbId As String = CStr(cboDatatables.ItemData)
            Dim isByName As Boolean = False
            Dim isOk = CMControl.ShowStdDropDownSelTableDialog(tbId, False, False, False, isByName, "", False, "")

            If isByName Then
                LoadDatatables()
            End If

            If isOk Then
                '检查数据集是否有权限访问
                Dim selectedDt = g_DBTables.FindId(CInt(tbId))
                If Not isByName AndAlso selectedDt Is Nothing Then
                    '说明选择的DicTb有Design的权限。
                    LoadDatatables()
                End If
                cboDatatables.ItemData = tbId
            End If

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    Private Sub cmdUp_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        grdval.UpRow(-1)
        EnableUpDown()
    End Sub

    Private Sub cmdDown_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        grdval.DownRow(-1)
        EnableUpDown()
    End Sub
    '打开表达式编辑器
    Private Sub cmdexpression_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles cmdexpression.Click
        ' The editor gets the current filter and the table name. The text box is updated only if
        ' the returned expression differs, and because of Option Compare Text a change in case
        ' alone counts as no change.
        Dim exp As String = Trim(txtcondition.Text)
        Dim isOk As Boolean = False
        Dim dataType As Enum_ExpDataType = Enum_ExpDataType.Logical
        RuleFormulaHelper.ShowExpressionEditor(exp, isOk, dataType, Enum_esExpUseFor.DataFilter, Enum_ExpDataType.Logical, cboDatatables.Text, "", "", False, 0, "", "")

        If Not txtcondition.Text = exp Then
            txtcondition.Text = exp
        End If
    End Sub
    Private Sub frmAdm_StdFormControl_Load(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Builds the grid column and the two control-type items first, because the edit path
            ' below sets rows and a control-type index.
            Init_Grid()

            If strName <> "" Then
                txtName.Text = strName

                Repo.Connect(SessionContext.ConnState, "", "")
                sfc = Repo.GetOne(Trim(strName))

                With sfc
                    Select Case .Ds.DsType
                        Case CESEnum_StdDetailDsType.DicValue
                            ' Checking an option fires its CheckedChanged handler. For the table
                            ' source this runs ShowSeletedPart, which fills cboDatatables before
                            ' the table is chosen further down.
                            optDs0.Checked = True
                        Case CESEnum_StdDetailDsType.SpecDetail
                            optDs1.Checked = True
                    End Select
                    cboDatatables.Enabled = (.Ds.DsType = CESEnum_StdDetailDsType.SpecDetail)
                    txtcondition.Enabled = (.Ds.DsType = CESEnum_StdDetailDsType.SpecDetail)
                    cmdSelect.Enabled = (.Ds.DsType = CESEnum_StdDetailDsType.SpecDetail)
                    cmdexpression.Enabled = (.Ds.DsType = CESEnum_StdDetailDsType.SpecDetail)

                    chkUseIsNull.Checked = .Ds.UseIsNull

                    If optDs0.Checked Then
                        vals = .ValSet
                        Dim rowCnt As Integer
                        rowCnt = vals.Count
                        If rowCnt > 0 Then
                            grdval.RowCount = rowCnt
                            For i = 0 To rowCnt - 1
                                grdval.SetRow(i, False, vals.Item(i).Val)
                            Next
                        End If
                        EnableUpDown()
                    Else
                        cboDatatables.SelectedIndex = 0
                        ' Assigning the stored table name keeps it only if the user's table list
                        ' contains it. If the text does not match afterwards, OK is disabled and
                        ' the raised error is shown by the catch, which then closes the dialog.
                        cboDatatables.Text = .Ds.DtName
                        If cboDatatables.Text <> .Ds.DtName Then
                            btnOK.Enabled = False
                            Err.Raise(24027, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R86002", "您对该选择框控件数据项所使用的数据表@没有操作权限，将无法对该选择框控件数据项进行修改。"), .Ds.DtName))
                        End If
                        ' Refills both field combos for the chosen table and preselects the stored
                        ' value field and sort field.
                        LoadOrderFlds(.VFldId, .OrderFldId)
                        If .OrderType = CESEnum_OrdType.Desc Then
                            optOrder1.Checked = True
                        Else
                            optOrder0.Checked = True
                        End If
                        txtcondition.Text = .Ds.DtFilter
                    End If
                    chkOtherCanUpd.Checked = .OtherCanDesign

                    ' The stored control type is used directly as an index, which works because
                    ' Init_Grid adds the items with values 0 and 1 at positions 0 and 1.
                    cboControlType.SelectedIndex = CInt(.ControlType)
                    txtMaxOfRow.Text = CStr(.MaxOfRow)

                    ' Built-in definitions are shown read-only: editing controls and OK are
                    ' disabled.
                    If .BuiltIn Then
                        DisableControl()
                    End If
                End With
            Else
                ' A new definition starts with the null option checked.
                chkUseIsNull.Checked = True
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
            ' Any failure while loading shows the error and closes the dialog rather than leaving
            ' it half filled.
            Me.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' With zero or one row, both move buttons are off. On the first row only Down applies, on the
    ''' last row only Up, and in between both.
    ''' </summary>
    Private Sub EnableUpDown()
        If grdval.RowCount = 0 Or grdval.RowCount = 1 Then
            cmdUp.Enabled = False
            cmdDown.Enabled = False
        Else
            If grdval.CurrentRowIndex = 0 Then
                cmdUp.Enabled = False
                cmdDown.Enabled = True
            ElseIf grdval.CurrentRowIndex = grdval.RowCount - 1 Then
                cmdUp.Enabled = True
                cmdDown.Enabled = False
            Else
                cmdUp.Enabled = True
                cmdDown.Enabled = True
            End If
        End If
    End Sub

    Private Sub DisableControl()
        txtName.Enabled = False
        Frame1.Enabled = False
        picDropdown0.Enabled = False
        picDropdown1.Enabled = False
        chkOtherCanUpd.Enabled = False
        btnOK.Enabled = False
    End Sub

    ''' <summary>
    ''' 加载数据表
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadDatatables()
        Dim i As Integer
        Dim cnt As Integer
        Try
            cboDatatables.Clear()
            g_DBTables = TemplateService.GetTable(SessionContext.ConnState.loginInfo.userId, True, False, False)
            cnt = g_DBTables.Count
            If cnt = 0 Then
                Exit Sub
            End If
            For i = 0 To cnt - 1
                cboDatatables.AddItem(g_DBTables.Item(i).Id, g_DBTables.Item(i).Name, True)
            Next

            '默认选择第一行
            cboDatatables.SelectedIndex = 0
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the table id from cboDatatables, so that combo must already hold a selection. Both
    ''' field combos get the same list: only fields whose base type is one of the four accepted
    ''' types. vFldId and OrderFldId choose what to preselect; the default 0 selects nothing unless
    ''' some field has id 0.
    ''' </summary>
    Private Sub LoadOrderFlds(Optional vFldId As Integer = 0, Optional OrderFldId As Integer = 0)
        Dim i As Integer
        Dim cnt As Integer, j As Integer
        Dim devalFld As ESDBField
        Dim dt As New ESDBTable
        Try
            If cboFields.Items.Count > 0 Then
                cboFields.Clear()
            End If
            If cboOrderFields.Items.Count > 0 Then
                cboOrderFields.Clear()
            End If

            Dim dtId As Integer
            dtId = CInt(cboDatatables.ItemData)
            Dim dtRepo As New ESDBTableRepo
            Dim devalFields As New ESDBFields

            dtRepo.Connect(SessionContext.ConnState, "", "")

            dt = dtRepo.GetOne(dtId, True, False, False)
            ' A missing table raises the repository error, which the catch below shows; both
            ' combos stay cleared.
            If dt Is Nothing Then Err.Raise(dtRepo.ErrNumber, , dtRepo.ErrDescription)

            devalFields = dt.Fields
            cnt = devalFields.Count
            If cnt = 0 Then
                Exit Sub
            End If

            Dim vfldIdx As Integer = 0
            Dim pvspIdx As Integer = -1
            Dim vfldIndex As Integer = -1
            For i = 0 To cnt - 1
                devalFld = devalFields.Item(i)

                If devalFld.BaseType = CESEnum_BaseType.ESTDataType OrElse _
                            devalFld.BaseType = CESEnum_BaseType.StdClassA OrElse _
                            devalFld.BaseType = CESEnum_BaseType.NonNegativeInteger OrElse _
                            devalFld.BaseType = CESEnum_BaseType.DateTime Then
                    cboFields.AddItem(devalFld.Id, devalFld.Name, True)
                    cboOrderFields.AddItem(devalFld.Id, devalFld.Name, True)

                    ' Positions count only the accepted fields. For example, if the first field is
                    ' rejected and the next two are accepted, the second accepted field gets index
                    ' 1, not 2.
                    vfldIdx = vfldIdx + 1
                    If devalFld.Id = vFldId Then
                        vfldIndex = vfldIdx - 1
                    End If

                    If devalFld.Id = OrderFldId Then
                        pvspIdx = vfldIdx - 1
                    End If
                End If

            Next
            '默认选择第一行
            If vfldIndex = -1 Then
                cboFields.Text = ""
            Else
                cboFields.SelectedIndex = vfldIndex
            End If

            If pvspIdx = -1 Then
                cboOrderFields.Text = ""
            Else
                cboOrderFields.SelectedIndex = pvspIdx
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sets up one text column and one empty starting row. Delete is enabled because that row
    ''' exists, and Up/Down are disabled because a single row cannot move.
    ''' </summary>
    Private Sub Init_Grid()
        With grdval
            .ClearCols()
            .MultiSelect = True
            .AddCol(DpiScaler.LocalizeText(CStr(24017)), 300, MyGrid.CESEnum_GridColEditStyle.TextBox, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 1
        End With
        cmdDelete.Enabled = True

        cmdUp.Enabled = False
        cmdDown.Enabled = False
        cboControlType.AddItem(0, DpiScaler.LocalizeText("R86003", "复选框"), True)
        cboControlType.AddItem(1, DpiScaler.LocalizeText("R86004", "单选框"), True)
        cboControlType.SelectedIndex = 0
    End Sub
    Private Sub optDs0_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optDs0.CheckedChanged
        ShowSeletedPart()
    End Sub

    Private Sub optDs1_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles optDs1.CheckedChanged
        ShowSeletedPart()
    End Sub

    ''' <summary>
    ''' Shows the panel for the chosen source and enables the table controls only for the table
    ''' source.
    ''' </summary>
    Private Sub ShowSeletedPart()
        '取值方式
        picDropdown0.Visible = optDs0.Checked
        picDropdown1.Visible = optDs1.Checked

        '选择数据项
        cboDatatables.Enabled = optDs1.Checked
        txtcondition.Enabled = optDs1.Checked
        cmdSelect.Enabled = optDs1.Checked
        cmdexpression.Enabled = optDs1.Checked
        chkUseIsNull.Enabled = optDs1.Checked
        ' Both option handlers fire on each switch, but the table list is loaded only on the first
        ' switch to the table source.
        If FirstShow = False And optDs1.Checked Then
            LoadDatatables()
            FirstShow = True
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the move buttons as the current row changes; an empty grid is skipped.
    ''' </summary>
    Private Sub grdval_CellEnter(ByVal Sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdval.CellEnter
        Dim rows As New Integer

        rows = grdval.RowCount
        If rows = 0 Then
            Exit Sub
        End If
        EnableUpDown()
    End Sub

    Private Sub btnSelectClass_Click(sender As Object, e As EventArgs) Handles SelectClassButton.Click
        Dim objType = CESEnum_StdType.StdFormControl
        Dim bAddNew As Boolean = False
        ' m_classId and m_classFullName are handed to the class selection dialog. The text box is
        ' refreshed from m_classFullName only when the dialog returns True.
        If CMControl.ShowSelectStdDialog(objType, m_classId, m_classFullName,
                           "", True, bAddNew) Then
            StdClassTextBox.Text = m_classFullName
        End If
        If bAddNew Then
            pHasAdd = True
        End If
    End Sub
    Private Sub txtMaxOfRow_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMaxOfRow.KeyPress
        ' Blocks a key unless it is a digit and the text has at most one character, but Backspace
        ' is always allowed. So at most two digits can be typed: after "12" a "3" is ignored.
        If (Not IsNumeric(e.KeyChar) Or txtMaxOfRow.Text.Length > 1) And e.KeyChar <> ControlChars.Back Then
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
