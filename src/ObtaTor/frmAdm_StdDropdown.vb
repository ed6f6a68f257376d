' Provides a dialog for creating or editing one standard dropdown specification, whose values come
' either from a fixed list typed into grid grdval (DsType 0) or from a field of a database table
' with an optional filter and ordering (DsType 1). A caller opens it through ShowAndReturn, which
' stores the name and class, shows the form modally and hands back the saved name and whether a
' new class was created. The Load handler fills the controls from the stored record when a name
' was given. cmdOk_Click validates through checkValideinput, copies the controls into sn and adds
' or updates it through snr.
Option Compare Text

Namespace ObtaTor
Public Class frmAdm_StdDropdown

    ''' <summary>
    ''' An empty value means a new specification is being created. After a successful save it holds
    ''' the saved name, which ShowAndReturn returns through its ByRef argument.
    ''' </summary>
    Private skey As String ''类型名 标识符 
    ''' <summary>
    ''' The record being edited. It is replaced by the repository's copy on Load, or by a fresh
    ''' object when saving a new one.
    ''' </summary>
    Private sn As New ESStdDropdown()
    Private snr As New ESStdDropdownRepo()

    ''' <summary>
    ''' Holds the value set read on Load for a list-sourced specification; the grid rows are filled
    ''' from it.
    ''' </summary>
    Private s_vs As New ESStdValSet()  ''备份 ,用于unload时 恢复
    ''' <summary>
    ''' Cached list of tables filled by ChangeToNewDatatable; cmdDropDown_Click looks up the chosen
    ''' table id in it to decide whether the combo must be reloaded.
    ''' </summary>
    Private sTb As New ESDBTables()

    ''' <summary>
    ''' Becomes True after the first switch to table source has loaded the table list, so later
    ''' toggles of the source options do not reload it.
    ''' </summary>
    Private bChanging As Boolean
    Private s_classId As Integer
    Private s_className As String

    ''' <summary>
    ''' Set when the class selection dialog reports that a new class was created; ShowAndReturn
    ''' passes it out through addNew.
    ''' </summary>
    Private s_newObj As Boolean = False

    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub


    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''检查必输内容
    Private Function checkValideinput() As Boolean

        ' bCheck only becomes True if execution reaches the end of the checks; an error raised by
        ' any check lands in errH, which reports it and returns False.
        On Error GoTo errH

        Dim se_msg As String = ""
        Dim bCheck As Boolean = False
        '1.检查必输项是否已输入
        If PubFunc.ClearSpecChar(txtName.Text) = "" Then
            ' The name is checked after ClearSpecChar, so a name made only of removed characters
            ' counts as empty.
            ErrorControl.RaiseError(24014)
        End If
        ''必输的不能为空 可写在dataGridView的preValidating中
        If optDs0.Checked And grdval.RowCount = 0 Then
            ErrorControl.RaiseError(24015)
        End If

        ''检查 数值是否重复
        If grdval.RowCount > 0 Then
            Dim cList As New List(Of String)
            Dim s As String

            For i As Integer = 0 To grdval.RowCount - 1
                ' For a list source every row must have a value. Column 1 holds the value, because
                ' column 0 is the checkbox added in ShowStyleLayout.
                If optDs0.Checked And PubFunc.ClearSpecChar(grdval.Text(i, 1)) = "" Then
                    ErrorControl.RaiseError(54364)
                    Exit For
                End If
                ' Values are compared after ClearSpecChar, so two rows that differ only in removed
                ' characters are treated as duplicates. For example, rows "A", "B", "A" fail on
                ' the third row.
                s = PubFunc.ClearSpecChar(grdval.Text(i, 1))
                If cList.Contains(s) Then
                    ErrorControl.RaiseError(54365)
                    Exit For
                End If
                cList.Add(s)
            Next

        End If

        ' A table source needs a selected table; -1 means nothing is selected in the combo.
        If optDs1.Checked Then
            If cboDatatables.SelectedIndex = -1 Then
                ErrorControl.RaiseError(54364)
            End If
        End If
        bCheck = True

CheckExit:
        checkValideinput = bCheck
        Exit Function
