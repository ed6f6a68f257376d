' Drives the table-structure dialog from its tree. Selecting a TableTree node decodes the node key
' into a NodeKind and a suffix. It then picks which of five tab pages to show, decides whether the
' owning table must be reloaded, and rebuilds the context menus and MainToolStrip from the
' per-kind strings filled by InitToolbarData. Toolbar state is set in two passes: first from the
' node-kind string in SetToolbarState, then by grid- and table-specific checks that override some
' buttons. Delete handlers remove tables, fields or attach fields through repositories, keep
' _rtTables, _currentTable, the tree and the grids in step, and then reselect a parent node, which
' raises AfterSelect again. Option Compare Text makes = and <> on strings ignore case, so
' table-name matches in this file are case-insensitive.
Option Compare Text
Imports EsLibD
Imports EsLibData
Imports EsDataRt
Imports ESDataRtFuncD
Imports ESDataRtRepoD
Imports EsDataUI
Imports EsDataRtUI
Imports EsLibUI
Imports EsUIRtFuncD
Imports MetroFramework
Imports EsLibAD
Imports EsProj11
Imports ControlLibrary
Imports EsAppUtilsD
Imports EsBarcodePkg
Imports EsSignPadPkg
Imports EsOffCtrlX11
Imports EsIDCardReaderPkg
Imports EsPrintCtrlPkg
Imports ZXing


Namespace ObtaTor
Partial Friend Class AttchFieldDialog
    Inherits BaseDialogForm

#Region "变量定义"
#End Region

