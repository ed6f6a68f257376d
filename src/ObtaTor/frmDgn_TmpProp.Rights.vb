' Edits the rights and protection settings of a template and keeps them in the shared state
' `_template`, `_templateProps` and `_isDirty`. A tree handler keeps `txtFormat` and
' `_fieldDisplayNames` matched to the checked leaf nodes. The role, user, remove, header and copy
' handlers edit the rows of `GrdAuth`. Before the advanced dialog opens, `RebuildAcl` turns those
' rows back into `_template.Acl` through `ReadAclRow`, so the dialog sees any unsaved grid edits.
' The checkbox and radio handlers copy each control state into a template property and enable or
' clear the controls that depend on it. `Option Compare Text` makes plain `=` string tests ignore
' case, including the "True" tests on grid cells.
Option Compare Text

Namespace ObtaTor
Partial Public Class frmDgn_TmpProp
    Inherits BaseDialogForm

    ''' <summary>
    ''' Keeps txtFormat as a comma-separated list of "&lt;Parent.Child&gt;" entries for
    ''' the checked leaf nodes. It also keeps _fieldDisplayNames in step, keyed by node name.
    ''' </summary>
    Private Sub UpdateSelectedNodes(ByVal treeNode As System.Windows.Forms.TreeNode) Handles tvDigestitem.NodeCheckChanged
        ''根据选中情况，把部门名-部门Id加入/加出txtFormat
        Dim i As Integer
        Dim tmpParent As TreeNode
        Dim sItemText As String
        Dim tmptxtAuthUser As String
        Dim sOldtxtAuthUser As String

        ' `tmptxtAuthUser` gathers only the entries added in this call, each with a leading comma.
        ' For example, checking leaf "Qty" under "Order" gives ",<Order.Qty>".
        tmptxtAuthUser = ""
        sOldtxtAuthUser = txtFormat.Text

        If treeNode.Checked Then
            ''加入txtFormat
            If (treeNode.Nodes.Count = 0) Then
                ''没有下级
                If (treeNode.Parent Is Nothing) Then Exit Sub

                ' A checked leaf with no parent returns early, so it changes neither the text nor
                ' the name map. The map stores the "Parent.Child" text under the node's Name, and
                ' a name already present keeps its first value.
                sItemText = treeNode.Parent.Text & "." & treeNode.Text
                tmptxtAuthUser = tmptxtAuthUser & "," & "<" & sItemText & ">"
                If (False = Me._fieldDisplayNames.ContainsKey(treeNode.Name)) Then
                    '加入到_fieldDisplayNames
                    Me._fieldDisplayNames.Add(treeNode.Name, sItemText)
                End If
            Else
                ''具有下级
                Dim tmpNode As System.Windows.Forms.TreeNode
                ' Checking a parent checks each of its unchecked children and adds an entry for
                ' each one. Children that were already checked are skipped, so their entries are
                ' not added again.
                For i = 0 To treeNode.Nodes.Count - 1
                    tmpNode = treeNode.Nodes(i)
                    If (tmpNode.Checked = False) Then
                        tmpNode.Checked = True
                        sItemText = tmpNode.Parent.Text & "." & tmpNode.Text
                        tmptxtAuthUser = tmptxtAuthUser & "," & "<" & sItemText & ">"
                        If (False = Me._fieldDisplayNames.ContainsKey(tmpNode.Name)) Then
                            '加入到_fieldDisplayNames
                            Me._fieldDisplayNames.Add(tmpNode.Name, sItemText)
                        End If
                    End If
                Next
            End If
            ' When the field was empty, `Mid(...,2)` drops the first comma. For example,
            ' ",<A.B>,<A.C>" becomes "<A.B>,<A.C>". If nothing new was collected, the field stays
            ' empty.
            If (sOldtxtAuthUser = "") Then
                Me.txtFormat.Text = IIf(tmptxtAuthUser = "", "", Mid(tmptxtAuthUser, 2))
            Else
                ' When the field already has text, the new entries are appended with their leading
                ' comma intact, which acts as the separator. They are skipped if
                ' `PubFunc.ItemExists` finds them in the old text. For a parent, the whole joined
                ' string of new entries is tested as one item.
                If Not PubFunc.ItemExists(Mid(tmptxtAuthUser, 2), sOldtxtAuthUser, "") Then
                    Me.txtFormat.Text = Me.txtFormat.Text & tmptxtAuthUser
                End If
            End If
        Else
            ''从txtFormat中去除
            Dim iPos As Integer
            Dim sFindText As String

            ' An empty field returns before `_fieldDisplayNames` is touched, so any map entries
            ' for this node stay in place.
            If (Len(sOldtxtAuthUser) = 0) Then Exit Sub

            If (treeNode.Nodes.Count = 0) Then
                ''没有下级
                If (treeNode.Parent Is Nothing) Then Exit Sub
                sFindText = "<" & treeNode.Parent.Text & "." & treeNode.Text & ">"

                If (True = Me._fieldDisplayNames.ContainsKey(treeNode.Name)) Then
                    Me._fieldDisplayNames.Remove(treeNode.Name)
                End If

                ' Removal runs three passes in a fixed order: the entry with a leading comma, then
                ' with a trailing comma, then on its own. This order keeps the separators right.
                ' Removing <A.C> from "<A.B>,<A.C>" matches the first pass and leaves "<A.B>".
                ' Removing <A.B> skips to the second pass and leaves "<A.C>". A lone entry is
                ' removed only by the third pass.
                iPos = InStr(sOldtxtAuthUser, "," & sFindText, CompareMethod.Text)
                If (iPos > 0) Then
                    ' With a count of -1, `Replace` removes every occurrence, and
                    ' `CompareMethod.Text` makes the match ignore case.
                    sOldtxtAuthUser = Replace(sOldtxtAuthUser, "," & sFindText, "", 1, -1, CompareMethod.Text)
                End If
                iPos = InStr(sOldtxtAuthUser, sFindText & ",", CompareMethod.Text)
                If (iPos > 0) Then
                    sOldtxtAuthUser = Replace(sOldtxtAuthUser, sFindText & ",", "", 1, -1, CompareMethod.Text)
                End If
                iPos = InStr(sOldtxtAuthUser, sFindText, CompareMethod.Text)
                If (iPos > 0) Then
                    sOldtxtAuthUser = Replace(sOldtxtAuthUser, sFindText, "", 1, -1, CompareMethod.Text)
                End If
            Else
                ''具有下级
                Dim tmpNode As System.Windows.Forms.TreeNode
                ' Unchecking a parent unchecks only the children that are still checked. Each of
                ' those children goes through the same map removal and three-pass text removal as
                ' a single leaf.
                For i = 0 To treeNode.Nodes.Count - 1
                    tmpNode = treeNode.Nodes(i)
                    If (tmpNode.Checked = True) Then
                        tmpNode.Checked = False
                        sFindText = "<" & tmpNode.Parent.Text & "." & tmpNode.Text & ">"

                        If (True = Me._fieldDisplayNames.ContainsKey(tmpNode.Name)) Then
                            Me._fieldDisplayNames.Remove(tmpNode.Name)
                        End If

                        iPos = InStr(sOldtxtAuthUser, "," & sFindText, CompareMethod.Text)
                        If (iPos > 0) Then
                            sOldtxtAuthUser = Replace(sOldtxtAuthUser, "," & sFindText, "", 1, -1, CompareMethod.Text)
                        End If

                        iPos = InStr(sOldtxtAuthUser, sFindText & ",", CompareMethod.Text)
                        If (iPos > 0) Then
                            sOldtxtAuthUser = Replace(sOldtxtAuthUser, sFindText & ",", "", 1, -1, CompareMethod.Text)
                        End If

                        iPos = InStr(sOldtxtAuthUser, sFindText, CompareMethod.Text)
                        If (iPos > 0) Then
                            sOldtxtAuthUser = Replace(sOldtxtAuthUser, sFindText, "", 1, -1, CompareMethod.Text)
                        End If
                    End If
                Next
            End If
            ' The edited copy is written back to `txtFormat` once, after all removals are done.
            Me.txtFormat.Text = sOldtxtAuthUser
        End If
    End Sub
    ''追加角色
    Private Sub OnAddRoleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRole.Click
        Dim sExistsList As String
        Dim sNewList As String = ""
        Dim us As UserSimples = Nothing

        ' The ids passed as already present are only the role rows of the grid that
        ' `TemplateService.CanReadAllData` reports true for. They are not every row in the grid.
        sExistsList = Me.CollectRowIds

        ' When the selection is confirmed, `sNewList` holds comma-separated role ids and `us`
        ' supplies their names. Type 0 marks the rows as role rows.
        If (SelectionDialogs.SelectRole(sNewList, us, sExistsList)) Then
            Me._isDirty = True
            Me.AddAuthRows(sNewList, us, 0)

        End If
    End Sub

    '''登记至Grid
    Private Sub AddAuthRows(ByVal selById As String, ByVal us As UserSimples, ByVal iType As Integer)
        ' An empty id list adds nothing. Otherwise `Split` on "," yields one id for each row to
        ' add.
        If (selById = "") Then Exit Sub
        Dim tmpAcis() As String
        Dim i As Integer

        tmpAcis = Split(selById, ",")

        Dim iRowN As Integer
        Dim bnewR As Boolean

        For i = 0 To UBound(tmpAcis)
            '就是说只加入新行
            bnewR = True
            ' The duplicate check runs only for user rows (type 1). It matches the `RoleId` column
            ' and the `AuthType` column, since `ReadAclRow` reads a user row's id from that same
            ' column. Role ids are added without this check.
            If (iType = 1) Then
                ''iAuthBy=0才是角色
                For iRowN = 0 To GrdAuth.Rows.Count - 1
                    ''检测
                    If (CStr(Me.GrdAuth.Text(iRowN, AuthColumn.RoleId)) = tmpAcis(i)) _
                        And (CDbl(Me.GrdAuth.Text(iRowN, AuthColumn.AuthType)) = iType) _
                        Then
                        bnewR = False
                        Exit For
                    End If
                Next
            End If
            Dim aci As AclEntry
            Dim iR As Integer
            If (bnewR) Then
                '无aciid
                iR = Me.GrdAuth.Rows.Count
                aci = New AclEntry
                ' A new entry gets create, update, delete, read, delete-details, process-watch and
                ' related-document rights, with read scope `tmpRead_AllDataAdminBy`. Print,
                ' export, export-list, save-local and batch update start off. For type 0 the role
                ' id and name are set; for any other type the user id and name are set, and the
                ' other pair is left as 0 and "".
                With aci
                    .RoleId = IIf(iType = 0, tmpAcis(i), 0)
                    .RoleName = IIf(iType = 0, us.GetName(tmpAcis(i), iType), "")
                    .C = True
                    .U = True
                    .D = True
                    .R = True
                    .DeleteDetails = True
                    .CanWatchWfProc = True
                    .RelaDoc = True
                    .AdvRead.ReadScope = CESEnum_TmpReadScope.tmpRead_AllDataAdminBy
                    .Prt = False
                    .Export = False
                    .ExportList = False
                    .SaveLocal = False
                    .AuthBy = iType
                    .UserId = IIf(iType <> 0, tmpAcis(i), 0)
                    .UserName = IIf(iType <> 0, us.GetName(tmpAcis(i), iType), "")
                    .BatchUpd = False
                End With
                AddAclRow(iR, aci)
            End If
        Next
    End Sub

    ''获取查阅全部数据的用户
    Private Function CollectRowIds() As String
        ' An empty grid returns "" at once.
        If (GrdAuth.Rows.Count = 0) Then
            CollectRowIds = ""
            Exit Function
        End If

        Dim i As Integer
        Dim sList As String = ""
        For i = 0 To GrdAuth.Rows.Count - 1
            ' Only rows with `AuthType` 0 (roles) are considered. `PubFunc.AppItemToList` joins
            ' the matching ids with ",", giving for example "3,7".
            If CDbl(GrdAuth.Text(i, AuthColumn.AuthType)) = 0 Then
                If TemplateService.CanReadAllData(CInt(GrdAuth.Text(i, AuthColumn.RoleId))) Then
                    PubFunc.AppItemToList(GrdAuth.Text(i, AuthColumn.RoleId), sList, ",", False)
                End If
            End If
        Next
        CollectRowIds = sList
    End Function
    ''追加人员
    Private Sub OnAddUserClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        Dim sExistGl As Boolean
        Dim iGlUserId As Integer
        Dim iAdminUserId As Integer

        Dim sExistsList As String = ""
        Dim us As UserSimples = Nothing

        iAdminUserId = 0
        ''获取管理员roleid
        Dim oTr As cTmpRepo = New cTmpRepo
        ' The repository is connected only to read the global setting. `GetGlobalSafe` fills
        ' `iGlUserId` and `sExistGl`.
        oTr.Connect(SessionContext.ConnState, "", "")
        oTr.GetGlobalSafe(iGlUserId, sExistGl)
        ' When the flag is set, the logged-in user's id is passed to the picker as the admin id.
        ' Otherwise 0 is passed.
        If (sExistGl = True) Then iAdminUserId = SessionContext.ConnState.loginInfo.userId    ''管理员帐号

        Dim sCurMngr As String
        ' A global user id of -1 becomes an empty string. Any other id is turned into its string
        ' form for the picker.
        If iGlUserId = -1 Then
            sCurMngr = ""
        Else
            sCurMngr = iGlUserId
        End If

        ' `sExistsList` starts empty here and comes back holding the chosen user ids, which are
        ' then added as type 1 rows.
        If (SelectionDialogs.SelectUser(sExistsList, us, sCurMngr, iAdminUserId, "", True)) Then
            Me._isDirty = True
            Me.AddAuthRows(sExistsList, us, 1)
        End If
    End Sub
    ''屏蔽模板
    Private Sub OnRemoveRowClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelItem.Click
        ' Only the current row is removed. With no current row, nothing changes and the dirty flag
        ' stays as it was.
        If (Me.GrdAuth.CurrentRow Is Nothing) Then Exit Sub
        Me.GrdAuth.Rows.Remove(Me.GrdAuth.CurrentRow)
        Me._isDirty = True
    End Sub

    Private Sub OnCellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrdAuth.CellEndEdit
        Me._isDirty = True
    End Sub

    ''全体内容编辑
    Private Sub OnHeaderCheckChanged(ByVal sender As Object, ByVal e As ControlLibrary.DataGridViewCheckBoxHeaderEventArgs) Handles GrdAuth.CheckBoxHeaderClicked
        ''整列处理
        Dim i As Integer
        ' The header's new state is passed to every row. Only the Fill and Read columns have
        ' dependent columns, so a header click on any other column changes nothing through this
        ' call.
        For i = 0 To Me.GrdAuth.RowCount - 1
            Me.SetRowCheckState(i, e.ColumnIndex, e.CheckState)
        Next i
        Me._isDirty = True
    End Sub

    Private Sub SetRowCheckState(ByVal iR As Integer, ByVal iC As Integer, ByVal tmpState As Object)
        ' Setting the Fill column also sets Create, Update, Delete and SaveLocal to the same
        ' state. Setting the Read column also sets Export and ExportList.
        If (iC = AuthColumn.Fill) Then
            Me.GrdAuth.Text(iR, AuthColumn.Create) = tmpState
            Me.GrdAuth.Text(iR, AuthColumn.Update) = tmpState
            Me.GrdAuth.Text(iR, AuthColumn.Delete) = tmpState
            Me.GrdAuth.Text(iR, AuthColumn.SaveLocal) = tmpState
        End If
        If (iC = AuthColumn.Read) Then
            Me.GrdAuth.Text(iR, AuthColumn.Export) = tmpState
            Me.GrdAuth.Text(iR, AuthColumn.ExportList) = tmpState
        End If
    End Sub

    Private Sub OnCopyFromClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCpyAuth.Click
        ''授权同样美格式
        Dim tmpSeltmps As TemplateList
        tmpSeltmps = New TemplateList
        ' Auth admins, and users listed in `DesignAllUserIds`, may copy from the list given by
        ' `GetTmpsByFillScope(False, 0)`. Everyone else gets the list scoped to their own login
        ' id.
        If SessionContext.User.IsAuthAdmin OrElse PubFunc.ItemExists(CStr(SessionContext.User.Id), SessionContext.AclRule.DesignAllUserIds, ",") Then
            tmpSeltmps = TemplateService.GetTmpsByFillScope(False, 0)
        Else
            tmpSeltmps = TemplateService.GetTmpsByFillScope(SessionContext.ConnState.loginInfo.userId, True, False, False, False, False, False)
        End If
        ' The current template is removed from the list so it cannot be picked as its own source.
        ' If nothing is left, a message is shown and the handler stops.
        tmpSeltmps.Remove(Me._currentTemplateId)
        If (tmpSeltmps.Count = 0) Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(CStr(52966)))
            Exit Sub
        End If

        ' The user's most recent fill template is passed in as the preselection. The new choice is
        ' then saved back to that recent list.
        Dim tmpLastFillT As String = SessionContext.Esm.GetURecent(SessionContext.ConnState.loginInfo.userId, Enum_URecType.E_RT_TmpCurFill)
        Dim ifillTmpId As String = ""
        Dim iTmpName As String = ""
        If (CMControl.ShowForm_SelectTmpToFill(tmpSeltmps, tmpLastFillT, ifillTmpId, iTmpName, False) = True) Then
            SessionContext.Esm.SaveURecent(SessionContext.ConnState.loginInfo.userId, Enum_URecType.E_RT_TmpCurFill, ifillTmpId, 10)

            ' `CopyAuth` writes the source template's rights into `_template`. On failure, the
            ' error is shown, but the grid is still refilled from `_template.Acl`.
            If (Me._templateRepo.CopyAuth(iTmpName, Me._template) = False) Then
                ErrorControl.EchoError(Me._templateRepo.ErrNumber, Me._templateRepo.ErrDescription, "", True, 0)
            End If

            Me.FillAclRows(GrdAuth, Me._template.Acl)

            ' After a copy, `_isDirty` is set to False. The other grid edits in this file set it
            ' to True.
            Me._isDirty = False
        End If
    End Sub
    Private Sub OnDesignAuthClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDsnAuth.Click
        Dim frmDd As frmDgn_TmpDesigner
        frmDd = New frmDgn_TmpDesigner
        ' The designer opens for the current template id and code, and its return value is not
        ' used.
        frmDd.ShowAndReturn(Me._currentTemplateId, Me._currentTemplateCode, False)
    End Sub

    Private Sub OnAdvancedAuthClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvAuth.Click
        ' The grid is turned back into `_template.Acl` first, so the advanced dialog starts from
        ' the rows as they are now edited.
        Me.RebuildAcl()

        Dim frmA As frmDgn_TmpAuth
        frmA = New frmDgn_TmpAuth

        Dim tmpAcl As AclList = New AclList

        ' Only OK replaces the list with `tmpAcl`, refills the grid and marks the page dirty. On
        ' any other result the grid and list stay as they were.
        If (frmA.ShowAndReturn(Me._currentTemplateId, Me._currentTemplateCode, Me._template.Acl, False, tmpAcl) = Windows.Forms.DialogResult.OK) Then
            Me._template.Acl = tmpAcl
            Me.FillAclRows(GrdAuth, Me._template.Acl)
            Me._isDirty = True
        End If
        frmA = Nothing
    End Sub
    Private Sub RebuildAcl()
        ' The list is cleared and then rebuilt with one entry per grid row, in row order. The loop
        ' is 1-based because `ReadAclRow` subtracts one from its index.
        Me._template.Acl.Clear()

        Dim i As Integer
        Dim tmpAci As AclEntry
        For i = 1 To Me.GrdAuth.Rows.Count
            tmpAci = New AclEntry
            tmpAci = Me.ReadAclRow(i)
            Me._template.Acl.Add(tmpAci)
        Next i
    End Sub
    Private Function ReadAclRow(ByVal iR As Integer) As AclEntry
        Dim tmpAci As AclEntry
        tmpAci = New AclEntry

        ' The index arrives 1-based and becomes the grid's 0-based row. For example, 1 reads row
        ' 0.
        iR = iR - 1
        With Me.GrdAuth
            tmpAci.AuthId = .Text(iR, AuthColumn.AuthId)
            tmpAci.AuthBy = .Text(iR, AuthColumn.AuthType)

            ' `AuthBy` 0 marks a role row. The shared `RoleId` and `RoleName` columns fill either
            ' the role pair or the user pair, and the unused pair gets 0 and "".
            tmpAci.RoleId = IIf(tmpAci.AuthBy = 0, .Text(iR, AuthColumn.RoleId), 0)
            tmpAci.RoleName = IIf(tmpAci.AuthBy = 0, .Text(iR, AuthColumn.RoleName), "")
            tmpAci.UserId = IIf(tmpAci.AuthBy <> 0, .Text(iR, AuthColumn.RoleId), 0)
            tmpAci.UserName = IIf(tmpAci.AuthBy <> 0, .Text(iR, AuthColumn.RoleName), "")
            tmpAci.DeptIds = .Text(iR, AuthColumn.DeptIds)
            tmpAci.DeptNames = .Text(iR, AuthColumn.DeptNames)
            ' `DeptScope` is 1 whenever any department ids are present, and 0 otherwise.
            tmpAci.DeptScope = IIf(tmpAci.DeptIds <> "", 1, 0)

            ' A checkbox column counts as set only when its text equals "True". Under `Option
            ' Compare Text` this also matches "true". Any other text, including empty, gives
            ' False.
            tmpAci.C = IIf(.Text(iR, AuthColumn.Create) = "True", True, False)
            tmpAci.U = IIf(.Text(iR, AuthColumn.Update) = "True", True, False)
            tmpAci.D = IIf(.Text(iR, AuthColumn.Delete) = "True", True, False)
            tmpAci.R = IIf(.Text(iR, AuthColumn.Read) = "True", True, False)

            tmpAci.Prt = IIf(.Text(iR, AuthColumn.Print) = "True", True, False)

            tmpAci.CanLock = IIf(.Text(iR, AuthColumn.CanLock) = "True", True, False)
            tmpAci.CanUnlock = IIf(.Text(iR, AuthColumn.CanUnlock) = "True", True, False)
            tmpAci.SaveLocal = IIf(.Text(iR, AuthColumn.SaveLocal) = "True", True, False)
            tmpAci.Export = IIf(.Text(iR, AuthColumn.Export) = "True", True, False)
            tmpAci.ExportList = IIf(.Text(iR, AuthColumn.ExportList) = "True", True, False)
            tmpAci.InitData = IIf(.Text(iR, AuthColumn.InitData) = "True", True, False)
            tmpAci.DeleteDetails = IIf(.Text(iR, AuthColumn.DeleteDetails) = "True", True, False)
            tmpAci.InitPic = IIf(.Text(iR, AuthColumn.initPic) = "True", True, False)
            tmpAci.CanWatchWfProc = IIf(.Text(iR, AuthColumn.CanWatchWfProc) = "True", True, False)
            tmpAci.RelaDoc = IIf(.Text(iR, AuthColumn.RelaDoc) = "True", True, False)

            tmpAci.AdvRead.PartInProc = IIf(.Text(iR, AuthColumn.PartInProc) = "True", True, False)
            tmpAci.AdvRead.FillBySub = IIf(.Text(iR, AuthColumn.FillBySub) = "True", True, False)
            tmpAci.AdvRead.FillBySuper = IIf(.Text(iR, AuthColumn.FillBySuper) = "True", True, False)
            ' `ReadScope`, the field lists and the expression parts are copied from the cell text
            ' as they are, without the "True" test.
            tmpAci.AdvRead.ReadScope = .Text(iR, AuthColumn.ReadScope)

            tmpAci.AdvUpd.FillFlds = .Text(iR, AuthColumn.FldsEditable)
            tmpAci.AdvUpd.HiddenFlds = .Text(iR, AuthColumn.FldsHidden)
            tmpAci.AdvUpd.SelfUpd = IIf(.Text(iR, AuthColumn.SelfUpd) = "True", True, False)
            tmpAci.AdvRead.ByFlds = .Text(iR, AuthColumn.ByFlds)
            tmpAci.AdvRead.ExpSpec = .Text(iR, AuthColumn.ExpSpec)
            tmpAci.AdvRead.ExpDesc = .Text(iR, AuthColumn.ExpDesc)
            tmpAci.AdvRead.ExpDts = .Text(iR, AuthColumn.ExpDts)
            tmpAci.AdvRead.ExpJoinCond = .Text(iR, AuthColumn.ExpJoinCond)

            tmpAci.BatchUpd = IIf(.Text(iR, AuthColumn.BatchUpd) = "True", True, False)
        End With
        ReadAclRow = tmpAci
    End Function
    Private Sub OnSelLockedCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOnProSltCell.CheckedChanged
        ' Each of these checkbox handlers stores its flag in `_templateProps` as 1 or 0, without
        ' checking any other setting.
        _templateProps.SelLockedCell = IIf(Me.chkOnProSltCell.Checked = True, 1, 0)
    End Sub

    Private Sub OnLockFormulaChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOnProExcelFml.CheckedChanged
        _templateProps.LockFormula = IIf(Me.chkOnProExcelFml.Checked = True, 1, 0)
        ' The two calculation options can be enabled only while LockFormula is on and
        ' rboNoPro is not checked. Turning LockFormula off also clears both options and
        ' their stored values.
        Me.chkOnProCalculationFml.Enabled = Me.chkOnProExcelFml.Checked AndAlso Not Me.rboNoPro.Checked
        If Not Me.chkOnProExcelFml.Checked Then
            Me.chkOnProCalculationFml.Checked = False
            _templateProps.CalculationFormula = False
        End If

        Me.chkOnProCalculationFmlUpd.Enabled = Me.chkOnProExcelFml.Checked AndAlso Not Me.rboNoPro.Checked
        If Not Me.chkOnProExcelFml.Checked Then
            Me.chkOnProCalculationFmlUpd.Checked = False
            _templateProps.CalculationFormulaUpd = False
        End If
    End Sub
    Private Sub OnCalculationFormulaChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOnProCalculationFml.CheckedChanged
        _templateProps.CalculationFormula = IIf(Me.chkOnProCalculationFml.Checked = True, 1, 0)
    End Sub

    Private Sub OnCalculationFormulaUpdChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOnProCalculationFmlUpd.CheckedChanged
        _templateProps.CalculationFormulaUpd = IIf(Me.chkOnProCalculationFmlUpd.Checked = True, 1, 0)
    End Sub

    Private Sub OnSetFormatChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOnProChnCell.CheckedChanged
        _templateProps.SetFormat = IIf(Me.chkOnProChnCell.Checked = True, 1, 0)
    End Sub
    Private Sub OnNoPasteChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFlActFbnPst.CheckedChanged
        _templateProps.NoPaste = IIf(Me.chkFlActFbnPst.Checked = True, 1, 0)
    End Sub

    Private Sub OnPasteVOnlyChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFlActpstCtt.CheckedChanged
        _templateProps.PasteVOnly = IIf(Me.chkFlActpstCtt.Checked = True, 1, 0)
    End Sub

    Private Sub OnCheckValidChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPreSvChkCell.CheckedChanged
        _templateProps.CheckValid = IIf(Me.chkPreSvChkCell.Checked = True, 1, 0)
    End Sub
    Private Sub OnCheckDataTypeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPreSvChkDttp.CheckedChanged
        _templateProps.CheckDataType = IIf(Me.chkPreSvChkDttp.Checked = True, 1, 0)
    End Sub
    Private Sub OnSaveFileChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkPreSvSvxls.CheckedChanged
        _templateProps.SaveFile = IIf(Me.chkPreSvSvxls.Checked = True, 1, 0)
        ' `IgnoreFile` is only editable while `SaveFile` is on. Turning `SaveFile` off also clears
        ' `IgnoreFile` in both the control and the property.
        Me.chkIgnoreFile.Enabled = Me.chkPreSvSvxls.Checked
        If Not Me.chkPreSvSvxls.Checked Then
            _templateProps.IgnoreFile = False
            Me.chkIgnoreFile.Checked = False
        End If
    End Sub
    Private Sub OnUseWfPrintReadChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUseWfPrintRead.CheckedChanged
        _templateProps.UseWfPrintRead = IIf(Me.chkUseWfPrintRead.Checked = True, 1, 0)
    End Sub
    Private Sub OnPopWinOnSaveChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkOnSvPopWin.CheckedChanged
        _templateProps.PopWinOnSave = IIf(Me.chkOnSvPopWin.Checked = True, 1, 0)
    End Sub
    Private Sub OnNoSaveNoPrintChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkFbnPntBfSv.CheckedChanged
        _templateProps.NoSaveNoPrint = IIf(Me.chkFbnPntBfSv.Checked = True, 1, 0)
    End Sub
    Private Sub OnLocalUnprotectChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkSvCpy.CheckedChanged
        _templateProps.LocalUnprotect = IIf(Me.chkSvCpy.Checked = True, 1, 0)
    End Sub

    Private Sub OnWebFillableChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkWebFillable.CheckedChanged
        ' `WebFillable` and `CanDownload` are stored as the Boolean checked state, not as 1 or 0.
        _templateProps.WebFillable = Me.chkWebFillable.Checked
    End Sub
    Private Sub OnCanDownloadChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCanDownload.CheckedChanged
        _templateProps.CanDownload = Me.chkCanDownload.Checked
    End Sub
    Private Sub OnLockByExpChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLockExp.CheckedChanged
        ' The text box and the editor button follow the checkbox. Unchecking it also clears the
        ' shown text and all three stored lock expression parts, before `IfLockByExp` is updated.
        Me.txtLockExp.Enabled = Me.chkLockExp.Checked
        Me.btnExp.Enabled = Me.chkLockExp.Checked

        If Not Me.chkLockExp.Checked Then
            Me.txtLockExp.Text = ""
            Me._template.LockDts = ""
            Me._template.LockJoinCond = ""
            Me._template.LockExpText = ""
        End If
        Me._template.IfLockByExp = Me.chkLockExp.Checked
    End Sub
    Private Sub OnLockExpEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExp.Click
        Dim tmpVal As String = Me.txtLockExp.Text

        ' The dialog edits the template's lock expression text, data sources and join condition.
        ' Only a True result refreshes the lock description through `RefreshLockDescs(0)`.
        If CMControl.ShowExpDialog(Me._template.LockExpText, False, Enum_ExpDataType.g_ciExp_Text, _
                                     Enum_esExpUseFor.g_ciExpUseFor_TmpLckDuBackground, Enum_ExpDataType.g_ciExp_Text, _
                                     Me._template.LockDts, Me._currentTemplateId, DpiScaler.LocalizeText("R52967", "模板锁定条件"), True, 0, _
                                     "", "", Me._template.LockJoinCond, True) Then
            Me.RefreshLockDescs(0)
        End If
    End Sub

    Private Sub OnHidByExpChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHidExp.CheckedChanged
        ' This mirrors the lock handler. Unchecking clears the shown text and all three stored
        ' hide expression parts, and `IfHidByExp` is set last.
        Me.txtHidExp.Enabled = Me.chkHidExp.Checked
        Me.btnHidExp.Enabled = Me.chkHidExp.Checked

        If Not Me.chkHidExp.Checked Then
            Me.txtHidExp.Text = ""
            Me._template.HidDts = ""
            Me._template.HidJoinCond = ""
            Me._template.HidExpText = ""
        End If
        Me._template.IfHidByExp = Me.chkHidExp.Checked
    End Sub
    Private Sub OnHidExpEditClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHidExp.Click
        Dim tmpVal As String = Me.txtHidExp.Text
        If CMControl.ShowExpDialog(Me._template.HidExpText, False, Enum_ExpDataType.g_ciExp_Text, _
                                     Enum_esExpUseFor.g_ciExpUseFor_TmpHidDuBackground, Enum_ExpDataType.g_ciExp_Text, _
                                     Me._template.HidDts, Me._currentTemplateId, DpiScaler.LocalizeText("R48853", "模板隐藏条件"), True, 0, _
                                     "", "", Me._template.HidJoinCond, True) Then
            ' After a confirmed edit, the description is redrawn from the three stored hide
            ' expression parts.
            Me.RenderUrmDesc(_template.HidExpText, _template.HidJoinCond, _template.HidDts)
        End If
    End Sub

    Private Sub OnRepTypeFormChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rboForm.CheckedChanged
        ' `CheckedChanged` also fires on the radio button that loses its check, so each of these
        ' handlers acts only on the one becoming checked. Form type (1) resets `cboCycle` to its
        ' first item and disables the group box.
        If rboForm.Checked Then
            ''需要将cboCycle设置为第一项
            Me.cboCycle.SelectedItem = Me.cboCycle.Items(0)
            Me._groupBox7.Enabled = False
            _templateProps.RepType = 1
        End If
    End Sub

    Private Sub OnRepTypeAccountChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rboAccount.CheckedChanged
        ' Account type (2) enables the group box that the form type disables.
        If rboAccount.Checked Then
            Me._groupBox7.Enabled = True
            _templateProps.RepType = 2
        End If
    End Sub
    Private Sub OnRepTypeStaticReportChecked(ByVal sender As Object, ByVal e As System.EventArgs) Handles rboStaticReport.CheckedChanged
        ' Static report type (3) also enables the group box and records its own type value.
        If Me.rboStaticReport.Checked Then
            Me._groupBox7.Enabled = True
            _templateProps.RepType = 3
        End If
    End Sub
End Class
End Namespace