errH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
        GoTo CheckExit
    End Function

    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
        On Error GoTo errH
        Dim i As Integer
        Dim n As Integer
        Dim sErr As String

        ''1.检查必输项是否已输入.将这一步集中到checkValidInput中
        If Not checkValideinput() Then
            Exit Sub
        End If

        ' For an existing specification the repository was already connected in the Load handler;
        ' only a new one needs a fresh object and connection here.
        If skey = "" Then
            sn = New ESStdDropdown()
            snr.Connect(SessionContext.ConnState)
        End If


        With sn
            .Name = PubFunc.ClearSpecChar(txtName.Text)
            .ClassId = s_classId

            ' Option optDs1 maps to table source 1, and anything else to list source 0.
            .Ds.DsType = IIf(optDs1.Checked, 1, 0)
            If .Ds.DsType = 0 Then
                n = grdval.RowCount
                If n > 0 Then
                    ' The stored list is rebuilt in grid order, so the up and down buttons decide
                    ' the saved order. Validation has already rejected an empty grid for this
                    ' source.
                    .ValSet.Clear()
                    For i = 0 To n - 1
                        .ValSet.Add(Val:=grdval.Text(i, 1))
                    Next i
                End If
                .Ds.DtId = 0
                .Ds.DtFilter = ""
                .Ds.DtName = ""


                ' A list source keeps no table, filter or expression, so these are blanked so they
                ' are not carried over from an earlier table setup.
                .ExpSpec = "" ''清空表达式

            Else
                .Ds.DtId = cboDatatables.ItemData
                .Ds.DtFilter = txtcondition.Text
                .Ds.DtName = cboDatatables.Text

                .VFldId = cboFields.ItemData
                .VFldName = cboFields.Text

                ' The first entry of cboOrderFields is the blank item added in showOptionFields
                ' with empty ItemData, so choosing it stores 0, meaning no ordering field.
                If String.IsNullOrEmpty(cboOrderFields.ItemData) Then
                    .OrderFldId = 0
                Else
                    .OrderFldId = cboOrderFields.ItemData
                End If


                .OrderFldName = cboOrderFields.Text


                ' Ascending (optOrder0) is stored as 1 and descending as 2; the Load handler maps
                ' 2 back to descending and any other value to ascending.
                .OrderType = IIf(optOrder0.Checked, 1, 2)

            End If
            .OtherCanDesign = chkOtherCanUpd.Checked
            ' The null option is kept only for a table source, even if the checkbox was left
            ' ticked before switching to a list.
            .Ds.UseIsNull = optDs1.Checked And chkUseIsNull.Checked
        End With


        ''检查规范名称是否唯一
        If Not snr.CheckUnique(sn, sErr) Then
            ErrorControl.RaiseError(24016, "", sErr)   ''返回重复的名称
        End If

        If skey = "" Then
            If Not snr.Add(sn) Then
                Err.Raise(snr.ErrNumber, , snr.ErrDescription)
            End If
        Else
            If Not snr.Update(sn) Then
                Err.Raise(snr.ErrNumber, , snr.ErrDescription)
            End If
        End If

        ' The name may have been changed in txtName, so skey is refreshed for ShowAndReturn to
        ' return.
        skey = sn.Name


        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
CheckExit:
        Exit Sub