#Region "右键菜单点击事件"

    ''' <summary>
    ''' Picks a target tab, where -1 keeps the current one. The tables root maps to tab 2, a table
    ''' to 0, the fields and attach-fields folders to 1, the group folder to 3 and the order folder
    ''' to 4. A field or attach field forces tab 1 only when another tab is showing. strNodeText is
    ''' the owning table's name, read from the ancestor that many levels up. A mismatch with
    ''' _currentTable asks ShowTab to save and reload.
    ''' </summary>
    Private Sub OnTreeNodeClick(sender As Object, e As TreeViewEventArgs) Handles TableTree.AfterSelect
        Dim nodeType As NodeKind
        Dim strKeySuffix As String = ""

        Dim blnReflash_dg As Boolean = False
        Dim strTempNodeText As String = ""
        Try

            '锁住界面
            ControlHelper.RedrawHelper.DisableRedraw(MainSplit.Panel2)

            ' Read before _currentNode is overwritten below, because the tab-suppression rules
            ' further down compare the old kind with the new one.
            Dim prevNodeType As NodeKind = _currentNode.Kind

            ' Tracking stays off for the whole handler and is turned back on at the end of the Try
            ' block.
            _changeTrackingEnabled = False
            strTempNodeText = e.Node.Text

            '获取树节点的ESBaseObj的ID
            ParseNodeKey(e.Node.Name, nodeType, strKeySuffix)
            ' ParseNodeKey has just split a key such as "N3_12" into kind 3 and suffix "12". The
            ' suffix is the object id used further down.
            _currentNode.Kind = nodeType
            _currentNode.NodeKey = e.Node.Name
            _currentNode.SelectedKey = strKeySuffix
            _currentNode.SelectedName = strTempNodeText

            '对应不同状态的按钮
            Dim strNodeText As String = ""
            ' -1 means no tab switch and therefore no save prompt or reload.
            Dim intTabpageIdx As Integer = -1
            If nodeType = NodeKind.Tables Then
                intTabpageIdx = 2
                Me.TableSearchBox.Reset()

            ElseIf nodeType = NodeKind.Table Then
                intTabpageIdx = 0
                strNodeText = e.Node.Text
            ElseIf nodeType = NodeKind.FieldsFolder Then
                intTabpageIdx = 1
                strNodeText = e.Node.Parent.Text
                Me.FieldSearchBox.Reset()

            ElseIf nodeType = NodeKind.Field Then
                strNodeText = e.Node.Parent.Parent.Text
                '字段选中情况，存在一个附加字段与绑定字段时的状态
                If Me.MainTabs.SelectedIndex <> 1 Then
                    intTabpageIdx = 1
                End If
            ElseIf nodeType = NodeKind.AttchFlds Then
                intTabpageIdx = 1
                strNodeText = e.Node.Parent.Parent.Text
                Me.FieldSearchBox.Reset()
            ElseIf nodeType = NodeKind.AttchFld Then
                strNodeText = e.Node.Parent.Parent.Parent.Text
                If Me.MainTabs.SelectedIndex <> 1 Then
                    intTabpageIdx = 1
                End If

            ElseIf nodeType = NodeKind.GroupFolder Then
                intTabpageIdx = 3
                strNodeText = e.Node.Parent.Text
            ElseIf nodeType = NodeKind.OrderFolder Then
                intTabpageIdx = 4
                strNodeText = e.Node.Parent.Text
            End If

            ' The tables root leaves strNodeText empty, so it never triggers a reload.
            If strNodeText <> "" Then
                If _currentTable Is Nothing Then
                    blnReflash_dg = True
                ElseIf _currentTable.Name <> strNodeText Then
                    blnReflash_dg = True
                End If
            End If

            ' A field of a different table clicked while tab 1 is already showing still needs
            ' ShowTab, so that the new table gets loaded.
            If (nodeType = NodeKind.Field Or nodeType = NodeKind.AttchFld) And intTabpageIdx = -1 And blnReflash_dg Then
                intTabpageIdx = 1
            End If

            ' Going from a field back to its own fields folder keeps the tab, so pending edits are
            ' not prompted for and the grid is not reloaded.
            If prevNodeType = NodeKind.Field And nodeType = NodeKind.FieldsFolder And Not blnReflash_dg Then
                intTabpageIdx = -1
            End If

            ' Switching between the fields folder and the attach-fields folder of the same table
            ' also leaves tab 1 as it is.
            If Not blnReflash_dg Then
                If prevNodeType = NodeKind.FieldsFolder OrElse prevNodeType = NodeKind.AttchFlds Then
                    If nodeType = NodeKind.FieldsFolder OrElse nodeType = NodeKind.AttchFlds Then
                        intTabpageIdx = -1
                    End If
                End If
            End If

            If intTabpageIdx >= 0 Then
                ShowTab(intTabpageIdx, blnReflash_dg, strNodeText)
            End If

            ' Runs after any tab switch, so the row exists in the freshly loaded FieldGrid. CInt
            ' needs the suffix of Field and AttchFld keys to be numeric.
            If nodeType = NodeKind.Field OrElse nodeType = NodeKind.AttchFld Then
                SelectRowByRtfId(CInt(strKeySuffix))
            End If

            '结构树右键菜单
            '右键菜单，对应的树节点
            Dim lstTreeStrip(9) As ToolStripMenuItem
            ' The same ten-slot array is filled twice, first with the popup items and then with
            ' the TreeMenu items. Both sets receive the same filtered menu text.
            lstTreeStrip(0) = Me.TreePopupItem0
            lstTreeStrip(1) = Me.TreePopupItem1
            lstTreeStrip(2) = Me.TreePopupItem2
            lstTreeStrip(3) = Me.TreePopupItem3
            lstTreeStrip(4) = Me.TreePopupItem4
            lstTreeStrip(5) = Me.TreePopupItem5
            lstTreeStrip(6) = Me.TreePopupItem6

            lstTreeStrip(7) = Me.TreePopupItem7
            lstTreeStrip(8) = Me.TreePopupItem8
            lstTreeStrip(9) = Me.TreePopupItem9

            ' _nodeMenuTexts is indexed by node kind and holds a comma-separated list of menu texts.
            ' Replacing ",text," drops one entry, which works only for entries with a comma on
            ' both sides.
            Dim strMenuText As String = Me._nodeMenuTexts(_currentNode.Kind)
            ' The create button state read here is the one left by the previous selection, because
            ' SetToolbarState for this node runs further down.
            If nodeType = NodeKind.Table Then
                If Not Me.MainToolStrip.Items("create").Enabled Then
                    strMenuText = Replace(strMenuText, "," & DpiScaler.LocalizeText("R35907") & ",", ",")
                Else
                    strMenuText = Replace(strMenuText, "," & DpiScaler.LocalizeText("R35763") & ",", ",")
                End If
                ' With no tables left, the R35954 entry is dropped from the table menu.
                If Me._rtTables.Count <= 0 Then
                    strMenuText = Replace(strMenuText, "," & DpiScaler.LocalizeText("R35954") & ",", ",")
                End If
            End If
            ' The R35954 entry is also dropped for a field when its table has fewer than two
            ' fields.
            If nodeType = NodeKind.Field AndAlso Me._currentTable.Fields.Count < 2 Then
                strMenuText = Replace(strMenuText, "," & DpiScaler.LocalizeText("R35954") & ",", ",")
            End If

            '获取按钮对应的菜单
            ControlHelper.SetMenuItems(strMenuText, lstTreeStrip, Me.TreeActionMenu.DropDownItems.Count)

            lstTreeStrip(0) = Me.TreeMenuItem0
            lstTreeStrip(1) = Me.TreeMenuItem1
            lstTreeStrip(2) = Me.TreeMenuItem2
            lstTreeStrip(3) = Me.TreeMenuItem3
            lstTreeStrip(4) = Me.TreeMenuItem4
            lstTreeStrip(5) = Me.TreeMenuItem5
            lstTreeStrip(6) = Me.TreeMenuItem6
            lstTreeStrip(7) = Me.TreeMenuItem7
            lstTreeStrip(8) = Me.TreeMenuItem8
            lstTreeStrip(9) = Me.TreeMenuItem9

            '更新访问状态
            ControlHelper.SetMenuItems(strMenuText, lstTreeStrip, Me.TreeMenu.Items.Count)

            '表结构设计面板
            Dim strToolbarItems As String = Me._nodeToolbarItems(_currentNode.Kind)

            ' The string is looked up by node kind and uses the "name" or "name:0" form parsed by
            ' SetToolbarState.
            Call SetToolbarState(strToolbarItems, Me.MainToolStrip)

            Dim strInValidItems As String = ""
            ' Applies to a fields folder of a table not in a linked server. Rows with AttchType 0
            ' whose DataType text has no entry in _dataDomains are collected by field name. One
            ' message (35994) then lists them, e.g. "A,B".
            If nodeType = NodeKind.FieldsFolder Then
                If Not Me._currentTable.InLinkServer Then

                    Dim lstDomains As ESDataDomain
                    For intIdx3 As Integer = 0 To Me.FieldGrid.RowCount - 1

                        If Me.FieldGrid.Text(intIdx3, FieldColumn.AttchType) = 0 Then

                            ' A Nothing result is treated as a data type with no matching domain.
                            lstDomains = Me._dataDomains.Item(Me.FieldGrid.Text(intIdx3, FieldColumn.DataType))

                            '不是引用域，没有建立连接到域的机制
                            If lstDomains Is Nothing Then
                                '检查
                                PubFunc.AppItemToList(Me.FieldGrid.Text(intIdx3, FieldColumn.FldName), strInValidItems, ",", False)
                            End If

                        End If

                    Next
                    lstDomains = Nothing

                    If strInValidItems <> "" Then
                        Call ObtaTor.ErrorControl.EchoMsg(ObtaTor.ErrorControl.ErrMsg(35994, strInValidItems))
                    End If
                End If

                ' In multi-select mode the toolbar is recomputed once more after the domain scan.
                If Me.FieldGrid.ChkMultiSelect Then
                    Call UpdateToolbarState()
                End If

            End If
            _changeTrackingEnabled = True
        Catch ex As Exception
            Call ObtaTor.ErrorControl.EchoError(ex, -1, "Click Node", 0)
        Finally
            '解锁界面
            ControlHelper.RedrawHelper.EnableRedraw(MainSplit.Panel2)
        End Try
    End Sub

    ''' <summary>
    ''' Every item on the strip is disabled first, so anything not named in strMenuKeyTxt stays off.
    ''' Each entry is either a bare item name, which enables it, or name:flag, where only a flag of
    ''' "0" disables. For example, "back,save:0,flds" enables back and flds and leaves save off.
    ''' When there are no tables the method returns right after the reset, and none of the
    ''' overriding updates run.
    ''' </summary>
    Public Sub SetToolbarState(ByVal strMenuKeyTxt As String, ByRef toolStripItems As ToolStrip)
        Dim strMenuItems As String()
        Dim strMenuItem As String
        Dim blnItemEnable As Boolean

        strMenuItems = Split(strMenuKeyTxt, ",")

        For I As Integer = 0 To toolStripItems.Items.Count - 1
            toolStripItems.Items(I).Enabled = False
        Next

        If _rtTables.Count = 0 Then
            Exit Sub
        End If

        For iloop As Integer = 0 To UBound(strMenuItems)
            strMenuItem = strMenuItems(iloop)

            blnItemEnable = True
            If InStr(strMenuItem, ":") > 0 Then
                strMenuItem = Split(strMenuItems(iloop), ":")(0)
                ' Any flag other than "0", such as "save:1", leaves the item enabled.
                blnItemEnable = Not Split(strMenuItems(iloop), ":")(1) = "0"
            End If
            With toolStripItems.Items(strMenuItem)
                .Enabled = blnItemEnable
            End With

        Next
        ' These run after the string is applied and override it for up, down, create, unCreate,
        ' link, delete, refInfo and prop. For those items the flags in _nodeToolbarItems only set a
        ' starting value.
        Call RefreshGridState()
        Call UpdateTableToolbar()
        Call UpdateToolbarButtons()
        Call UpdateToolbarState()
    End Sub

    ''' <summary>
    ''' On the tables tab, delete and refInfo need at least one table. On the fields tab, for
    ''' ordinary field nodes, link and delete need at least two fields, so the last field cannot be
    ''' removed this way, while refInfo and prop need one. Attach-field nodes keep whatever the
    ''' toolbar string set.
    ''' </summary>
    Private Sub UpdateToolbarButtons()

        If Me.MainTabs.SelectedIndex = 2 Then
            MainToolStrip.Items("delete").Enabled = _rtTables.Count > 0
            MainToolStrip.Items("refInfo").Enabled = _rtTables.Count > 0
        ElseIf Me.MainTabs.SelectedIndex = 1 AndAlso _currentNode.Kind <> NodeKind.AttchFlds AndAlso _currentNode.Kind <> NodeKind.AttchFld Then
            MainToolStrip.Items("link").Enabled = _currentTable.Fields.Count > 1
            MainToolStrip.Items("delete").Enabled = _currentTable.Fields.Count > 1
            MainToolStrip.Items("refInfo").Enabled = _currentTable.Fields.Count > 0
            MainToolStrip.Items("prop").Enabled = _currentTable.Fields.Count > 0
        End If
    End Sub

    ''' <summary>
    ''' inIdx is the tab page, inbln the reload request and instr the table name taken from the
    ''' tree. Pending changes are confirmed and the dirty flag is cleared before the switch. The
    ''' target page is shown before the others are hidden. The table is replaced and reloaded only
    ''' when a reload was asked for and a name was given.
    ''' </summary>
    Private Sub ShowTab(ByVal inIdx As Integer, ByVal inbln As Boolean, ByVal instr As String)
        ' The table is found before pending edits are saved: saving a rename from the table list
        ' renames it, and instr is the node text from before the save.
        Dim tbl As ESRtTable = Me._rtTables.Item(instr)

        ConfirmSaveChanges(inbln, True)
        ClearDirty()

        ' 对应的面板状态
        Me.MainTabs.TabPages.Item(inIdx).Visible = True

        Me.MainTabs.SelectedIndex = inIdx
        ' Hides every page from 0 to 4 other than the target, so exactly five tab pages are
        ' expected.
        For iloop As Integer = 0 To 4
            If iloop <> inIdx Then
                Me.MainTabs.TabPages.Item(iloop).Visible = False
            End If
        Next
        If inbln And instr <> "" Then
            Me._currentTable = tbl

            LoadTable(Me._currentTable, True)
        End If

    End Sub


    ''' <summary>
    ''' Reloads the content of the visible tab. Tab 2 rebuilds the table grid columns, 0 reloads the
    ''' table, 1 its fields, 3 the group grid and 4 restores the order combos. Any other index shows
    ''' message R35952.
    ''' </summary>
    Private Sub ExecuteTabAction()
        If Me.MainTabs.SelectedIndex = 2 Then

            InitializeGridColumns()

        ElseIf Me.MainTabs.SelectedIndex = 0 Then
            LoadTable(Me._currentTable, False)
        ElseIf Me.MainTabs.SelectedIndex = 1 Then

            LoadFields(Me._currentTable)

        ElseIf Me.MainTabs.SelectedIndex = 4 Then
            RestoreComboSelections()
        ElseIf Me.MainTabs.SelectedIndex = 3 Then
            LoadGroupGrid(Me._currentTable)
        Else
            MsgBox(DpiScaler.LocalizeText("R35952"))
        End If

    End Sub

    ''' <summary>
    ''' Only the tables (2) and fields (1) tabs have move-button logic. On other tabs, up and down
    ''' keep whatever the toolbar string gave them.
    ''' </summary>
    Private Sub RefreshGridState()

        If Me.MainTabs.SelectedIndex = 2 Then

            UpdateMoveButtons(Me.TableGrid)
            UpdateTableToolbar()

        ElseIf Me.MainTabs.SelectedIndex = 1 Then

            UpdateMoveButtons(Me.FieldGrid)

        End If
    End Sub

    ''' <summary>
    ''' Only acts for the tables root or a table node. Falls back to GetSelectedTable when no table
    ''' is passed, and leaves the buttons untouched if neither yields one. Create is enabled only
    ''' for a table not yet Created, and unCreate only for one that is.
    ''' </summary>
    Private Sub UpdateTableToolbar(Optional ByRef InTable As ESRtTable = Nothing)

        If Me._currentNode.Kind = NodeKind.Tables Or Me._currentNode.Kind = NodeKind.Table Then


            If InTable Is Nothing Then

                InTable = GetSelectedTable()

            End If
            If InTable Is Nothing Then
                Exit Sub
            End If

            Me.MainToolStrip.Items("create").Enabled = Not InTable.Created
            Me.MainToolStrip.Items("unCreate").Enabled = InTable.Created

        End If

    End Sub

    ''' <summary>
    ''' Does nothing in multi-select mode. With 0 or 1 rows both move buttons are off. Otherwise up
    ''' needs the first selected row past row 0, and down needs the last selected row before the
    ''' end. Example: 5 rows with rows 1 to 4 selected enable up (1 &gt; 0) and disable down (4 is
    ''' not &lt; 4).
    ''' </summary>
    Private Sub UpdateMoveButtons(ByRef inGrid As ControlLibrary.MyGrid)
        Dim blnTmp As Boolean
        If inGrid.ChkMultiSelect Then
            Exit Sub
        End If

        With inGrid

            If .RowCount <= 1 Then
                ' 0 > 0 is False, so both buttons are simply disabled.
                Me.MainToolStrip.Items("up").Enabled = 0 > 0
                Me.MainToolStrip.Items("down").Enabled = 0 > 0
            Else
                Me.MainToolStrip.Items("up").Enabled = .FristSelectedRowIndex > 0
                Me.MainToolStrip.Items("down").Enabled = .LastSelectedRowIndex < .RowCount - 1
            End If


            '绑定只有一个时，禁用“链接”，“属性”
            If Me.MainTabs.SelectedIndex = 1 Then
                ' A current row whose AttchType text is not "0" carries an attach setting, and
                ' link and refInfo are disabled for it.
                blnTmp = .Text(.CurrentRowIndex, FieldColumn.AttchType) <> 0.ToString
                Me.MainToolStrip.Items("link").Enabled = Not blnTmp
                Me.MainToolStrip.Items("refInfo").Enabled = Not blnTmp
            End If

        End With
    End Sub

#End Region

#Region "树节点"

    ''' <summary>
    ''' 获取节点类型对应的图标名
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetNodeTypeName(ByRef inNodeType As NodeKind) As String
        ' Gives the image key for a node kind: "table" for a table, "field" for a field or attach
        ' field, and "folder" for every other kind.
        Dim strMenuName As String
        Select Case inNodeType
            Case NodeKind.Table
                strMenuName = "table"
            Case NodeKind.FieldsFolder
                strMenuName = "folder"
            Case NodeKind.Field
                strMenuName = "field"
            Case NodeKind.GroupFolder
                strMenuName = "folder"
            Case NodeKind.OrderFolder
                strMenuName = "folder"
            Case NodeKind.AttchFlds
                strMenuName = "folder"
            Case NodeKind.AttchFld
                strMenuName = "field"
            Case Else
                strMenuName = "folder"
        End Select
        Return strMenuName
    End Function

    ''' <summary>
    ''' 添加树节点
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddTreeNode(ByVal inNodeType As NodeKind, Optional ByVal inKeySuffix As String = "", Optional ByVal inText As String = "", Optional ByVal inParentKey As String = "", Optional ByVal inImageKey As String = "", Optional ByVal inChecked As Boolean = False)
        ' An explicit inImageKey overrides the kind-based key. The same key serves as both normal
        ' and selected image.
        Dim strImageKey As String
        If inImageKey <> "" Then
            strImageKey = inImageKey
        Else
            strImageKey = GetNodeTypeName(inNodeType)
        End If
        Me.TableTree.AddNode(BuildNodeKey(inNodeType, inKeySuffix), inText, inParentKey, strImageKey, strImageKey, False, inChecked, False, -1)
    End Sub

    ''' <summary>
    ''' 生成树节点的关键字
    ''' </summary>
    ''' <param name="inNodeType">节点类型</param>
    ''' <param name="inKeySuffix">节点关键字的后缀</param>
    ''' <returns>返回N+节点类型+分隔符+后缀</returns>
    ''' <remarks></remarks>
    Private Function BuildNodeKey(ByVal inNodeType As NodeKind, Optional ByVal inKeySuffix As String = "") As String
        ' CStr on the enum gives its number, so kind 3 with suffix "12" becomes "N3_12" and an
        ' empty suffix gives "N3". ParseNodeKey reverses this.
        Dim strNodeName As String
        strNodeName = "N" & CStr(inNodeType)
        If inKeySuffix <> "" Then
            strNodeName &= "_" & inKeySuffix
        End If
        BuildNodeKey = strNodeName
    End Function


    ''' <summary>
    ''' 解析节点关键字,获取节点类型与后缀
    ''' </summary>
    ''' <param name="inNodeKey">节点关键字</param>
    ''' <param name="outTreeNodeType">节点类型</param>
    ''' <param name="outKeySuffix">节点关键字的后缀</param>
    ''' <remarks></remarks>
    Private Sub ParseNodeKey(ByVal inNodeKey As String, ByRef outTreeNodeType As NodeKind, ByRef outKeySuffix As String)

        ' Splits at the first underscore only, so a suffix that itself contains one survives:
        ' "N6_25_ATTCH" gives kind 6 and suffix "25_ATTCH". A key without an underscore gives an
        ' empty suffix. The text after the leading "N" goes through CInt, so a non-numeric prefix
        ' throws and the caller's Catch reports it.
        Dim intIdxtemp As Integer
        Dim strPrefix As String

        intIdxtemp = InStr(1, inNodeKey, "_")
        If intIdxtemp > 0 Then
            strPrefix = Mid(inNodeKey, 1, intIdxtemp - 1)
            outKeySuffix = Mid(inNodeKey, intIdxtemp + 1)

        Else
            strPrefix = inNodeKey
            outKeySuffix = ""
        End If

        '取枚举值
        outTreeNodeType = CInt(Mid(strPrefix, 2))

    End Sub

    ''' <summary>
    ''' Fills the per-kind context-menu texts and toolbar strings read by OnTreeNodeClick. Several
    ''' kinds share the same R35976 menu text.
    ''' </summary>
    Private Sub InitToolbarData()

        ' Indexes must match NodeKind values, since both arrays are read with _currentNode.Kind.
        ' _nodeMenuTexts(0) is not set here.
        Me._nodeMenuTexts(1) = DpiScaler.LocalizeText("R35975")
        Me._nodeMenuTexts(2) = DpiScaler.LocalizeText("R35976")
        Me._nodeMenuTexts(3) = DpiScaler.LocalizeText("R35977")

        Me._nodeMenuTexts(4) = DpiScaler.LocalizeText("R35976")

        Me._nodeMenuTexts(5) = DpiScaler.LocalizeText("R35976")
        Me._nodeMenuTexts(6) = DpiScaler.LocalizeText("R35976")
        Me._nodeMenuTexts(7) = DpiScaler.LocalizeText("R21338", "属性,-,删除,-,帮助")

        ' Every toolbar string names back and starts save disabled. create and unCreate start off
        ' and are reset by UpdateTableToolbar; up, down, link, delete, refInfo and prop are
        ' likewise recalculated afterwards.
        Me._nodeToolbarItems(0) = "back:0,save:0,prop,flds,up,down,refInfo,delete,create:0,unCreate:0"
        Me._nodeToolbarItems(1) = "back,save:0,flds,refInfo,delete,create:0,unCreate:0"
        Me._nodeToolbarItems(2) = "back,save:0,prop,link,up,down,refInfo,delete,attch"
        Me._nodeToolbarItems(3) = "back,save:0,prop,link,up,down,refInfo,delete"
        Me._nodeToolbarItems(4) = "back,save:0"
        Me._nodeToolbarItems(5) = "back,save:0"
        Me._nodeToolbarItems(6) = "back,save:0,prop,up,down,delete,attch"
        Me._nodeToolbarItems(7) = "back,save:0,prop,up,down,delete"

    End Sub

#End Region


#Region "按钮事件"

    ''' <summary>
    ''' 删除选中的字段或表
    ''' </summary>
    Private Sub DeleteSelected()

        ' On the fields tab, multi-select collects the id and OldName of every checked row. A
        ' single delete uses the current row, or row 0 when none is current. The joined names only
        ' feed the confirmation text. Any other tab deletes the selected table, and
        ' _templateChanged is set even when the user declines.
        If Me.MainTabs.SelectedIndex = 1 Then

            If Me.FieldGrid.ChkMultiSelect Then

                '多选操作

                Dim intRowIdxs As New List(Of Integer)
                Dim strFlds As New List(Of String)

                For intIdx0 As Integer = 0 To Me.FieldGrid.RowCount - 1
                    If Me.FieldGrid.Checked(intIdx0) Then

                        ' Holds field ids read from the grid, not row indexes.
                        intRowIdxs.Add(Me.FieldGrid.Text(intIdx0, FieldColumn.FldId))
                        strFlds.Add(Me.FieldGrid.Text(intIdx0, FieldColumn.OldName))
                    End If
                Next
                DeleteFields(String.Join(",", strFlds.ToArray), intRowIdxs.ToArray)


            Else
                Dim intRowIdx2 As Integer = Me.FieldGrid.CurrentRowIndex
                If intRowIdx2 < 0 Then
                    intRowIdx2 = 0
                End If
                DeleteFields(Me.FieldGrid.Text(intRowIdx2, FieldColumn.OldName), Me.FieldGrid.Text(intRowIdx2, FieldColumn.FldId))
            End If
        Else
            '删除表
            Dim esTbl2 As ESRtTable = GetSelectedTable()
            Dim intRepeatID As Integer
            intRepeatID = esTbl2.Id
            ' The id goes into _deleteIds only when the table was actually deleted.
            If DeleteTable(esTbl2.Name) Then
                Call PubFunc.AppItemToList(intRepeatID, _deleteIds, ",", False)
            End If
        End If

        _templateChanged = True
    End Sub

    ''' <summary>
    ''' 删除表
    ''' </summary>
    ''' <remarks></remarks>
    Private Function DeleteTable(ByVal strcmbTblName As String) As Boolean
        ' Returns False when the table is missing, when the user answers No, or when the
        ' repository delete fails, since Err.Raise jumps to ErrHandler before the result is set.
        ' On success the table is dropped from _rtTables, the tree and TableGrid, _currentTable is
        ' cleared, and the tables root is selected.
        On Error GoTo ErrHandler

        '如果指定名称的表不存在,则给出提示;如果存在, 则删除,更新树节点
        Dim intRepeatID As Integer
        Dim esTbl As ESRtTable = Me._rtTables.Item(strcmbTblName)

        If esTbl Is Nothing Then
            ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35957"))
            Exit Function
        Else
            If ObtaTor.ErrorControl.EchoMsg(ObtaTor.ErrorControl.ErrMsg(35978, strcmbTblName), ObtaTor.ErrorControl.QuestionStyle(), DpiScaler.LocalizeText(14)).Equals(DialogResult.No) Then
                Exit Function
            End If
        End If

        intRepeatID = esTbl.Id

        '删除表
        If Me._tableRepo.Delete(esTbl) Then

        Else
            Err.Raise(Me._tableRepo.ErrNumber, Description:=Me._tableRepo.ErrDescription)
        End If
        Me._isDirty = True
        DeleteTable = True
        Me._rtTables.Remove(strcmbTblName)

        '删除节点
        Me._currentTable = Nothing
        Me.TableTree.Remove(BuildNodeKey(NodeKind.Table, intRepeatID))

        ' With no tables left, the grid is emptied directly instead of searched.
        If Me._rtTables.Count = 0 Then
            Me.TableGrid.RowCount = 0
        Else
            '删除表
            For intIdx As Integer = 0 To Me.TableGrid.RowCount - 1
                ' Exit For is needed because RemoveAt shifts the remaining rows while the loop
                ' bound stays fixed.
                If Me.TableGrid.Text(intIdx, TableColumn.TableId) = intRepeatID Then
                    Me.TableGrid.Rows.RemoveAt(intIdx)

                    Exit For
                End If
            Next
        End If

        ' The root key is built with suffix 0. Selecting it raises AfterSelect, which switches to
        ' the tables tab.
        SelectTreeNode(BuildNodeKey(NodeKind.Tables, 0))
        Exit Function
ErrHandler:
        Call ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, "deleteTable", True, 0)
    End Function

    ''' <summary>
    ''' 删除字段
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DeleteFields(ByVal stritemName As String, ByVal ParamArray slist() As Integer)
        ' Refuses when no table is loaded, when every grid row is checked or ValidateRequiredRows
        ' returns True, or when the user answers No. An Err.Raise inside the loop jumps to
        ' ErrHandler. Ids already processed therefore stay deleted, and later ones are skipped.
        On Error GoTo ErrHandler

        Dim iItem As String

        If Me._currentTable Is Nothing Then
            ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R35957"))
            Exit Sub
        ElseIf Me.FieldGrid.RowCount = Me.FieldGrid.CheckedRowsCount OrElse ValidateRequiredRows() Then
            ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R21320", "至少保留一个字段"))
            Exit Sub
        ElseIf ObtaTor.ErrorControl.EchoMsg(ObtaTor.ErrorControl.ErrMsg(35979, stritemName), ObtaTor.ErrorControl.QuestionStyle(), DpiScaler.LocalizeText(14)).Equals(DialogResult.No) Then
            Exit Sub
        End If

        For Each iItem In slist

            ' iItem is an Integer id held as a string. Ids not found in Fields are looked up among
            ' AttchFields. The text form is matched against grid cells and parsed back where an
            ' integer is needed.
            If Not Me._currentTable.Fields.ContainsId(iItem) Then
                Dim esattField As ESAttchField = Nothing
                '如果是附加字段
                For intIdx As Integer = 0 To Me._currentTable.AttchFields.Count - 1
                    If Me._currentTable.AttchFields.Item(intIdx).Id = Integer.Parse(iItem) Then
                        esattField = Me._currentTable.AttchFields.Item(intIdx)
                        Exit For
                    End If
                Next
                ' The attach field is deleted through a new repository on the session connection,
                ' then removed from AttchFields and from the tree.
                If esattField Is Nothing = False Then
                    Dim esAttchFldRepo As New ESAttchFieldRepo
                    esAttchFldRepo.Connect(SessionContext.ConnState, "", "")

                    If esAttchFldRepo.Delete(esattField.Id) = False Then
                        Err.Raise(esAttchFldRepo.ErrNumber, Description:=esAttchFldRepo.ErrDescription)
                    End If

                    Me._currentTable.AttchFields.Remove(esattField)

                    'Remove NodeKey 
                    Me.TableTree.Remove(BuildNodeKey(NodeKind.AttchFld, iItem))

                    ' When the attach field was bound to a field, that field's row loses its Attch
                    ' text, its Attch cell becomes read-only, and IsVirtual becomes editable
                    ' again.
                    If esattField.BindRtfId <> 0 Then
                        Me._changeTrackingEnabled = False
                        For intIdx As Integer = 0 To Me.FieldGrid.RowCount - 1
                            If Me.FieldGrid.Text(intIdx, FieldColumn.FldId) = esattField.BindRtfId Then
                                Me.FieldGrid.Text(intIdx, FieldColumn.Attch) = ""

                                Me.FieldGrid.CellReadonly(intIdx, FieldColumn.Attch) = True
                                Me.FieldGrid.CellReadonly(intIdx, FieldColumn.IsVirtual) = False
                                Exit For
                            End If
                        Next
                        Me._changeTrackingEnabled = True
                    End If
                End If
            Else
                If Me._tableRepo.DeleteFlds(Me._currentTable, iItem) = False Then
                    ' A DeleteFlds error containing that marker text is shown with the localized
                    ' referenced-field message. Any other error keeps the repository's own text.
                    If Me._tableRepo.ErrDescription.IndexOf("Error in ESRtField.DeleteFlds: (0)") > 0 Then
                        Err.Raise(Me._tableRepo.ErrNumber, Description:=DpiScaler.LocalizeText("R21318", "该字段已被引用，不能删除。"))
                    Else
                        Err.Raise(Me._tableRepo.ErrNumber, Description:=Me._tableRepo.ErrDescription)
                    End If
                End If

                ' The attach-fields folder key uses the suffix "<tableId>_ATTCH". If its child
                ' count no longer matches AttchFields after the delete, the folder's children are
                ' rebuilt from the collection.
                Dim esNode As TreeNode = Me.TableTree.GetNode(BuildNodeKey(NodeKind.AttchFlds, Me._currentTable.Id & "_ATTCH"))

                '树中附加字段子节点的数目与实体类中附加字段的数目不一致，则重新生成结构树的附加字段子节点
                If (Not esNode Is Nothing) AndAlso (Not Me._currentTable.AttchFields.Count = esNode.Nodes.Count) Then
                    Me.TableTree.GetNode(BuildNodeKey(NodeKind.AttchFlds, Me._currentTable.Id & "_ATTCH")).Nodes.Clear()
                    Dim strPrefix As String = BuildNodeKey(NodeKind.AttchFlds, Me._currentTable.Id & "_ATTCH")
                    For Each attchfld As ESAttchField In Me._currentTable.AttchFields
                        AddTreeNode(NodeKind.AttchFld, attchfld.Id, attchfld.Name, strPrefix, "", False)
                    Next
                End If
            End If

            Me._isDirty = True

            '删除节点
            Me.TableTree.Remove(BuildNodeKey(NodeKind.Field, iItem))

            ' Node and row removal run for attach-field ids as well. The row search matches on the
            ' FldId column.
            If Me._currentTable.Fields.Count = 0 Then
                Me.FieldGrid.RowCount = 0
            Else
                For intIdx As Integer = 0 To Me.FieldGrid.RowCount - 1
                    If Me.FieldGrid.Text(intIdx, FieldColumn.FldId) = iItem Then
                        Me.FieldGrid.Rows.RemoveAt(intIdx)

                        Exit For
                    End If
                Next
            End If

            ' Reselects the table's fields folder after each id, then refreshes the sort combos
            ' and group columns with tracking off.
            SelectTreeNode(BuildNodeKey(NodeKind.FieldsFolder, Me._currentTable.Id))

            Me._changeTrackingEnabled = False
            '更新表对象
            LoadSortCombos(Me._currentTable)
            SetupGroupColumns(Me._currentTable)
            Me._changeTrackingEnabled = True


        Next
        Exit Sub
ErrHandler:
        Call ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, "deleteFlds", True, 0)
    End Sub

    ''' <summary>
    ''' 选中并展开指定的树节点
    ''' </summary>
    ''' <param name="strkey"></param>
    ''' <remarks></remarks>
    Private Sub SelectTreeNode(Optional ByVal strkey As String = "")
        ' An empty key means the tree's current node, and a key with no node is silently ignored.
        ' The found node is selected, which raises AfterSelect if the selection changes, and is
        ' then expanded.
        Dim esNode As TreeNode
        If strkey = "" Then
            esNode = Me.TableTree.CurrentNode
        Else
            esNode = Me.TableTree.GetNode(strkey)
        End If
        If esNode Is Nothing = False Then
            Me.TableTree.SelectedNode = esNode
            esNode.Expand()
        End If
    End Sub

#End Region

#Region "Control事件"

    ''' <summary>
    ''' Edits to the table name, alias, style and required flag all just mark the dialog dirty.
    ''' </summary>
    Private Sub OnNameChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableNameTextBox.TextChanged
        MarkDirty()
    End Sub

    Private Sub OnAliasChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AliasTextBox.TextChanged
        MarkDirty()
    End Sub

    Private Sub OnCellEditorShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles FieldGrid.EditingControlShowing
        If Me.FieldGrid.CurrentCell.ReadOnly Then
            Exit Sub
        End If
    End Sub

    Private Sub OnFieldCellEndEdit(ByVal sender As System.Object, ByVal e As DataGridViewCellEventArgs) Handles FieldGrid.CellEndEdit

    End Sub

    Private Sub OnTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StyleComboBox.SelectedIndexChanged
        MarkDirty()
    End Sub

    Private Sub OnRequiredChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RequiredCheck.CheckedChanged
        MarkDirty()
    End Sub

    Private Sub OnFieldGridSelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FieldGrid.SelectionChanged
        RefreshGridState()
    End Sub

    ''' <summary>
    ''' The new last row gets SetRow(..., 0, 1), the same call OnRemoveRowClick uses to reset the
    ''' last remaining row.
    ''' </summary>
    Private Sub OnAddRowClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddRowButton.Click
        Me.GroupGrid.RowCount = Me.GroupGrid.RowCount + 1
        Me.GroupGrid.SetRow(Me.GroupGrid.RowCount - 1, 0, 1)
        UpdateGridButtons()
        MarkDirty()
    End Sub

    ''' <summary>
    ''' The last row is reset rather than removed, so the group grid never becomes empty. This path
    ''' also skips MarkDirty.
    ''' </summary>
    Private Sub OnRemoveRowClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RemoveRowButton.Click
        If Me.GroupGrid.RowCount = 1 Then
            Me.GroupGrid.SetRow(0, 0, 1)
            Me.RemoveRowButton.Enabled = False
            Exit Sub
        End If
        Me.GroupGrid.Rows.Remove(Me.GroupGrid.CurrentRow)
        UpdateGridButtons()
        MarkDirty()
    End Sub

    Private Sub OnMoveUpClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveUpButton.Click
        ' Bound to MoveUpButton and moves the current row up.
        Me.GroupGrid.UpRow(-1)
        UpdateGridButtons()
        MarkDirty()
    End Sub

    Private Sub OnMoveDownClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MoveDownButton.Click
        ' Bound to MoveDownButton and moves the current row down.
        Me.GroupGrid.DownRow(-1)
        UpdateGridButtons()
        MarkDirty()
    End Sub

    Private Sub OnGroupGridCellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GroupGrid.CellEndEdit
        MarkDirty()
        UpdateGridButtons()
    End Sub

    ''' <summary>
    ''' Remove is disabled only for a single row holding "0" in column 1 and "1" in column 2. Up is
    ''' off on a single row or on row 0. Down is off for 0 or 1 rows or on the last row; e.g. 3 rows
    ''' with row 2 current enable up and disable down.
    ''' </summary>
    Private Sub UpdateGridButtons()
        If Me.GroupGrid.RowCount = 1 And Me.GroupGrid.Text(0, 1) = "0" And Me.GroupGrid.Text(0, 2) = "1" Then
            Me.RemoveRowButton.Enabled = False
        Else
            Me.RemoveRowButton.Enabled = True
        End If
        If Me.GroupGrid.RowCount = 1 Or Me.GroupGrid.CurrentRowIndex = 0 Then
            Me.MoveUpButton.Enabled = False
        Else
            Me.MoveUpButton.Enabled = True
        End If
        If Me.GroupGrid.RowCount = 1 Or Me.GroupGrid.RowCount = 0 Or Me.GroupGrid.CurrentRowIndex = Me.GroupGrid.RowCount - 1 Then
            Me.MoveDownButton.Enabled = False
        Else
            Me.MoveDownButton.Enabled = True
        End If
    End Sub

    Private Sub OnGroupGridSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupGrid.SelectionChanged
        UpdateGridButtons()
    End Sub

    Private Sub OnGridDragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles FieldGrid.DragDrop
        MarkDirty()
    End Sub

    ''' <summary>
    ''' Runs only for the DataType column, after ApplyDataDomain. Numeric base types (Decimal,
    ''' Int16, Double, Int32, Int64) unlock IsMerge and Special; other types lock them and set them
    ''' to "False". DateAutoPopup becomes "True" only for Int32. DataEncrypt is editable only for
    ''' Decimal and Double; for other types both encrypt and decrypt are cleared and locked. For
    ''' Decimal and Double, DataDecrypt's lock is left as it was. Example: an Int32 domain unlocks
    ''' IsMerge and Special, sets DateAutoPopup True and locks encryption.
    ''' </summary>
    Private Sub ApplyFieldTypeRules(ByVal inRow As Integer, ByVal inCol As Integer, ByVal inValue As Object, ByVal inText As String) Handles FieldGrid.SelectedIndexChanged
        If inCol = FieldColumn.DataType Then
            ApplyDataDomain(inRow, inText)
            If Me._dataDomains.Item(inText).BaseType = CESEnum_BaseType.Decimal OrElse Me._dataDomains.Item(inText).BaseType = CESEnum_BaseType.Int16 OrElse Me._dataDomains.Item(inText).BaseType = CESEnum_BaseType.Double OrElse Me._dataDomains.Item(inText).BaseType = CESEnum_BaseType.Int32 OrElse Me._dataDomains.Item(inText).BaseType = CESEnum_BaseType.Int64 Then
                Me.FieldGrid.CellReadonly(inRow, FieldColumn.IsMerge) = False
                Me.FieldGrid.CellReadonly(inRow, FieldColumn.Special) = False
            Else
                Me.FieldGrid.CellReadonly(inRow, FieldColumn.IsMerge) = True
                Me.FieldGrid.Text(inRow, FieldColumn.IsMerge) = CStr(False)
                Me.FieldGrid.CellReadonly(inRow, FieldColumn.Special) = True
                Me.FieldGrid.Text(inRow, FieldColumn.Special) = CStr(False)
            End If
            If Me._dataDomains.Item(inText).BaseType <> CESEnum_BaseType.Int32 Then
                Me.FieldGrid.Text(inRow, FieldColumn.DateAutoPopup) = CStr(False)
            Else
                Me.FieldGrid.Text(inRow, FieldColumn.DateAutoPopup) = CStr(True)
            End If
            If Me._dataDomains.Item(inText).BaseType <> CESEnum_BaseType.Decimal AndAlso Me._dataDomains.Item(inText).BaseType <> CESEnum_BaseType.Double Then
                Me.FieldGrid.Text(inRow, FieldColumn.DataEncrypt) = CStr(False)
                Me.FieldGrid.CellReadonly(inRow, FieldColumn.DataEncrypt) = True
                Me.FieldGrid.Text(inRow, FieldColumn.DataDecrypt) = CStr(False)
                Me.FieldGrid.CellReadonly(inRow, FieldColumn.DataDecrypt) = True
            Else
                Me.FieldGrid.CellReadonly(inRow, FieldColumn.DataEncrypt) = False
            End If
        End If
    End Sub


#End Region

End Class
End Namespace
