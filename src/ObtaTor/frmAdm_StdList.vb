' Edits one standard list definition: a name and class, a source data table with filter, paging,
' query and picture options, a grouping mode, and a grid of field rows. Form load builds the grid
' and table list, then either starts a blank definition or copies the one named by strName into
' the controls. Picking a table reloads the field dropdown from that table's fields and blanks
' every row's field choice. On OK, ValidCtrl raises numbered errors for bad input, the controls
' are copied into mobj, and the repository adds or updates depending on whether strName was empty.
' ShowAndReturn must set strName and classId before the dialog shows, and returns the saved name
' on OK; Option Compare Text makes string = and <> case-insensitive throughout.
Option Compare Text

Namespace ObtaTor
Partial Public Class frmAdm_StdList
    ''' <summary>
    ''' Logical column numbers passed to grd.Text and grd.ColumnIndex; they follow the order of the
    ''' eleven AddCol calls in InitGrid, so a column added or moved there must be matched here.
    ''' </summary>
    Private Enum GridColumn
        Grp = 1
        FldName = 2
        Ord = 3
        Hidden = 4
        Rtn = 5
        DisplayName = 6
        DispTotal = 7
        TreeName = 8
        TreeFldName = 9
        TreeId = 10
        TreeFldId = 11
    End Enum

    ''' <summary>
    ''' Name of the definition being edited; empty means a new one. Load uses it to choose blank or
    ''' edit mode, OK uses it to choose Add or Update, and it is replaced by the saved name so
    ''' ShowAndReturn can return it.
    ''' </summary>
    Private strName As String
    ''' <summary>
    ''' Definition being built; filled from the repository on load and overwritten from the controls
    ''' on OK.
    ''' </summary>
    Private mobj As New ESStdList
    Private mrpt As New ESStdListRepo
    ''' <summary>
    ''' Tables available to the current user, filled by LoadDataTables; looked up by name for DsId
    ''' and by id in cmdSelect_Click.
    ''' </summary>
    Private mds As New ESDBTables
    Private rpt As New ESDBTableRepo
    ''' <summary>
    ''' Fields of the selected table, replaced by ReSetFldCffe; starts empty, so batch add does
    ''' nothing until a table has loaded fields.
    ''' </summary>
    Private Fds As New ESDBFields
    Private rptFds As New ESDBFieldRepo
    ''' <summary>
    ''' Class the list belongs to; set by ShowAndReturn and passed to the class selection dialog.
    ''' </summary>
    Private classId As Integer
    Private strClassName As String
    ''' <summary>
    ''' Becomes True once the class dialog reports an add, and stays True; returned through
    ''' ShowAndReturn.
    ''' </summary>
    Private addNew As Boolean = False

    ''' <summary>
    ''' Closes with Cancel; nothing is written.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the form before saving by raising numbered errors, which cmdOK_Click's handler shows;
    ''' the first failing rule stops the check.
    ''' </summary>
    Private Sub ValidCtrl()
        '规范名称
        If PubFunc.ClearSpecChar(txtName.Text) = "" Then
            Err.Raise(36111, , DpiScaler.LocalizeText("R36111"))
        End If

        Dim i As Integer
        '格式检查
        If grd.RowCount = 0 Then
            Err.Raise(36116, , DpiScaler.LocalizeText("R36116"))
        End If

        Dim NeedOrd As Boolean

        ' Display names are kept wrapped in commas so a search for ",name," matches only whole
        ' entries. Example: after rows Code and Name the string is ",Code,Name,"; a third row
        ' named "name" is found (text comparison) and raises 36113.
        Dim FldNames As String = ","
        Dim cntOrd As Integer = 0
        Dim cntHid As Integer = 0
        ' Rows with no field (empty or "0") are counted as unused and skip the display-name
        ' checks, but the jump still reaches the tree and group checks below.
        For i = 0 To grd.RowCount - 1
            If grd.Text(i, GridColumn.FldName) = "" Or grd.Text(i, GridColumn.FldName) = "0" Then
                cntHid = cntHid + 1
                GoTo nextone
            End If

            If grd.Text(i, GridColumn.DisplayName) = "" Then
                Err.Raise(36112, , DpiScaler.LocalizeText("R36112"))
            End If

            If FldNames <> "," And InStr(FldNames, "," & grd.Text(i, GridColumn.DisplayName) & ",", CompareMethod.Text) > 0 Then
                Err.Raise(36113, , DpiScaler.LocalizeText("R36113"))
            End If
            FldNames = FldNames & grd.Text(i, GridColumn.DisplayName) & ","

