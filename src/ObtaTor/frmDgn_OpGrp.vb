' Modal dialog for maintaining the operation groups that belong to the id passed to ShowAndReturn.
' Each group has a name, an ordered selection of rules and a six-character flag string driven by
' checkboxes. On load it fetches the groups and all rules for that id through repositories, lists
' the groups, and shows the first group's rules. SetGroupEnable switches between list mode
' (Add/Edit/Delete) and edit mode (every rule listed with a checkbox, rows reorderable), and the
' rest of the form reads the mode back from MainSplit.Panel1Collapsed. Save copies the screen into
' currMod, persists it and reloads everything, while Cancel only reloads.
Option Compare Text

Imports ESCore3_x64.EsCore
Imports ControlLibrary
Imports ControlLibrary.OcxPublicFunc
Imports ESCore3_x64.EsModel
Imports ESCore3_x64.EsDataAgent
Imports ESCore3_x64.EsData

Namespace ObtaTor
Public Class frmDgn_OpGrp
    Inherits BaseDialogForm

    ''' <summary>
    ''' Scopes both repository queries and is stamped onto new groups, so ShowAndReturn must set it
    ''' before the dialog loads.
    ''' </summary>
    Private rtId As String = ""
    Private rtName As String = ""

    ''' <summary>
    ''' Stores the ids before ShowDialog because the Load handler runs inside ShowDialog and
    ''' immediately queries with rtId.
    ''' </summary>
    Public Overloads Function ShowAndReturn(rtId As String, rtName As String) As DialogResult
        Me.rtId = rtId
        Me.rtName = rtName
        Return Me.ShowDialog()
    End Function

    Private Sub frmDgn_OpGrp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkLock.Visible = False
        chkUnlock.Visible = False

        ' Columns must exist before LoadData fills rows, and list mode is set first so the first
        ' group is shown read-only.
        GridInit()
        SetGroupEnable(False)
        LoadData()
    End Sub

    Private Sub GridInit()
        ' 初始化操作组列表
        grd.ClearCols()
        With grd
            .AddCol(LocalizeText("R86304", "操作组名称"), 200, MyGrid.CESEnum_GridColEditStyle.READ_ONLY, MyGrid.CESEnum_GridColDataType.TEXT, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("id", 0, MyGrid.CESEnum_GridColEditStyle.READ_ONLY, MyGrid.CESEnum_GridColDataType.TEXT, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With

        ' 初始化表间公式
        grdRule.ClearCols()
        With grdRule
            .AddCol(LocalizeText("R35086", "公式名称"), 300, MyGrid.CESEnum_GridColEditStyle.READ_ONLY, MyGrid.CESEnum_GridColDataType.TEXT, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(LocalizeText("R36324", "公式类别"), 200, MyGrid.CESEnum_GridColEditStyle.READ_ONLY, MyGrid.CESEnum_GridColDataType.TEXT, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ruleId", 0, MyGrid.CESEnum_GridColEditStyle.READ_ONLY, MyGrid.CESEnum_GridColDataType.TEXT, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ruleType", 0, MyGrid.CESEnum_GridColEditStyle.READ_ONLY, MyGrid.CESEnum_GridColDataType.TEXT, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .ChkMultiSelect = True
        End With
    End Sub

    ''' <summary>
    ''' Rules are loaded before the grid is filled because filling the grid selects row 0, and
    ''' SetEditInfo looks rule names up in lRule.
    ''' </summary>
    Private Sub LoadData()
        LoadOpGroup()
        LoadRule()
        LoadGrdData()
        EnableGroupCtrls()
    End Sub

    Private Sub LoadGrdData()
        Dim i As Integer = 0
        grd.Rows.Clear()
        For Each opGrp As cTmpOpGroup In lOpGrp
            grd.Rows.Add()
            grd.SetRow(i, opGrp.OpGroupName, opGrp.OpGroupId)
            i += 1
        Next

        If grd.Rows.Count > 0 Then
            ' Calls the RowEnter handler by hand so the first group's rules appear without a
            ' click; only RowIndex 0 is read there.
            Grid_CurrentCellChanged(grd, New DataGridViewCellEventArgs(2, 0))
        Else
            ' With no groups the edit panel is cleared instead of keeping the previous group's
            ' data.
            SetEditInfo(Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Cached result of the last LoadOpGroup; SetEditInfo hands these same objects to currMod, so
    ''' unsaved edits change entries here until LoadData replaces the list.
    ''' </summary>
    Dim lOpGrp As List(Of cTmpOpGroup)
    Private Sub LoadOpGroup()
        Dim o As New cTmpOpGroupRepo
        o.Connect(ConnState, "", "")
        Dim f As New CESType_FilterRule
        f.rtIds = rtId
        ' A Nothing result means the repository call failed, and its error is raised for the
        ' caller's Catch to report.
        lOpGrp = o.GetAll(rtId, 0)
        If lOpGrp Is Nothing Then
            Err.Raise(o.ErrNumber, , o.ErrDescription)
        End If
    End Sub

    ''' <summary>
    ''' Every rule for rtId; the source of the names and type labels shown in grdRule and of the
    ''' unchecked rows offered in edit mode.
    ''' </summary>
    Dim lRule As cRules
    Private Sub LoadRule()
        Dim o As New cRuleBaseRepo
        o.Connect(ConnState, "", "")
        Dim f As New CESType_FilterRule
        f.rtIds = rtId
        lRule = o.GetAll(f)
        If lRule Is Nothing Then
            Err.Raise(o.ErrNumber, , o.ErrDescription)
        End If
    End Sub

    ''' <summary>
    ''' Fills grdRule in two passes: the group's own rules first, checked and in stored order, then
    ''' with showAll every other rule unchecked. Rows are preallocated and trimmed afterwards
    ''' because group rules missing from lRule are skipped. Example: lRule has 5 rules, the group
    ''' has 2 and one is not in lRule; without showAll RowCount starts at 2, one row is written and
    ''' one is removed, while with showAll it starts at 5, gets 1 checked plus 4 unchecked rows, and
    ''' nothing is trimmed.
    ''' </summary>
    Private Sub SetEditInfo(opGrp As cTmpOpGroup, Optional showAll As Boolean = False)
        If opGrp Is Nothing Then
            txtName.Text = ""
            grdRule.Rows.Clear()
            CheckrPropertyFromStr("")
            Return
        End If

        ' currMod is the object btnSave later overwrites, so whatever is displayed here becomes
        ' the save target.
        currMod = opGrp
        txtName.Text = opGrp.OpGroupName

        Dim i As Integer = 0
        grdRule.Rows.Clear()
        grdRule.RowCount = IIf(showAll, lRule.Count(), opGrp.Rules.Count)
        For Each rlGrp As cTmpOpGroupRule In opGrp.Rules
            Dim clsRule As cRuleBase = lRule.Find(Function(c) c.RuleId = rlGrp.RuleId)
            If clsRule Is Nothing Then
                Continue For
            End If
            ' GetRuleType throws on an unmapped type, which aborts the fill and reaches the
            ' caller's Catch.
            grdRule.SetRow(i, True, clsRule.RuleName, GetRuleType(clsRule.RuleType), clsRule.RuleId, CInt(clsRule.RuleType))
            i += 1
        Next
        If showAll Then
            For Each clsRule As cRuleBase In lRule
                Dim hasClr As Boolean = opGrp.Rules.Exists(Function(c) c.RuleId = clsRule.RuleId)
                If hasClr = False Then
                    grdRule.SetRow(i, False, clsRule.RuleName, GetRuleType(clsRule.RuleType), clsRule.RuleId, CInt(clsRule.RuleType))
                    i += 1
                End If
            Next
        End If

        Do While grdRule.RowCount > i
            grdRule.Rows.RemoveAt(grdRule.RowCount - 1)
        Loop

        CheckrPropertyFromStr(opGrp.FormOp)
    End Sub
    ''' <summary>
    ''' Positions 0, 1, 2, 4 and 5 of the flag string map to the checkboxes; position 3 has no
    ''' control here. The string needs at least six characters, and empty or Nothing falls back to
    ''' all zeros.
    ''' </summary>
    Private Sub CheckrPropertyFromStr(input As String)
        If String.IsNullOrEmpty(input) Then
            input = "000000"
        End If
        chkSave.Checked = input.Chars(0) = "1"
        chkTmpSave.Checked = input.Chars(1) = "1"
        chkPrint.Checked = input.Chars(2) = "1"

        chkLock.Checked = input.Chars(4) = "1"
        chkUnlock.Checked = input.Chars(5) = "1"
    End Sub

    ''' <summary>
    ''' Handles RowEnter. It looks the group up by comparing ids as text, and a group that is not
    ''' found clears the panel through SetEditInfo(Nothing).
    ''' </summary>
    Private Sub Grid_CurrentCellChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grd.RowEnter
        Try
            Dim curRow As String = grd.Text(e.RowIndex, 2)
            If String.IsNullOrEmpty(curRow) Then
                Return
            End If
            Dim opGrp As cTmpOpGroup = lOpGrp.Find(Function(c) c.OpGroupId.ToString = curRow)
            SetEditInfo(opGrp)
        Catch ex As Exception
            EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Collapsing Panel1 is the mode switch: EnableGroupCtrls reads it back, so the collapse must
    ''' happen before that call.
    ''' </summary>
    Private Sub SetGroupEnable(enable As Boolean)
        MainSplit.Panel1Collapsed = enable
        NameGroup.Enabled = enable
        ' The checkbox column is editable only in edit mode, so rule selection cannot change while
        ' a group is merely being viewed.
        grdRule.Columns(0).ReadOnly = Not enable
        OperationBox.Enabled = enable

        EnableGroupCtrls()
    End Sub


    Private Sub EnableGroupCtrls()
        ' The panel's collapsed state is the single source of mode: collapsed means a group is
        ' being added or edited.
        Dim editGrp As Boolean = MainSplit.Panel1Collapsed
        btnAdd.Visible = Not editGrp
        btnEdit.Visible = Not editGrp
        btnDel.Visible = Not editGrp
        btnSave.Visible = editGrp
        btnCancel.Visible = editGrp
        btnUp.Visible = editGrp
        btnDown.Visible = editGrp

        ' 修改按钮状态
        If editGrp Then
            EnableCmdRow()
            Return
        End If

        ' 新增、编辑、删除
        btnAdd.Enabled = True
        btnEdit.Enabled = False
        btnDel.Enabled = False
        ' Edit and Delete need a current group row, because both read its id from column 2.
        If grd.Rows.Count > 0 AndAlso grd.CurrentRowIndex >= 0 Then
            btnEdit.Enabled = True
            btnDel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Up is disabled on the first row and Down on the last. Example: with 3 rows and row 2
    ''' current, Up is on and Down is off.
    ''' </summary>
    Private Sub EnableCmdRow()
        With grdRule
            Dim intCurRow As Integer = .CurrentRowIndex
            If .RowCount <= 0 Then
                btnUp.Enabled = False
                btnDown.Enabled = False
                Return
            End If

            btnUp.Enabled = (intCurRow > 0)
            btnDown.Enabled = (intCurRow < .RowCount - 1)
        End With
    End Sub
    ''' <summary>
    ''' Group being shown or edited; set only in SetEditInfo.
    ''' </summary>
    Dim currMod As cTmpOpGroup
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Try
            SetGroupEnable(True)

            ' A fresh group has no rules and no flags, so with showAll every rule is listed
            ' unchecked and all checkboxes are cleared.
            SetEditInfo(New cTmpOpGroup With {
                        .RtId = rtId
                        }, True)
        Catch ex As Exception
            EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            ' currMod is changed before each validation, so an early return leaves the cached
            ' object modified until Cancel or Save reloads the list.
            currMod.OpGroupName = txtName.Text.Trim
            If String.IsNullOrEmpty(currMod.OpGroupName) Then
                EchoMsg(LocalizeText("R86316", "请输入操作组名称"))
                txtName.Focus()
                Return
            End If
            ' An OpGroupId of 0 marks a group that has not been saved yet; it gets creation
            ' stamps, while an existing group gets update stamps.
            If currMod.OpGroupId = 0 Then
                currMod.CreTime = Date.Now()
                currMod.CreUid = ConnState.loginInfo.userId
                currMod.CreUName = ConnState.loginInfo.userName
            Else
                currMod.UpdTime = Date.Now()
                currMod.UpdUid = ConnState.loginInfo.userId
                currMod.UpdUName = ConnState.loginInfo.userName
            End If

            ' Only position 3 of the old flags survives, because it has no checkbox. Example: old
            ' "101100" gives extr "1" and base "000100", and the checkboxes then set positions
            ' 0-2, 4 and 5.
            Dim extr As String = If(String.IsNullOrEmpty(currMod.FormOp), "0", CStr(currMod.FormOp.Chars(3)))
            currMod.FormOp = "000" & extr & "00"

            currMod.Rules = New cTmpOpGroupRules()
            ' OrdNo follows the current row order of checked rows starting at 1, so Up/Down
            ' reordering decides execution order.
            Dim j As Integer = 1
            For i As Integer = 0 To grdRule.RowCount - 1
                If (grdRule.Checked(i)) Then
                    currMod.Rules.Add(New cTmpOpGroupRule() With {.RuleId = grdRule.Text(i, 3), .RuleType = grdRule.Text(i, 4),
                        .OrdNo = j, .UpdTime = Now()})
                    j += 1
                End If
            Next
            ' At least one rule must be checked; the dialog stays in edit mode so the user can fix
            ' it.
            If currMod.Rules.Count() = 0 Then
                EchoMsg(LocalizeText("R86317", "请选择提数、回写公式"))
                Return
            End If

            Dim chrOp As Char() = currMod.FormOp.ToCharArray()
            chrOp(0) = IIf(chkSave.Checked, "1", "0")
            chrOp(1) = IIf(chkTmpSave.Checked, "1", "0")
            chrOp(2) = IIf(chkPrint.Checked, "1", "0")

            chrOp(4) = IIf(chkLock.Checked, "1", "0")
            chrOp(5) = IIf(chkUnlock.Checked, "1", "0")
            currMod.FormOp = New String(chrOp)

            Dim o As New cTmpOpGroupRepo
            o.Connect(ConnState, "", "")
            ' A duplicate name is checked through the repository before saving.
            If (o.CheckUnique(currMod) = False) Then
                EchoMsg(LocalizeText("R86318", "操作组名称已存在"))
                Return
            End If
            If o.Save(currMod) = False Then
                Err.Raise(o.ErrNumber, , o.ErrDescription)
                Return
            End If

            ' The reload refreshes lOpGrp from storage. SetGroupEnable(False) runs afterwards
            ' because the EnableGroupCtrls call inside LoadData still saw edit mode.
            LoadData()
            SetGroupEnable(False)
        Catch ex As Exception
            EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Try
            If grd.CurrentRowIndex = -1 Then Return
            ' Column 2 holds the group id; the text is converted to Integer for the lookup.
            Dim ogIdInGrd As Integer = grd.Text(grd.CurrentRowIndex, 2)
            Dim o As cTmpOpGroup = lOpGrp.Find(Function(c) c.OpGroupId = ogIdInGrd)
            If o Is Nothing Then
                Return
            End If

            SetGroupEnable(True)
            ' showAll lists every rule so the selection can be widened; the group's current rules
            ' come first, checked.
            SetEditInfo(o, True)
        Catch ex As Exception
            EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub btnDel_Click(sender As Object, e As EventArgs) Handles btnDel.Click
        Try
            If grd.CurrentRowIndex = -1 Then Return
            ' Column 1 holds the group name, used only in the confirmation prompt.
            Dim opName As String = grd.Text(grd.CurrentRowIndex, 1)

            If EchoMsg(GetErrMsg(LocalizeText("R86319", "是否要删除操作组 @ ?"), opName), QuestionStyle(), LocalizeText("14")) <> Windows.Forms.DialogResult.Yes Then
                Return
            End If

            Dim rtInGrd As Integer = grd.Text(grd.CurrentRowIndex, 2)

            Dim o As New cTmpOpGroupRepo
            o.Connect(ConnState, "", "")
            ' The group is deleted by id, and the list is reloaded only when this does not raise.
            If (o.Delete(rtInGrd) = False) Then
                Err.Raise(o.ErrNumber, , o.ErrDescription)
            End If

            LoadData()
        Catch ex As Exception
            EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            SetGroupEnable(False)
            ' Reloading discards any changes SetEditInfo's shared object picked up during editing
            ' and reselects the first group.
            LoadData()
        Catch ex As Exception
            EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        On Error GoTo L0
        ' Moving a row changes the OrdNo each checked rule gets on save; the button states are
        ' refreshed because the current row moved.
        grdRule.UpRow(-1)
        EnableCmdRow()
        Return
L0:
        ' Errors from the move are reported with the form caption as source instead of
        ' propagating.
        EchoError(Err().Number, Err().Description, Me.Text, True, 0)
    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        On Error GoTo L0

        grdRule.DownRow(-1)
        EnableCmdRow()
        Return
L0:
        EchoError(Err().Number, Err().Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Maps a numeric rule type to its display label. Codes with no case, for example 8 or 10,
    ''' throw instead of returning an empty label.
    ''' </summary>
    Private Function GetRuleType(ruleId As Integer) As String
        Dim strRuleId As String = ""
        Select Case ruleId
            Case 0
                strRuleId = LocalizeText("R36343", "提数")
            Case 1
                strRuleId = LocalizeText("R36345", "修改")
            Case 2
                strRuleId = LocalizeText("R36348", "新建报表")
            Case 3
                strRuleId = LocalizeText("R36346", "补充明细")
            Case 4
                strRuleId = LocalizeText("R36347", "删除明细")
            Case 5
                strRuleId = LocalizeText("R36350", "新建短信")
            Case 6
                strRuleId = LocalizeText("R36351", "新建邮件")
            Case 7
                strRuleId = LocalizeText("R36349", "删除表单")
            Case 11
                strRuleId = LocalizeText("R36354", "新建消息")
            Case 9
                strRuleId = "CADReader"
            Case 12
                strRuleId = LocalizeText("R36362", "新建word")
            Case 13
                strRuleId = LocalizeText("36376", "OpenApi 查询")
            Case 14
                strRuleId = LocalizeText("36377", "OpenApi 调用")
            Case 15
                strRuleId = LocalizeText("25228", "设置用户")
            Case 16
                strRuleId = LocalizeText("R86900", "存储过程/函数查询")
            Case 17
                strRuleId = LocalizeText("R86901", "执行存储过程/函数")
            Case Else
                Throw New Exception("Unknown type")
        End Select
        Return strRuleId
    End Function

    ''' <summary>
    ''' Keeps Up/Down availability in step with whichever rule row is current.
    ''' </summary>
    Private Sub grdRule_SelectionChanged(sender As Object, e As EventArgs) Handles grdRule.SelectionChanged
        EnableCmdRow()
    End Sub
End Class
End Namespace
