' Modal dialog that lists the template actions of one template id, grouped in a tree under "all",
' fields and shapes, and shows either a grid of the chosen group or a text description of one
' chosen action. ShowAndReturn stores the id, the action list and the sheet names before the form
' loads; Load then builds the tree and grid, fills them and sets the buttons. The field nodeName
' records the selected tree node, and GetSelectedAction, FilterToDetail and CheckCmds all branch
' on it. Option Compare Text makes comparisons such as nodeName = "root" case-insensitive.
Option Compare Text
Imports MetroFramework
Namespace ExcelUI
Public Class frmDgn_TmpActionAll
    Private rtId As String
    ''' <summary>
    ''' The caller's own list object, so deleting here also removes the action from the caller's
    ''' list. Tree leaf keys are indexes into this list.
    ''' </summary>
    Private actions As List(Of TmpAction)
    Private sheets As List(Of String)
    ''' <summary>
    ''' Operation groups for rtId, loaded on first use by GetOpGrpName and then reused.
    ''' </summary>
    Private opGrps As List(Of cTmpOpGroup)
    ''' <summary>
    ''' Inter-sheet rules for rtId, loaded on first use by GetRuleName and then reused.
    ''' </summary>
    Private rules As cRules
    ''' <summary>
    ''' Holds "root", "flds", "shapes", or the decimal index of an action in actions when a leaf is
    ''' selected.
    ''' </summary>
    Private nodeName As String
    ''' <summary>
    ''' The fields must be set before ShowDialog, because the Load handler reads actions and rtId.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal rtId As String, ByVal acts As List(Of TmpAction), ByVal sheets As List(Of String)) As DialogResult
        Me.rtId = rtId
        actions = acts
        Me.sheets = sheets
        Return ShowDialog()
    End Function
    ''' <summary>
    ''' Steps run in this order: the tree's fixed nodes and the grid columns must exist before they
    ''' are filled, and CheckCmds needs the grid rows to find a selection.
    ''' </summary>
    Private Sub frmDgn_TmpActionAll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitFormSize()
            FillObjectTree()
            FillActions(actions)
            CheckCmds()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Besides sizing, this creates the three fixed tree nodes and the four grid columns. Their
    ''' order (category, object, trigger, action type) must match the argument order of SetRow in
    ''' FillActions.
    ''' </summary>
    Private Sub InitFormSize()
        grd.Height = palDetail.Height
        grd.Dock = DockStyle.Fill
        lblDesc.Height = palDetail.Height
        lblDesc.Location = New Point(20, 20)
        Dim txt As New TextBox()
        lblDesc.Visible = False
        ' Starting at "root" makes the first selection lookup use the full, unfiltered grid.
        nodeName = "root"
        tv.AddNode("root", DpiScaler.LocalizeText("R70903", "全部"), "", "", "", False, False, False, Nothing, -1)
        tv.AddNode("flds", DpiScaler.LocalizeText("R70904", "字段"), "root", "", "", False, False, False, Nothing, -1)
        tv.AddNode("shapes", DpiScaler.LocalizeText("R70905", "形状"), "root", "", "", False, False, False, Nothing, -1)
        grd.AddCol(DpiScaler.LocalizeText("R70906", "类别"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grd.AddCol(DpiScaler.LocalizeText("R70907", "附加对象"), 160, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grd.AddCol(DpiScaler.LocalizeText("R70908", "触发时机"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        grd.AddCol(DpiScaler.LocalizeText("R70909", "动作类别"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
    End Sub
    ''' <summary>
    ''' Returns an empty string when the id is not among the template's rules.
    ''' </summary>
    Private Function GetRuleName(ByVal ruleId As String) As String
        If rules Is Nothing Then rules = TemplateService.GetUsrRule(rtId, "")
        If Not rules.ContainsKey(ruleId) Then Return String.Empty
        Return rules.Item(ruleId).RuleName
    End Function
    ''' <summary>
    ''' Returns an empty string when no group has this id.
    ''' </summary>
    Private Function GetOpGrpName(ByVal groupId As Integer) As String
        If opGrps Is Nothing Then opGrps = TemplateService.GetTmpOpGroup(rtId)
        Dim grp = opGrps.Find(Function(g) g.OpGroupId = groupId)
        If grp Is Nothing Then Return String.Empty
        Return grp.OpGroupName
    End Function
    ''' <summary>
    ''' Leaf keys are the action's position in actions at fill time; for example, the third action
    ''' gets key "2". Clearing first keeps a refill after a delete from adding duplicate leaves.
    ''' </summary>
    Private Sub FillObjectTree()
        Dim nFields = tv.GetNode("flds")
        Dim nShapes = tv.GetNode("shapes")
        nFields.Nodes.Clear()
        nShapes.Nodes.Clear()
        ' Every action that is not a Field is placed under shapes.
        For i = 0 To actions.Count - 1
            Dim act = actions(i)
            If act.ObjType = CESEnum_TmpActObjType.Field Then
                nFields.Nodes.Add(CStr(i), act.ObjName)
            Else
                nShapes.Nodes.Add(CStr(i), act.ObjName)
            End If
        Next
        tv.ExpandAll()
    End Sub
    ''' <summary>
    ''' acts may be a filtered query, so grid row i is the i-th matching action in list order;
    ''' GetSelectedAction rebuilds the same filter to map a row back to an action. Ends by switching
    ''' the panel from the detail label back to the grid.
    ''' </summary>
    Private Sub FillActions(ByVal acts As IEnumerable(Of TmpAction))
        grd.RowCount = acts.Count
        For i = 0 To acts.Count - 1
            Dim act = acts(i)
            grd.SetRow(i, GetObjType(act.ObjType), act.ObjName, GetTrigger(act.Trigger), GetActionType(act.Type))
        Next
        lblDesc.Visible = False
        palDetail.BorderStyle = BorderStyle.None
        grd.Visible = True
    End Sub
    ''' <summary>
    ''' Only the Click trigger has a caption; any other value shows as blank.
    ''' </summary>
    Private Function GetTrigger(ByVal trigger As CESEnum_TmpActTrigger) As String
        Dim dic As New Dictionary(Of CESEnum_TmpActObjType, String) From {
            {CESEnum_TmpActTrigger.Click, DpiScaler.LocalizeText("R70910", "点击")}
        }
        If dic.ContainsKey(trigger) Then Return dic(trigger)
        Return String.Empty
    End Function
    ''' <summary>
    ''' Object types other than Shape and Field show as blank.
    ''' </summary>
    Private Function GetObjType(ByVal objType As CESEnum_TmpActObjType) As String
        Dim dic As New Dictionary(Of CESEnum_TmpActObjType, String) From {
            {CESEnum_TmpActObjType.Shape, DpiScaler.LocalizeText("R70905", "形状")},
            {CESEnum_TmpActObjType.Field, DpiScaler.LocalizeText("R70904", "字段")}
        }
        If dic.ContainsKey(objType) Then Return dic(objType)
        Return String.Empty
    End Function
    ''' <summary>
    ''' Action types missing from this map show as blank.
    ''' </summary>
    Private Function GetActionType(ByVal type As CESEnum_TmpActType) As String
        Dim dic As New Dictionary(Of CESEnum_TmpActType, String) From {
            {CESEnum_TmpActType.JumpTo, DpiScaler.LocalizeText("R70911", "跳转")},
            {CESEnum_TmpActType.NewSheet, DpiScaler.LocalizeText("R70912", "新建表单")},
            {CESEnum_TmpActType.CloseSheet, DpiScaler.LocalizeText("R70913", "关闭表单")},
            {CESEnum_TmpActType.ExecIntersheetRule, DpiScaler.LocalizeText("R70914", "执行表间公式")},
            {CESEnum_TmpActType.Save, DpiScaler.LocalizeText("R70915", "保存")},
            {CESEnum_TmpActType.Print, DpiScaler.LocalizeText("R70916", "打印")},
            {CESEnum_TmpActType.OpGroup, DpiScaler.LocalizeText("R70917", "操作组")}
        }
        If dic.ContainsKey(type) Then Return dic(type)
        Return String.Empty
    End Function
    ''' <summary>
    ''' Removing an action shifts the indexes used as leaf keys, so a selected leaf is reset to
    ''' "root" and the tree is rebuilt before the view is redrawn.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDel.Click
        Try
            Dim act = GetSelectedAction()
            actions.Remove(act)
            If IsNumeric(nodeName) Then nodeName = "root"
            FillObjectTree()
            FilterToDetail()
            CheckCmds()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' A leaf in detail view maps directly by its index. At "root" the grid row is the list index.
    ''' At a group node the same filter as FillActions is reapplied, so with "flds" selected and row
    ''' 1 the second Field action is returned. ElementAtOrDefault gives Nothing when no row matches.
    ''' </summary>
    Private Function GetSelectedAction() As TmpAction
        Dim action As TmpAction
        If lblDesc.Visible Then
            action = actions(Integer.Parse(nodeName))
        Else
            If nodeName = "root" Then
                action = actions(grd.CurrentRowIndex)
            Else
                action = actions.Where(Function(a) a.ObjType = IIf(nodeName = "flds", CESEnum_TmpActObjType.Field, CESEnum_TmpActObjType.Shape)).ElementAtOrDefault(grd.CurrentRowIndex)
            End If
        End If
        Return action
    End Function

    ''' <summary>
    ''' The selected action object is handed to the single-action editor; on OK only the current
    ''' grid or detail view is redrawn, and the tree is not rebuilt.
    ''' </summary>
    Private Sub cmdUpd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpd.Click
        Try
            Dim act = GetSelectedAction()

            Using f As New frmDgn_TmpAction
                If f.ShowAndReturn(rtId, act, sheets) = DialogResult.OK Then
                    FilterToDetail()
                End If
            End Using
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub cmdCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancle.Click
        Try
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a multi-line description. The "description:" caption is left out for CloseSheet,
    ''' Print and Save. Targets are shown by kind: a cell or field name for jumps, a template name
    ''' for NewSheet, a rule name for inter-sheet rules, and a group name for OpGroup. Ends by
    ''' showing the label in place of the grid, with a border.
    ''' </summary>
    Private Sub ShowActionDetail(ByVal action As TmpAction)
        Dim s As New System.Text.StringBuilder
        s.Append(DpiScaler.LocalizeText("R70918", "工作表:")).Append(" ").AppendLine(action.SheetName)
        If action.ObjType = CESEnum_TmpActObjType.Field Then
            s.Append(DpiScaler.LocalizeText("R70919", "字段名:")).Append(" ").AppendLine(action.ObjName)
        Else
            s.Append(DpiScaler.LocalizeText("R70920", "形状:")).Append(" ").AppendLine(action.ObjName)
        End If

        s.Append(DpiScaler.LocalizeText("R70921", "触发时机:")).Append(" ").AppendLine(GetTrigger(action.Trigger))
        s.Append(DpiScaler.LocalizeText("R70922", "动作类别:")).Append(" ").AppendLine(GetActionType(action.Type))
        If Not ((action.Type = CESEnum_TmpActType.CloseSheet) Or (action.Type = CESEnum_TmpActType.Print) Or (action.Type = CESEnum_TmpActType.Save)) Then
            s.Append(DpiScaler.LocalizeText("R70923", "动作描述:")).Append(" ")
        End If

        If action.Type = CESEnum_TmpActType.JumpTo Then
            If action.JumpType = CESEnum_TmpActJumpType.FreezeCell Then
                s.Append(DpiScaler.LocalizeText("R70942", "跳转到固定单元格")).Append(" ").AppendLine(action.Target)
            ElseIf action.JumpType = CESEnum_TmpActJumpType.FreeField Then
                s.Append(DpiScaler.LocalizeText("R70943", "跳转到字段")).Append(" ").AppendLine(action.TargetFieldName)
            End If
        Else
            If action.Type = CESEnum_TmpActType.NewSheet Then
                s.AppendLine(DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R70925", "新建 @"), New Object() {TemplateService.GetTmpName(action.Target)}))
            ElseIf action.Type = CESEnum_TmpActType.ExecIntersheetRule Then
                s.AppendLine(GetRuleName(action.Target))
            ElseIf action.Type = CESEnum_TmpActType.OpGroup Then
                ' For OpGroup, Target must parse as an integer group id; otherwise Integer.Parse
                ' throws and the caller's handler reports the error.
                s.AppendLine(DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R70926", "执行操作组""@""中的所有操作"), New Object() {GetOpGrpName(Integer.Parse(action.Target))}))
            End If
        End If
        lblDesc.Text = s.ToString()
        grd.Visible = False
        lblDesc.Visible = True
        palDetail.BorderStyle = BorderStyle.FixedSingle
    End Sub

    ''' <summary>
    ''' The node name decides the view: the fixed nodes fill the grid and a numeric leaf shows that
    ''' action's detail. Buttons are rechecked because the selection has changed.
    ''' </summary>
    Private Sub tv_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Try
            nodeName = e.Node.Name
            If nodeName = "root" Then
                FillActions(actions)
            ElseIf nodeName = "flds" OrElse nodeName = "shapes" Then
                FillActions(actions.Where(Function(a) a.ObjType = IIf(nodeName = "flds", CESEnum_TmpActObjType.Field, CESEnum_TmpActObjType.Shape)))
            Else
                Dim action = actions(Integer.Parse(nodeName))
                ShowActionDetail(action)
            End If
            CheckCmds()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Redraws whichever view nodeName points to without a tree selection event, for use after
    ''' edits or deletions.
    ''' </summary>
    Private Sub FilterToDetail()
        If nodeName = "root" Then
            FillActions(actions)
        ElseIf nodeName = "flds" OrElse nodeName = "shapes" Then
            FillActions(actions.Where(Function(a) a.ObjType = IIf(nodeName = "flds", CESEnum_TmpActObjType.Field, CESEnum_TmpActObjType.Shape)))
        Else
            Dim action = actions(Integer.Parse(nodeName))
            ShowActionDetail(action)
        End If
    End Sub
    ''' <summary>
    ''' Both buttons are disabled when the list is empty or when the current view maps to no action.
    ''' </summary>
    Private Sub CheckCmds()
        If actions.Count = 0 Then
            cmdDel.Enabled = False
            cmdUpd.Enabled = False
            Return
        End If

        Dim act = GetSelectedAction()
        cmdDel.Enabled = Not act Is Nothing
        cmdUpd.Enabled = Not act Is Nothing
    End Sub
End Class
End Namespace