errH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
        GoTo CheckExit

    End Sub

    Private Sub cboDatatables_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboDatatables.SelectedIndexChanged
        ' The filter was written for the old table, so it is cleared before the field lists are
        ' rebuilt for the new one.
        txtcondition.Text = ""
        showOptionFields()
    End Sub


    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
        grdval.RowCount = grdval.RowCount + 1
        CheckGrdArrow()
        CheckGrdDelete()
    End Sub

    ''删除操作 .可删除多行 
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        Dim i As Integer
        If grdval.RowCount = 0 Then
            Exit Sub
        End If
        ' Rows are removed from the last index down so earlier indices stay valid. For example,
        ' with rows 1 and 2 checked, row 2 is removed first and row 1 still points at the right
        ' row.
        For i = grdval.RowCount - 1 To 0 Step -1
            If grdval.Checked(i) Then
                grdval.Rows.RemoveAt(i)
            End If
        Next
        CheckGrdArrow()
        CheckGrdDelete()
    End Sub


    Private Sub CheckGrdDelete()
        If grdval.RowCount = 0 Then
            cmdDelete.Enabled = False
        Else
            cmdDelete.Enabled = True
        End If
    End Sub


    Private Sub cmdDropDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelect.Click

        Dim t_skey As String
        Dim sNew As Boolean
        Dim bOk As Boolean
        Dim sRet As ESDBTable

        Try
            ' t_skey starts as the current table id and is passed ByRef, so the dialog can return
            ' a different table id in it.
            t_skey = cboDatatables.ItemData

            sNew = False

            bOk = CMControl.ShowStdDropDownSelTableDialog(t_skey, False, False, False, sNew, "", False, "")

            ' When the dialog created a table, the cached list and the combo are reloaded so the
            ' new table can be selected.
            If sNew Then

                ChangeToNewDatatable()
            End If

            If bOk Then
                sRet = sTb.FindId(t_skey)
                ' A table id missing from the cached sTb also forces a reload before the id is
                ' assigned to the combo.
                If Not sNew AndAlso sRet Is Nothing Then
                    ChangeToNewDatatable()
                End If

                cboDatatables.ItemData = t_skey

            End If

        Catch ex As Exception
            ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        End Try

    End Sub


    Private Sub cmdDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDown.Click
        grdval.DownRow(-1)
        CheckGrdArrow()

    End Sub

    Private Sub cmdexpression_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdexpression.Click
        ' The trimmed filter is passed ByRef to the expression editor, which may return an edited
        ' expression in s.
        Dim s As String = Trim(txtcondition.Text) '传过去主要用于TextBox的格式化.比如姓名(){}
        Dim bCheckedOK As Boolean = False
        Dim t As Enum_ExpDataType = Enum_ExpDataType.esText

        Call RuleFormulaHelper.ShowExpressionEditor(s, bCheckedOK, t, _
                    Enum_esExpUseFor.esExpUseForDtFilter, _
                    Enum_ExpDataType.esText, cboDatatables.Text, "", "", False, 0, "", "")

        ' The text box is written back only when the editor actually changed the expression.
        If s <> txtcondition.Text Then
            txtcondition.Text = s ''避免出错
        End If
    End Sub

    Private Sub cmdUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUp.Click
        grdval.UpRow(-1)
        CheckGrdArrow()
    End Sub

    Private Sub frmStdDropdown_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        On Error GoTo errH
        ' Layout runs first so the grid has its checkbox column and panels are stacked before any
        ' values are loaded.
        ShowStyleLayout()

        If skey <> "" Then
            txtName.Text = skey
            snr.Connect(SessionContext.ConnState)
            sn = snr.GetOne(Trim(skey))

            With sn
                If .Ds.DsType = 0 Then
                    ' Setting either option fires its CheckedChanged handler. For a table source
                    ' this loads the table list through ChangeToNewDatatable before the table name
                    ' is matched below.
                    optDs0.Checked = True
                ElseIf .Ds.DsType = 1 Then
                    optDs1.Checked = True
                End If

                cboDatatables.Enabled = (.Ds.DsType = 1)
                txtcondition.Enabled = (.Ds.DsType = 1)
                cmdSelect.Enabled = (.Ds.DsType = 1)
                cmdexpression.Enabled = (.Ds.DsType = 1)

                chkUseIsNull.Checked = .Ds.UseIsNull

                If optDs0.Checked Then
                    s_vs = .ValSet
                    Dim vc As Integer
                    vc = s_vs.Count

                    If vc > 0 Then
                        Dim i As Integer
                        grdval.RowCount = vc

                        For i = 0 To vc - 1
                            grdval.SetRow(i, False, s_vs.Item(i).Val)
                        Next


                    End If
                    CheckGrdArrow()

                Else
                    Dim siKey As Integer

                    siKey = 0
                    ' Selecting index 0 fires cboDatatables_SelectedIndexChanged, which clears the
                    ' filter. That is why the stored filter is only restored at the end of this
                    ' branch.
                    cboDatatables.SelectedIndex = siKey

                    ' cboDatatables 的itemData为ID.应设置，如果不是.可设置数据表名
                    cboDatatables.Text = .Ds.DtName

                    If cboDatatables.Text <> .Ds.DtName Then ''数据表不可修改，如果不一致，表明，已删除
                        btnOK.Enabled = False
                        Err.Raise(24027, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R24027"), .Ds.DtName))
                    End If


                    ' Field lists are rebuilt again with the stored value and order field ids, so
                    ' those fields come up preselected.
                    showOptionFields(.VFldId, .OrderFldId)

                    ' orderType为0.即未定义，反映到界面上，默认选择升序
                    If .OrderType = 2 Then
                        optOrder1.Checked = True
                    Else
                        optOrder0.Checked = True
                    End If
                    txtcondition.Text = .Ds.DtFilter

                End If
                chkOtherCanUpd.Checked = .OtherCanDesign

                If .BuiltIn Then
                    SetBuiltCan()
                End If
            End With

        Else
            chkUseIsNull.Checked = True

        End If

CheckExit:
        Exit Sub
errH:

        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
        ' Any load failure, including a deleted table, reports the error and closes the form.
        Me.Close()
        GoTo CheckExit

    End Sub

    Private Sub CheckGrdArrow()
        ' With zero or one row there is nothing to move. Otherwise the first row can only move
        ' down and the last row can only move up.
        If grdval.RowCount = 0 Or grdval.RowCount = 1 Then
            cmdUp.Enabled = False
            cmdDown.Enabled = False
            Exit Sub
        End If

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

    End Sub


    '内置的规范，只有设置器权限可操作。
    Private Sub SetBuiltCan()

        ' A built-in specification is shown read-only: the name, source panels and option cannot
        ' be edited and OK stays disabled.
        txtName.Enabled = False
        Frame1.Enabled = False
        picDropdown0.Enabled = False
        picDropdown1.Enabled = False
        chkOtherCanUpd.Enabled = False
        btnOK.Enabled = False

    End Sub

    ''改为数据表来源时，如果数据表不能找到，将数据表下拉框改为刚加载的数据表
    Private Sub ChangeToNewDatatable()
        On Error GoTo errH

        With cboDatatables
            .Clear()

            ' The table list for the logged-in user replaces the cache, so sTb and the combo items
            ' stay in the same order.
            sTb = TemplateService.GetTable(SessionContext.ConnState.loginInfo.userId, True)

            Dim c As Integer
            Dim i As Integer
            c = sTb.Count

            ' With no tables the combo is left empty and nothing is selected.
            If c = 0 Then
                Exit Sub
            End If

            For i = 0 To c - 1
                .AddItem(sTb.Item(i).Id, sTb.Item(i).Name)

            Next i
            ' Selecting the first table fires cboDatatables_SelectedIndexChanged, which fills the
            ' field combos for it.
            cboDatatables.SelectedIndex = 0


        End With


CheckExit:
        Exit Sub
errH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
        GoTo CheckExit

    End Sub


    Private Sub showOptionFields(Optional ByVal vfId As Integer = 0, Optional ByVal orderFiedId As Integer = 0)
        On Error GoTo errH

        If cboFields.Items.Count > 0 Then
            cboFields.Clear()
        End If
        If cboOrderFields.Items.Count > 0 Then
            cboOrderFields.Clear()
        End If
        ' A blank first entry lets the order field be left unset. Every real field is therefore
        ' one position further down in cboOrderFields than in cboFields.
        cboOrderFields.AddItem("", "")


        Dim id As Integer
        id = cboDatatables.ItemData

        Dim i As Integer
        Dim C As Integer
        Dim m As Integer
        Dim orderId As Integer
        Dim selIndex As Integer

        Dim tbl As New ESDBTable
        Dim tblr As New ESDBTableRepo
        Dim fld As ESDBField
        Dim flds As New ESDBFields

        tblr.Connect(SessionContext.ConnState)
        tbl = tblr.GetOne(id)
        If tbl Is Nothing Then
            Err.Raise(tblr.ErrNumber, , tblr.ErrDescription)
        End If

        flds = tbl.Fields

        C = flds.Count
        If C = 0 Then
            Exit Sub
        End If

        m = 0
        selIndex = -1
        orderId = -1

        With flds
            For i = 0 To C - 1
                fld = .Item(i)

                '规范中，只支持类型 有限个类型的操作
                If (fld.BaseType = CESEnum_BaseType.esbtText Or _
                    fld.BaseType = CESEnum_BaseType.esbtLongText Or _
                     fld.BaseType = CESEnum_BaseType.esbtNumber Or _
                      fld.BaseType = CESEnum_BaseType.esbtDateTime) Then
                    ''处理默认选择问题
                    ''用selIndex
                    cboFields.AddItem(fld.Id, fld.Name)
                    cboOrderFields.AddItem(fld.Id, fld.Name)

                    m = m + 1

                    ' selIndex is the field's position in cboFields, m - 1. orderId is its
                    ' position in cboOrderFields, m, because of the blank entry. For example, if
                    ' the third accepted field matches, cboFields selects 2 and cboOrderFields
                    ' selects 3.
                    If fld.Id = vfId Then

                        selIndex = m - 1
                    End If

                    If fld.Id = orderFiedId Then
                        orderId = m

                    End If
                End If

            Next i

        End With


        ' An id of 0 or an id that matches no listed field leaves the combo without a selection.
        If selIndex = -1 Then
            cboFields.Text = ""
        Else
            cboFields.SelectedIndex = selIndex

        End If

        If orderId = -1 Then
            cboOrderFields.Text = ""
        Else
            cboOrderFields.SelectedIndex = orderId


        End If

CheckExit:
        tbl = Nothing
        flds = Nothing


        Exit Sub
errH:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text)
    End Sub

    Private Sub ShowStyleLayout()

        picDropdown0.BorderStyle = System.Windows.Forms.BorderStyle.None
        picDropdown1.BorderStyle = System.Windows.Forms.BorderStyle.None

        ' Both source panels share the same position, so ChangeDsType switches between them by
        ' visibility alone.
        picDropdown1.Top = picDropdown0.Top
        picDropdown1.Left = picDropdown0.Left


        With grdval
            ' The grid is rebuilt with a single checkbox column and starts with one empty row for
            ' a new entry.
            .ClearCols()
            .MultiSelect = True
            .AddCol(DpiScaler.LocalizeText(24017), 300, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.esgCheckBox, _
                    0, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, _
                    False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 1
        End With

        cmdDelete.Enabled = True
        cmdUp.Enabled = False
        cmdDown.Enabled = False

    End Sub

    Private Sub optDs1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDs1.CheckedChanged
        ChangeDsType()
    End Sub

    Private Sub optDs0_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDs0.CheckedChanged
        ChangeDsType()
    End Sub

    Private Sub ChangeDsType()
        picDropdown0.Visible = optDs0.Checked
        picDropdown1.Visible = optDs1.Checked
        cboDatatables.Enabled = optDs1.Checked
        txtcondition.Enabled = optDs1.Checked
        cmdSelect.Enabled = optDs1.Checked
        cmdexpression.Enabled = optDs1.Checked
        chkUseIsNull.Enabled = optDs1.Checked

        ' The table list is loaded on the first switch to table source and before the rest of the
        ' switch completes; bChanging then stops later switches from reloading it.
        If Not bChanging And optDs1.Checked Then ''先获取，再执行事件。 若先执行change事件再获取数据表列表就等于没获取
            ChangeToNewDatatable()
            bChanging = True
        End If
    End Sub

    ''外部调用函数
    ''name: 以ref的方式返回 定义的规范名称

    Public Overloads Function ShowAndReturn(ByRef name As String, ByVal classId As Integer, _
              Optional ByRef addNew As Boolean = False) As System.Windows.Forms.DialogResult
        ' The name passed in decides between edit and create mode in the Load handler.
        skey = name
        s_classId = classId

        ' A class id of 0 means no class, so no repository lookup is made and the class text stays
        ' blank.
        If s_classId <> 0 Then
            Dim scr As New ESStdClassRepo
            Dim sc As New ESStdClassItem

            scr.Connect(SessionContext.ConnState, "", "")
            sc = scr.GetOne(s_classId)

            s_className = sc.FullName

        Else
            s_className = ""
        End If
        StdClassTextBox.Text = s_className

        Me.ShowDialog()

        ' The name is returned only on OK; after Cancel the caller's name is left as it was passed
        ' in.
        ShowAndReturn = Me.DialogResult
        If ShowAndReturn = DialogResult.OK Then
            name = skey
        End If

        addNew = s_newObj

    End Function

    ''不可 使用enter事件会取消栏目中的选中行
    Private Sub grdValue_CellEnter(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdval.CellEnter

        Dim n As Integer

        n = grdval.RowCount
        ' The button state is refreshed only when the grid has rows; an empty grid keeps whatever
        ' state was last set.
        If n = 0 Then
            Exit Sub
        End If

        CheckGrdArrow()

    End Sub


    Private Sub btnSelectClass_Click(sender As System.Object, e As System.EventArgs) Handles SelectClassButton.Click
        Dim bOk As Boolean = False
        ''应该在选择新建的情况下先获取
        If CMControl.ShowSelectStdDialog(CESEnum_StdType.estStdClass, s_classId, s_className, "", True, bOk) Then

            StdClassTextBox.Text = s_className
        End If

        ' bOk is checked separately from the dialog's return value, so a newly created class is
        ' recorded even when no class is selected.
        If bOk Then
            s_newObj = True
        End If
    End Sub
End Class

End Namespace