nextone:
            ' In relation-class mode each row with a tree is counted; exactly one is required
            ' after the loop.
            If optShowClass2.Checked Then
                '关联分类时只能挂一个树
                If grd.Text(i, GridColumn.TreeName) <> "" Then
                    cntOrd = cntOrd + 1
                End If
            End If

            ' Any row ticked as the group field satisfies the self-class mode rule checked after
            ' the loop.
            If CBool(grd.Text(i, GridColumn.Grp)) Then NeedOrd = True
        Next

        If optShowClass2.Checked Then
            If cntOrd <> 1 Then
                Err.Raise(36138, , DpiScaler.LocalizeText("R36138"))
            End If
        End If

        ' Every row being unused is treated like an empty grid.
        If cntHid = grd.RowCount Then
            Err.Raise(36116, , DpiScaler.LocalizeText("R36116"))
        End If
        If optShowClass1.Checked And Not NeedOrd Then
            Err.Raise(36147, , DpiScaler.LocalizeText("R36147"))
        End If

        ' Paging on requires a page size.
        If chkByPage.Checked And PubFunc.ClearSpecChar(txtPageSize.Text) = "" Then
            Err.Raise(37671, , DpiScaler.LocalizeText("R37671"))
        End If
    End Sub

    ''' <summary>
    ''' Validates, copies the controls and grid into mobj, checks the name is unique, then adds or
    ''' updates. Any error jumps to ErrorHandler, which shows it and leaves the form open.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        On Error GoTo ErrorHandler
        Dim newFd As CESType_ListFld
        Dim strExistName As String = ""

        ' Runs before mobj is touched, so a validation error leaves mobj as loaded.
        ValidCtrl()

        Dim i As Integer
        With mobj
            .Name = PubFunc.ClearSpecChar(txtName.Text)
            .ClassId = classId
            .Ds.DtId = cboDatatables.ItemData
            .Ds.DtName = cboDatatables.Text
            .Ds.DsType = 1
            .Ds.DtFilter = txtcondition.Text
            .OtherCanDesign = chkOtherCanUpd.Checked
            .Distinct = chkDistinct.Checked
            .ShowByFilter = chkByFilter.Checked
            .Ds.UseIsNull = chkUseIsNull.Checked
            .NoPage = Not chkByPage.Checked
            .RepeatSel = chkRepeatSel.Checked
            ' With paging off the size is stored as 50; the key filter on txtPageSize keeps the
            ' text to at most four digits for CInt.
            .PageSize = If(chkByPage.Checked, CInt(Trim(txtPageSize.Text)), 50)

            ' When neither radio is checked QryType keeps whatever value mobj already had.
            If rdoLike.Checked Then
                .QryType = CESEnum_StdListQryType.DefaultLike
            ElseIf rdoEqual.Checked Then
                .QryType = CESEnum_StdListQryType.DefaultEqual
            End If
            .ThumbShowInGrid = ThumbInGridCheck.Checked
            .MouseEnterShowPic = HoverShowPicCheck.Checked

            If optShowClass0.Checked Then
                .GrpType = CESEnum_ListGrpType.NoClass
            ElseIf optShowClass1.Checked Then
                .GrpType = CESEnum_ListGrpType.SelfClass
            ElseIf optShowClass2.Checked Then
                .GrpType = CESEnum_ListGrpType.RelaClass
            End If

            ' The field list is rebuilt from the grid each save, so grid row order becomes the
            ' stored order; rows without a field are dropped.
            .ClearListFld()
            For i = 0 To grd.RowCount - 1
                If Not String.IsNullOrEmpty(grd.Text(i, GridColumn.FldName)) AndAlso grd.Text(i, GridColumn.FldName) <> "0" Then

                    newFd = New CESType_ListFld
                    With newFd
                        ' FldId takes the cell's id text, while FldName takes the dropdown's
                        ' displayed text for that id.
                        .FldId = grd.Text(i, GridColumn.FldName)
                        .FldName = grd.FormattedValue(i, GridColumn.FldName)
                        ' A blank sort cell is stored as 0, the same value as the blank dropdown
                        ' entry.
                        .OrdType = IIf(grd.Text(i, GridColumn.Ord) = "", 0, grd.Text(i, GridColumn.Ord))
                        .Hidden = grd.Rows(i).Cells(grd.ColumnIndex(GridColumn.Hidden)).Value
                        .IsReturnText = grd.Rows(i).Cells(grd.ColumnIndex(GridColumn.Rtn)).Value
                        .DispName = grd.Text(i, GridColumn.DisplayName)
                        .DispTotal = grd.Rows(i).Cells(grd.ColumnIndex(GridColumn.DispTotal)).Value

                        ' Read after GrpType is assigned above. A row stores the group flag, or in
                        ' relation-class mode the tree id, tree field id and tree name; other
                        ' modes store neither.
                        If mobj.HasGrp Then
                            .IsGrp = grd.Rows(i).Cells(grd.ColumnIndex(GridColumn.Grp)).Value
                        ElseIf mobj.GrpType = CESEnum_ListGrpType.RelaClass Then
                            .TreeId = IIf(grd.Text(i, GridColumn.TreeId) = "", 0, grd.Text(i, GridColumn.TreeId))
                            .TreeFldId = IIf(grd.Text(i, GridColumn.TreeFldId) = "", 0, grd.Text(i, GridColumn.TreeFldId))
                            .TreeName = grd.Text(i, GridColumn.TreeName)
                        End If
                    End With
                    .AddListFld(newFd)
                End If
            Next
            ' Stamps the current login user and time on every save.
            .UpdUid = SessionContext.ConnState.loginInfo.userId
            .UpdUName = SessionContext.ConnState.loginInfo.userName
            .UpdTime = Now
        End With

        With mrpt
            ' CheckUnique reports the clashing name through strExistName, which goes into error
            ' 36114.
            If Not .CheckUnique(mobj, strExistName) Then ErrorControl.RaiseError(36114, "", strExistName)

            ' strName empty means the form was opened for a new list.
            If strName = "" Then
                If Not .Add(mobj) Then Err.Raise(.ErrNumber, , .ErrDescription)
            Else
                If Not .Update(mobj) Then Err.Raise(.ErrNumber, , .ErrDescription)
            End If

            '修改后，记录新的主键，可以支持连续修改
            strName = mobj.Name
        End With
        ' Closing with OK happens only after the repository call succeeded.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
Ending:
        newFd = Nothing
        Exit Sub
' Resume Ending clears the error and exits; the form stays open so the user can correct the input.
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume Ending

    End Sub

    ''' <summary>
    ''' 当数据源改变时，重新装入可用字段
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ListAllFld(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDatatables.SelectedIndexChanged
        ' A new table makes the old filter meaningless, so it is cleared along with the field
        ' choices.
        ReSetFldCffe()
        txtcondition.Text = ""
    End Sub

    ''' <summary>
    ''' 重新计算哪些字段可以被选择.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReSetFldCffe()
        ' Rebuilds the field dropdown for the selected table and clears every row's field choice.
        On Error GoTo ErrorHandler
        Dim RecSet As System.Collections.ArrayList
        Dim bUseSysFld As Boolean
        Dim dtId As Integer = cboDatatables.ItemData

        ' When the selected table has a DsId above zero, FileItem fields are left out of the
        ' dropdown.
        bUseSysFld = mds.Item(cboDatatables.Text).DsId > 0
        Fds = New ESDBFields

        rptFds.Connect(SessionContext.ConnState, "", "")
        ' GetAllSimple returns Nothing on failure, which is turned into the repository's error.
        Fds = rptFds.GetAllSimple(dtId)
        If Fds Is Nothing Then Err.Raise(rptFds.ErrNumber, , rptFds.ErrDescription)

        Dim cnt As Integer = Fds.Count
        RecSet = New System.Collections.ArrayList

        ' A blank entry with value 0 lets a row be left empty; ValidCtrl and OK skip such rows.
        RecSet.Add(New ControlLibrary.CboItem("", 0))

        Dim i As Integer
        For i = 0 To cnt - 1
            If Not (bUseSysFld And Fds.Item(i).BaseType = CESEnum_BaseType.FileItem) Then
                RecSet.Add(New ControlLibrary.CboItem(Fds.Item(i).Name, Fds.Item(i).Id))
            End If
        Next

        ' Old field ids may not exist in the new table, so each row's field is blanked; display
        ' names and other cells are kept.
        For i = 0 To grd.RowCount - 1
            grd.Text(i, GridColumn.FldName) = ""
        Next
        grd.SetDropDown(GridColumn.FldName, RecSet)
        Exit Sub
' Errors are shown and the method ends; the dropdown may then still hold the previous table's
' fields.
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' 根据表格的行数和当前行设置按钮是否可用
    ''' </summary>
    Private Sub SetButtonState()
        ' Delete needs at least one row; Up and Down depend on whether the current row is first or
        ' last.
        If grd.RowCount = 0 Then
            cmdDel.Enabled = False
        Else
            cmdDel.Enabled = True
        End If

        If grd.RowCount = 0 Then
            cmdUp.Enabled = False
            cmdDown.Enabled = False
        Else
            If grd.CurrentRowIndex = 0 Then
                cmdUp.Enabled = False
            Else
                cmdUp.Enabled = True
            End If

            If grd.CurrentRowIndex = grd.RowCount - 1 Then
                cmdDown.Enabled = False
            Else
                cmdDown.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends a row; the eleven values after the row index line up with the eleven columns in
    ''' GridColumn order.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        grd.RowCount = grd.RowCount + 1
        grd.SetRow(grd.RowCount - 1, False, 0, 0, False, False, "", False, "", "", "", "")
        SetButtonState()
    End Sub

    Private Sub cmdDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        ' Removes the current row; the Delete button is disabled when the grid is empty.
        grd.Rows.RemoveAt(grd.CurrentRowIndex)
        SetButtonState()
    End Sub

    Private Sub cmdDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDown.Click
        ' Button states are recomputed after the move.
        grd.DownRow(-1)
        SetButtonState()
    End Sub

    ''' <summary>
    ''' 编辑数据表的筛选条件
    ''' </summary>
    Private Sub cmdexpression_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdexpression.Click
        ' The editor gets the trimmed filter and the table name and hands back the edited text
        ' through strExp; the text box changes only when the result differs.
        Dim strExp As String = Trim(txtcondition.Text)
        Dim bChanged As Boolean = False
        Dim expType As Enum_ExpDataType = Enum_ExpDataType.Bool

        RuleFormulaHelper.ShowExpressionEditor(strExp, bChanged, expType, Enum_esExpUseFor.DataFilter, Enum_ExpDataType.Bool, cboDatatables.Text, "", "", False, 0, "", "")
        If strExp <> txtcondition.Text Then
            txtcondition.Text = strExp
        End If
    End Sub

    ''' <summary>
    ''' 选择数据表
    ''' </summary>
    Private Sub cmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSelect.Click
        ' The table dialog receives the current table id as text and returns the chosen one in the
        ' same variable.
        Dim bReload As Boolean, bOk As Boolean
        Dim strDtId As String
        Dim dt As ESDBTable
        Try
            strDtId = CStr(cboDatatables.ItemData)
            bReload = False
            bOk = CMControl.ShowStdDropDownSelTableDialog(strDtId, False, False, False, bReload, "", False, "")
            ' bReload means the table list changed in the dialog, so the combo is refilled before
            ' the new id is selected.
            If bReload Then
                LoadDataTables()
            End If
            If bOk Then
                dt = mds.FindId(CInt(strDtId))
                ' An id not yet in mds, such as a newly created table, also forces a refill so the
                ' combo can select it.
                If Not bReload AndAlso dt Is Nothing Then
                    LoadDataTables()
                End If
                cboDatatables.ItemData = strDtId
            End If
        Catch ex As Exception
            ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        End Try
    End Sub

    Private Sub cmdUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUp.Click
        grd.UpRow(-1)
        SetButtonState()
    End Sub

    ''' <summary>
    ''' Builds the grid, loads tables and connects the repository, then either starts a blank list
    ''' or loads the one named by strName.
    ''' </summary>
    Private Sub frmAdm_StdList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler
        InitGrid()
        LoadDataTables()
        mrpt.Connect(SessionContext.ConnState, "", "")

        ' New list: no grouping, first tab and table, nulls handled by default; InitGrid has
        ' already added one blank row.
        If strName = "" Then
            SwitchGridClass(0)
            SetButtonState()
            Stab.SelectedIndex = 0
            chkUseIsNull.Checked = True
            If cboDatatables.Items.Count > 0 Then
                cboDatatables.SelectedIndex = 0
            End If
            Exit Sub
        End If

        ' GetOne returns Nothing on failure, which is turned into the repository's error.
        mobj = mrpt.GetOne(strName)
        If mobj Is Nothing Then Err.Raise(mrpt.ErrNumber, , mrpt.ErrDescription)

        txtName.Text = strName
        Dim i As Integer
        Dim fld As CESType_ListFld
        With mobj
            ' Selecting by name fails when the table is no longer available; OK is then disabled,
            ' since saving would lose the source table.
            cboDatatables.Text = .Ds.DtName
            If cboDatatables.Text <> .Ds.DtName Then
                btnOK.Enabled = False
                Err.Raise(36154, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R36154"), .Ds.DtName))
            End If
            txtcondition.Text = .Ds.DtFilter
            chkOtherCanUpd.Checked = .OtherCanDesign
            chkDistinct.Checked = .Distinct
            chkByFilter.Checked = .ShowByFilter
            chkUseIsNull.Checked = .Ds.UseIsNull
            chkByPage.Checked = Not .NoPage
            chkRepeatSel.Checked = .RepeatSel
            txtPageSize.Text = CStr(.PageSize)

            Select Case .QryType
                Case CESEnum_StdListQryType.DefaultLike
                    rdoLike.Checked = True
                Case CESEnum_StdListQryType.DefaultEqual
                    rdoEqual.Checked = True
            End Select
            ThumbInGridCheck.Checked = .ThumbShowInGrid
            HoverShowPicCheck.Checked = .MouseEnterShowPic

            ' Each row is reset to defaults, given its field id, then passed through
            ' grd_SelectedIndexChanged to set the total cell's read-only state before the stored
            ' values overwrite the display name and other cells.
            If .CountListFld > 0 Then
                grd.RowCount = .CountListFld
                For i = 1 To .CountListFld
                    fld = .ListFld(i - 1)
                    grd.SetRow(i - 1, False, 0, 0, False, False, "", False, "", "", "", "")
                    grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.DispTotal)).Value = fld.DispTotal
                    grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.FldName)).Value = fld.FldId
                    ' The handler looks the field up in Fds by the stored display name, and may
                    ' reset DispTotal to False for fields that are not FixedNumber.
                    grd_SelectedIndexChanged(i - 1, GridColumn.FldName, fld.FldId, fld.DispName)
                    grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.Ord)).Value = CInt(fld.OrdType)
                    grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.Hidden)).Value = fld.Hidden
                    grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.Rtn)).Value = fld.IsReturnText
                    grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.DisplayName)).Value = fld.DispName

                    If .HasGrp Then
                        grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.Grp)).Value = fld.IsGrp
                    ElseIf .GrpType = CESEnum_ListGrpType.RelaClass Then
                        grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.TreeId)).Value = fld.TreeId
                        grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.TreeFldId)).Value = fld.TreeFldId
                        grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.TreeName)).Value = fld.TreeName
                        ' A tree field name is fetched only when a tree is attached.
                        If fld.TreeId <> 0 Then
                            grd.Rows(i - 1).Cells(grd.ColumnIndex(GridColumn.TreeFldName)).Value = GetTreeFldName(fld.TreeId, fld.TreeFldId)
                        End If
                    End If
                Next
            End If

            ' The radio is set and SwitchGridClass is called with the stored type's integer value
            ' so the grid's columns match.
            Select Case .GrpType
                Case CESEnum_ListGrpType.NoClass
                    optShowClass0.Checked = True
                Case CESEnum_ListGrpType.SelfClass
                    optShowClass1.Checked = True
                Case CESEnum_ListGrpType.RelaClass
                    optShowClass2.Checked = True
            End Select
            SwitchGridClass(CInt(.GrpType))
        End With
        SetButtonState()
Ending:
        Exit Sub
' Errors are shown and the form stays open, with OK disabled if the table was missing.
ErrorHandler:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume Ending
    End Sub

    ''' <summary>
    ''' 取得树的显示字段名称
    ''' </summary>
    Private Function GetTreeFldName(ByVal treeId As Integer, ByVal treeFldId As Integer) As String
        ' Returns the tree field name shown in the grid: the display field when treeFldId is 0,
        ' otherwise chosen by tree style. For a grade tree with three levels it reads level index
        ' 2, the last one.
        Dim tree As New ESStdTree
        tree = TemplateService.GetOneStdTree(treeId)
        Dim fldName As String = ""
        Dim fldId As Integer, ordType As Integer

        If treeFldId = 0 Then
            fldName = tree.DispFldName
        ElseIf tree.Style = CESEnum_TreeStyle.Code Then
            fldName = tree.CodeFldName
        ElseIf tree.Style = CESEnum_TreeStyle.Grade Then
            tree.GradeFld(tree.GradeFldsCount() - 1, fldId, fldName, ordType)
        Else
            fldName = tree.KeyFldName
        End If
        GetTreeFldName = fldName
        tree = Nothing
    End Function

    ''' <summary>
    ''' 初始化表格的列
    ''' </summary>
    Private Sub InitGrid()
        ' Creates the eleven grid columns in GridColumn order. Group, tree and the two id columns
        ' start at width 0; SwitchGridClass later shows group or tree columns by mode.
        Dim RecSet As System.Collections.ArrayList
        Try
            With grd
                .ClearCols()
                .AddCol(DpiScaler.LocalizeText("R36115"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.CheckBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R36105"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ComboBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R36106"), 50, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ComboBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R36107"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.CheckBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R36108"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.CheckBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, False, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R36109"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R36148"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.CheckBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R36136"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.PopButton, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol(DpiScaler.LocalizeText("R36137"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.NoEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("TreeId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.NoEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .AddCol("TreeFldId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.NoEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
                .RowCount = 0
            End With

            ' Sort choices: blank 0, ascending 1, descending 2; stored as OrdType. The field
            ' column's copy is replaced once ReSetFldCffe loads real fields.
            RecSet = New System.Collections.ArrayList
            RecSet.Add(New ControlLibrary.CboItem(" ", 0))
            RecSet.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R54333", "升序"), 1))
            RecSet.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R54334", "降序"), 2))
            grd.SetDropDown(GridColumn.FldName, RecSet)
            grd.SetDropDown(GridColumn.Ord, RecSet)

            ' A fresh grid starts with one blank row.
            cmdAdd_Click(Nothing, Nothing)
        Catch ex As Exception
            ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 装入当前用户可用的数据表
    ''' </summary>
    Private Sub LoadDataTables()
        ' Refills the table combo with the tables available to the current user, keeping the
        ' service's order and using each table's id as the item value.
        Dim filter As CESType_FilterTable
        Dim i As Integer
        Try
            filter = New CESType_FilterTable
            rpt.Connect(SessionContext.ConnState, "", "")
            With filter
                .simpleInfo = True
            End With

            cboDatatables.Clear()
            mds = TemplateService.GetTable(SessionContext.ConnState.loginInfo.userId, True, False, False)
            If mds Is Nothing Then Err.Raise(rpt.ErrNumber, , rpt.ErrDescription)

            For i = 0 To mds.Count - 1
                cboDatatables.Items.Insert(i, New ControlLibrary.CboItem(mds.Item(i).Name, mds.Item(i).Id))
            Next
        Catch ex As Exception
            ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 选择分组字段
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grd_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellContentClick
        ' Makes the group tick exclusive: when the clicked row's pending group value is ticked,
        ' every other row's is cleared. The edited value is read because the click fires before
        ' the checkbox commits; it runs for a click in any column.
        If CBool(grd.EditedFormattedValue(e.RowIndex, GridColumn.Grp)) Then
            For i As Integer = 0 To grd.RowCount - 1
                If e.RowIndex <> i Then
                    grd.Text(i, GridColumn.Grp) = CStr(False)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Clearing the tree button removes both the tree and its field from the row.
    ''' </summary>
    Private Sub grd_popClear(ByVal row As Integer, ByVal col As Integer) Handles grd.popClear
        grd.Text(row, GridColumn.TreeId) = 0
        grd.Text(row, GridColumn.TreeFldId) = 0
        grd.Text(row, GridColumn.TreeName) = ""
        grd.Text(row, GridColumn.TreeFldName) = ""
    End Sub

    ''' <summary>
    ''' Opens the tree picker with the row's current tree and field ids; blank cells count as 0.
    ''' </summary>
    Private Sub grd_popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles grd.popup
        Dim strTreeId As Integer
        Dim strTreeName As String = ""
        Dim strTreeFldName As String = ""
        Dim strTreeFldId As Integer
        strTreeId = IIf(grd.Text(e.RowIndex, GridColumn.TreeId) = "", 0, grd.Text(e.RowIndex, GridColumn.TreeId))
        strTreeFldId = IIf(grd.Text(e.RowIndex, GridColumn.TreeFldId) = "", 0, grd.Text(e.RowIndex, GridColumn.TreeFldId))

        ' On success, the chosen tree is written to this row and cleared from every other row, so
        ' at most one row carries a tree, as ValidCtrl requires in relation-class mode.
        If SelectionDialogs.SelectTree(strTreeId, strTreeFldId, strTreeName, strTreeFldName) Then
            grd.Text(e.RowIndex, GridColumn.TreeId) = strTreeId
            grd.Text(e.RowIndex, GridColumn.TreeFldId) = strTreeFldId
            grd.Text(e.RowIndex, GridColumn.TreeName) = strTreeName
            grd.Text(e.RowIndex, GridColumn.TreeFldName) = strTreeFldName

            For i As Integer = 0 To grd.RowCount - 1
                If i <> e.RowIndex Then
                    grd.Text(i, GridColumn.TreeId) = 0
                    grd.Text(i, GridColumn.TreeFldId) = 0
                    grd.Text(i, GridColumn.TreeName) = ""
                    grd.Text(i, GridColumn.TreeFldName) = ""
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' 当用户选择了一个字段后，看该字段是否支持合计统计
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub grd_SelectedIndexChanged(ByVal row As Integer, ByVal col As Integer, ByVal selKey As Object, ByVal selText As String) Handles grd.SelectedIndexChanged
        ' Only the field column matters: its text becomes the display name, and totals are allowed
        ' only for FixedNumber fields; any other type forces the total cell to False and
        ' read-only.
        If col <> GridColumn.FldName Then Exit Sub
        grd.Text(row, GridColumn.DisplayName) = selText
        Dim _fld As ESDBField = Fds.Item(selText)
        ' A name not found in Fds leaves the total cell as it was.
        If _fld Is Nothing Then Exit Sub
        If _fld.BaseType <> CESEnum_BaseType.FixedNumber Then
            grd.Text(row, GridColumn.DispTotal) = CStr(False)
            grd.CellReadonly(row, GridColumn.DispTotal) = True
        Else
            grd.CellReadonly(row, GridColumn.DispTotal) = False
        End If
    End Sub

    ''' <summary>
    ''' Entering a cell can change the current row, so the Up and Down buttons are rechecked.
    ''' </summary>
    Private Sub grd_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellEnter
        SetButtonState()
    End Sub

    ''' <summary>
    ''' 如果用户选择了固定取值，则 使用默认值替换数据中的空值不可见
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub optDs_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDs1.CheckedChanged
        ' The null option is shown only while optDs1 is checked.
        chkUseIsNull.Visible = optDs1.Checked
    End Sub

    ''' <summary>
    ''' 切换到不同分类时，调整表格的列
    ''' </summary>
    ''' <param name="iStyle"></param>
    ''' <remarks></remarks>
    Private Sub SwitchGridClass(ByVal iStyle As Integer)
        ' Hides the group and tree columns, then shows the group column for style 1 or the two
        ' tree columns for style 2; other styles leave all hidden. Cell values are kept, only
        ' visibility changes. Does nothing before InitGrid has created columns.
        If grd.Columns.Count = 0 Then Exit Sub
        grd.Columns(grd.ColumnIndex(GridColumn.Grp)).Visible = False
        grd.Columns(grd.ColumnIndex(GridColumn.Grp)).Width = 0
        grd.Columns(grd.ColumnIndex(GridColumn.TreeName)).Visible = False
        grd.Columns(grd.ColumnIndex(GridColumn.TreeName)).Width = 0
        grd.Columns(grd.ColumnIndex(GridColumn.TreeFldName)).Visible = False
        grd.Columns(grd.ColumnIndex(GridColumn.TreeFldName)).Width = 0

        If iStyle = 1 Then
            grd.Columns(grd.ColumnIndex(GridColumn.Grp)).Visible = True
            grd.Columns(grd.ColumnIndex(GridColumn.Grp)).Width = 60
        ElseIf iStyle = 2 Then
            grd.Columns(grd.ColumnIndex(GridColumn.TreeName)).Visible = True
            grd.Columns(grd.ColumnIndex(GridColumn.TreeName)).Width = 80
            grd.Columns(grd.ColumnIndex(GridColumn.TreeFldName)).Visible = True
            grd.Columns(grd.ColumnIndex(GridColumn.TreeFldName)).Width = 80
        End If
    End Sub

    ''' <summary>
    ''' 显示并反馈用户的选择
    ''' </summary>
    ''' <param name="name"></param>
    ''' <param name="classId"></param>
    ''' <param name="addNew"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowAndReturn(ByRef name As String _
                        , ByVal classId As Integer _
                        , Optional ByRef addNew As Boolean = False) As System.Windows.Forms.DialogResult

        ' Both values must be set before ShowDialog, because the load handler reads strName.
        Me.strName = name
        '得到分类ID，再得到其完整路径
        Me.classId = classId
        ' Class 0 means no class; otherwise the full class path is shown.
        If Me.classId <> 0 Then
            Dim _classR As New ESStdClassRepo
            Dim _class As New ESStdClassItem
            _classR.Connect(SessionContext.ConnState, "", "")
            _class = _classR.GetOne(Me.classId)
            Me.strClassName = _class.FullName
        Else
            Me.strClassName = ""
        End If

        StdClassTextBox.Text = Me.strClassName

        Me.ShowDialog()

        ShowAndReturn = Me.DialogResult
        ' The caller's name changes only on OK, while addNew is always passed back.
        If ShowAndReturn = System.Windows.Forms.DialogResult.OK Then
            name = Me.strName
        End If
        addNew = Me.addNew
    End Function

    ''' <summary>
    ''' Each grouping mode option reshapes the grid columns to match.
    ''' </summary>
    Private Sub optShowClass1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShowClass1.Click
        SwitchGridClass(1)
    End Sub

    Private Sub optShowClass0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShowClass0.CheckedChanged
        SwitchGridClass(0)
    End Sub

    Private Sub optShowClass2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optShowClass2.CheckedChanged
        SwitchGridClass(2)
    End Sub

    ''' <summary>
    ''' 构造函数
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' On success the text box shows strClassName as it stands after the dialog call.
    ''' </summary>
    Private Sub btnSelectClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectClassButton.Click
        Dim doAddNew As Boolean = False

        If CMControl.ShowSelectStdDialog(CESEnum_StdType.ListStd, classId, strClassName, "", True, doAddNew) Then
            StdClassTextBox.Text = strClassName
        End If

        ' addNew is never reset here, so one add in the dialog marks the whole session.
        If doAddNew Then
            addNew = True
        End If
    End Sub

    ''' <summary>
    ''' 批量添加列表字段
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBatchAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchAddButton.Click
        ' Without loaded fields there is nothing to offer.
        If Fds.Count = 0 Then
            Exit Sub
        End If

        ' Field ids as text map to field names; the picker shows these and returns chosen ids.
        Dim vDicField As New Dictionary(Of String, String)
        For i As Integer = 0 To Fds.Count - 1
            vDicField.Add(CStr(Fds.Item(i).Id), Fds.Item(i).Name)
        Next

        Dim frm As New frmPub_ComboToGrid
        ' The handler pre-ticks fields already in the grid.
        AddHandler frm.AfterGridLoad, AddressOf frmPub_ComboToGrid_AfterGridLoadEventHandler

        'outParam - 结果集.用逗号分隔.比如 1,2,3,5
        Dim outParam As String = ""
        If frm.ShowAndReturn(DpiScaler.LocalizeText("R53963", "批量添加"), "", vDicField, outParam, True) = Windows.Forms.DialogResult.OK Then
            If String.IsNullOrEmpty(outParam) Then
                Exit Sub
            End If
            Dim arrItem() As String = outParam.Split(","c)

            '增加Grid的行数
            Dim intCurCnt As Integer = grd.RowCount
            ' Finds trailing rows with no field so new items overwrite them. Example: rows A, B,
            ' blank, blank give intCurCnt 2; choosing three fields sets RowCount to 5 and fills
            ' rows 2 to 4.
            For i As Integer = grd.RowCount - 1 To 0 Step -1
                If Not String.IsNullOrEmpty(grd.Text(i, GridColumn.FldName)) Then
                    Exit For
                End If
                intCurCnt = i
            Next
            grd.RowCount = intCurCnt + arrItem.Length

            Dim intGridRowConut As Integer = grd.RowCount - 1
            '选择的数据项计数器
            Dim cnt As Integer = 0

            For i As Integer = intCurCnt To intGridRowConut
                With grd
                    .SetRow(i, False, 0, 0, False, False, "", False, "", "", "", "")
                    ' Each chosen id fills the field cell and its name the display cell, then goes
                    ' through the same handler as a manual pick to set the total cell.
                    .Rows(i).Cells(.ColumnIndex(GridColumn.FldName)).Value = CInt(arrItem(cnt))
                    .Rows(i).Cells(.ColumnIndex(GridColumn.DisplayName)).Value = vDicField(arrItem(cnt))

                    grd_SelectedIndexChanged(i, GridColumn.FldName, CInt(arrItem(cnt)), vDicField(arrItem(cnt)))
                End With

                '计数器增加
                cnt = cnt + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Collects the grid's field ids into a comma list and ticks each picker row whose column 1
    ''' text is in that list.
    ''' </summary>
    Private Sub frmPub_ComboToGrid_AfterGridLoadEventHandler(ByVal grid As ControlLibrary.MyGrid)
        '获取已经存在的列表头字段对应的ID
        Dim strFldList As String = ""
        For i As Integer = 0 To grd.RowCount - 1
            PubFunc.AppItemToList(grd.Text(i, GridColumn.FldName), strFldList, ",", False)
        Next

        '对比ID，选中已经存在的列表头字段
        For i As Integer = 0 To grid.RowCount - 1
            If PubFunc.ItemExists(grid.Text(i, 1), strFldList, ",") Then
                grid.Checked(i) = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' The page size is editable only while paging is on.
    ''' </summary>
    Private Sub chkByPage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkByPage.CheckedChanged
        txtPageSize.Enabled = chkByPage.Checked
    End Sub

    ''' <summary>
    ''' Allows digit keys while the trimmed text is under four characters; Backspace is always
    ''' allowed. Other keys become ChrW(0) and are dropped, so "1234" rejects a fifth digit.
    ''' </summary>
    Private Sub txtPageSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPageSize.KeyPress
        If Not (IsNumeric(ChrW(AscW(e.KeyChar))) AndAlso Trim(txtPageSize.Text).Length < 4) Then
            If e.KeyChar <> ChrW(8) Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hover pictures need thumbnails in the grid; turning thumbnails off also unticks hover.
    ''' </summary>
    Private Sub chkThumbShowInGrid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThumbInGridCheck.CheckedChanged
        HoverShowPicCheck.Enabled = ThumbInGridCheck.Checked
        If Not HoverShowPicCheck.Enabled Then HoverShowPicCheck.Checked = False
    End Sub
End Class
End Namespace
