' Shows a modal picker over a hierarchical value tree kept in a local table named "Tree_" plus the
' tree's Id, and hands the chosen text or keys back to the caller. ShowPicker copies its arguments
' into fields before the base form is shown, because the Load handler reads them to build the tree
' and preselect the previous result. Trees with at most 1000 values are built in one pass; larger
' ones load only top-level rows and fill in children on expand, using "..." placeholder nodes.
' Checks, selections, search and the OK button all update shared state: txtSelName holds display
' texts and mNewSelVal holds keys. In single-column mode OK returns the keys instead of the text.
' Option Compare Text makes every VB string comparison here case-insensitive.
Option Compare Text
Imports ObtaTor.PubFunc
Imports ObtaTor.ErrorControl
Imports CLDBCommon

Namespace ObtaTor
Friend Class TreePickerDialog
    Inherits ObtaTor.BaseDialogForm

#Region "全局变量"
    ''' <summary>
    ''' Indexes the first dimension of mBookmark, whose columns follow the "k,fk" order of the
    ''' search query.
    ''' </summary>
    Private Enum RowColumn
        Key = 0
        ParentKey = 1
    End Enum
    ''' <summary>
    ''' One row of the tree table, with keys held raw, without the "N" prefix that TreeView node
    ''' names carry.
    ''' </summary>
    Private Structure TreeRecord
        Dim Key As String
        Dim ParentKey As String
        Dim Value As String
    End Structure
#End Region


#Region "***  Form的属性, 用于接收外部的值  ***"
    ''' <summary>
    ''' mLastSelResult is both input and output: it comes in as the value to preselect and goes out
    ''' as the accepted result.
    ''' </summary>
    Private mSettingID As String, mTreeName As String, mDBName As String, mLastSelResult As String
    Private mTreeID As ESStdTree, mTreeDataRepo As New ESStdTreeRepo
    ''' <summary>
    ''' mItemRS is reused by each loader and disposed before it is replaced; mCurResultRS, mBookmark
    ''' and mRowIndex hold the last search's matches and the current position among them.
    ''' </summary>
    Private mItemRS As CLDBCommon.IESRecordset, mCurResultRS As CLDBCommon.IESRecordset, mBookmark As Object, mRowIndex As Integer
    ''' <summary>
    ''' Compared against 1000 after CreateLocalData runs; that choice sets eager or lazy loading,
    ''' and AfterExpand uses the same test to know whether placeholders exist.
    ''' </summary>
    Private mSearchValCount As Integer, mDatabase As CLDBCommon.IDBAccessor
    ''' <summary>
    ''' TreeView_AfterExpand tests for the literal "...", so the two values must stay equal.
    ''' </summary>
    Const mNullNodeSign As String = "..."

    '树型的style, 用于判断是否是多列style
    Private mTreeStyle As CESEnum_TreeStyle
    ''' <summary>
    ''' 1 means items are matched and returned by key; any other value means they are matched by
    ''' display text (see AllowChecked).
    ''' </summary>
    Private mSelType As Integer = 0
    Private mNewSelVal As String = ""
    ''' <summary>
    ''' Set to 1 in Load only for a multi-column style combined with mSelType 1; it switches the
    ''' returned result from texts to the keys gathered in mNewSelVal.
    ''' </summary>
    Private mSignalColType As Integer = 0
    ''' <summary>
    ''' While True, NodeCheckChanged returns at once, so bulk check changes made in code do not
    ''' rebuild the selection for each node.
    ''' </summary>
    Private mNoeNeedExpand As Boolean
    ''' <summary>
    ''' When True, NodeCheckChanged joins items with a comma instead of the tree's SplitChar.
    ''' </summary>
    Private mCommaSeparated As Boolean
    Private mMutiSel As Boolean
    Private mCtrlShiftRange As String = ""
    ''' <summary>
    ''' In multi-select, checking a parent node also loads its children and gives them the same
    ''' checked state.
    ''' </summary>
    Private mIncludeSubLayer As Boolean
    Private mSelected As String
    Private mEditable As Boolean = False
    ''' <summary>
    ''' When True, every check change rebuilds the text and keys from all checked nodes instead of
    ''' adding or removing one item.
    ''' </summary>
    Private mCheckedNodeRelatClient As Boolean = False
    Private treeDataList() As TreeRecord

#End Region
    ''' <summary>
    ''' Loads the fields before calling ShowAndReturn, because Load depends on them; the outcome is
    ''' read afterwards from DialogResult.
    ''' </summary>
    Public Function ShowPicker(ByVal SettingID As String, _
            ByVal strTreeName As String, _
            ByVal selected As String, _
            ByVal selType As Integer, _
            ByVal strDBName As String, _
            ByVal refStdTree As ESStdTree, _
            ByRef strSelValue As String, _
            ByVal bExpand As Boolean, _
            ByVal bMutiSel As Boolean, _
            Optional ByVal CtrlShiftOuputRangeVal As String = "", _
            Optional ByVal IncludeSubLayer As Boolean = False, _
            Optional ByVal editable As Boolean = False, _
            Optional ByVal IncludeSubLayerWhileRoleNodeByValue As Boolean = False _
        ) As System.Windows.Forms.DialogResult

        mTreeName = strTreeName
        mTreeID = refStdTree
        mSettingID = SettingID
        mCtrlShiftRange = CtrlShiftOuputRangeVal
        mLastSelResult = strSelValue
        mDBName = strDBName
        mSelType = selType
        mMutiSel = bMutiSel
        mIncludeSubLayer = IncludeSubLayer
        mSelected = selected
        mEditable = editable
        mCheckedNodeRelatClient = IncludeSubLayerWhileRoleNodeByValue

        MyBase.ShowAndReturn()

        ShowPicker = Me.DialogResult
        ' strSelValue is overwritten only on OK, so a cancelled dialog leaves the caller's value
        ' unchanged.
        If ShowPicker = Windows.Forms.DialogResult.OK Then strSelValue = mLastSelResult

    End Function

#Region "***  Handle Event of Controls  ***"
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clearing goes through the bulk "sel" path, which unchecks every node, empties mNewSelVal and
    ''' rewrites txtSelName.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
        txtSelName.Text = ""
        ExpandNodesByStr("sel", False)
    End Sub
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        On Error GoTo ErrHandle

        mLastSelResult = txtSelName.Text
        ' In single-column mode the keys gathered in mNewSelVal take precedence over any text
        ' typed into an editable txtSelName.
        If mSignalColType = 1 Then
            mLastSelResult = mNewSelVal
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        Exit Sub
ErrHandle:
        Call EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    ''' <summary>
    ''' Walks the whole loaded tree depth-first and appends each checked node's text and key to the
    ''' two lists, parents before children; Mid drops the "N" prefix from the node name.
    ''' </summary>
    Private Sub AppendSelectedNode(ByVal oChildNodes As TreeNodeCollection, _
            ByRef refResultText As String, ByRef refResultValue As String)
        Dim oNode As TreeNode

        For Each oNode In oChildNodes
            If oNode.Checked = True Then
                Call AppItemToList(oNode.Text, refResultText, mTreeID.SplitChar, Not mTreeID.Distinct)
                Call AppItemToList(Mid(oNode.Name, 2, Len(oNode.Name)), refResultValue, mTreeID.SplitChar, Not mTreeID.Distinct)
            End If
            If oNode.Nodes.Count > 0 Then
                Call AppendSelectedNode(oNode.Nodes, refResultText, refResultValue)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Order matters: resolve the tree, restore form settings, configure the TreeView, fill it,
    ''' then preselect. Any error is reported and execution resumes at ErrHandleContinue, so the
    ''' dialog still opens.
    ''' </summary>
    Private Sub TreePickerDialog_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandle

        If mTreeID Is Nothing Then
            ' A caller that passes Nothing for refStdTree gets the tree looked up by its name.
            mTreeID = TemplateService.GetOneStdTree(mTreeName)
        End If

        If mSettingID <> "" Then Call SettingXmlHelper.LoadFormSettingsXml(Me, mSettingID, mTreeID.Id)

        TreeView.CheckBoxes = mMutiSel
        TreeView.LeafOnly = mTreeID.LeafOnly
        TreeView.MultiSelect = mMutiSel
        SelectAllMenu.Visible = mMutiSel
        DeselectAllMenu.Visible = mMutiSel

        mTreeStyle = mTreeID.Style

        ' Example: style MultiCol2 with selType 1 gives mSignalColType 1; the same selType on a
        ' single-column style gives 0.
        If (mTreeStyle = CESEnum_TreeStyle.MultiCol1 Or mTreeStyle = CESEnum_TreeStyle.MultiCol2) And mSelType = 1 Then
            mSignalColType = 1 '只选择一列
        Else
            mSignalColType = 0 '可多列
        End If

        Call ReadTreeDB()

        ' Preselection can only match nodes that exist by now; in lazy mode that means top-level
        ' nodes only.
        If mLastSelResult <> "" Then Call selItem(mLastSelResult)

        txtSelName.ReadOnly = Not mEditable


ErrHandleContinue:
        ' Reached after a normal load as well as after an error; an empty tree disables OK, the
        ' toolbar and Clear.
        If TreeView.Nodes.Count = 0 Then
            cmdOk.Enabled = False
            Toolbar.Enabled = False
            cmdClear.Enabled = False
        End If

        ' A per-user and per-tree setting where 1 means the tree opens fully expanded with its
        ' first root selected.
        Dim isDefaultExpand As Integer = SettingXmlHelper.GetStdListTreeExpandStatus(SessionContext.ConnState.loginInfo.userId, mTreeID.Id)
        DefaultExpandMenu.Checked = isDefaultExpand = 1
        If isDefaultExpand = 1 AndAlso TreeView.Nodes.Count > 0 Then
            TreeView.ExpandAll()
            If TreeView.Nodes.Count > 0 Then TreeView.SelectedNode = TreeView.Nodes(0)
        End If
        Exit Sub
ErrHandle:  '错误处理程序
        Call EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume ErrHandleContinue
    End Sub
#End Region

#Region "***  其他方法  ***"
    ''' <summary>
    ''' An empty database name falls back to the session database. The repository fills the local
    ''' table, and a failure is re-raised into Load's handler. Example: 1000 values load eagerly,
    ''' 1001 load lazily.
    ''' </summary>
    Private Function ReadTreeDB() As Boolean

        If Len(mDBName) = 0 Then mDBName = SessionContext.ConnState.db
        mDatabase = DBHelper.CreateDba2Local(mDBName, "")

        mTreeDataRepo.Connect(SessionContext.ConnState, "", "")
        If mTreeDataRepo.CreateLocalData(mDBName, mTreeID, mSearchValCount, mSettingID, mCtrlShiftRange, Nothing) = False Then
            Err.Raise(mTreeDataRepo.ErrNumber, , mTreeDataRepo.ErrDescription)
        End If

        If mSearchValCount <= 1000 Then
            SimpleLoadStdTree()
        Else
            ComplicatedLoadStdTree()
        End If
        ReadTreeDB = True
    End Function

    ''' <summary>
    ''' Inserts each item of the tree's ValSet into the local table, numbering ids from 1, and
    ''' records the item count. An empty ValSet returns True and leaves mSearchValCount unchanged.
    ''' mDatabase must already be open.
    ''' </summary>
    Private Function ReadStdValSetInfo() As Boolean
        Dim oValSet As New ESStdValSet
        oValSet = mTreeID.ValSet
        If oValSet.Count = 0 Then
            ReadStdValSetInfo = True
            oValSet = Nothing
            Exit Function
        End If

        Dim params As CLDBCommon.cESParams
        params = New cESParams
        Dim initialSQL As String

        Dim i As Integer
        Dim rowIdx As Integer
        rowIdx = 0
        initialSQL = ""
        For i = 1 To oValSet.Count
            With oValSet.Item(i)
                Call AddRowOfInitialData(i, .Key, .Val, .Fkey, params)
            End With
        Next
        mSearchValCount = oValSet.Count
        ReadStdValSetInfo = True
        oValSet = Nothing
    End Function

    ''' <summary>
    ''' Fills the id, k, v and fk columns into params, then inserts one row into this tree's table.
    ''' </summary>
    Private Sub AddRowOfInitialData(ByVal iRow As Integer, ByVal key As String, ByVal val As String, ByVal aFKey As String, ByRef params As CLDBCommon.cESParams)
        Call DBHelper.SetCol(params, "id", iRow, CLDBCommon.ESDataTypes.ES_INT, False, Nothing, False, -1)
        Call DBHelper.SetCol(params, "k", key, ESDataTypes.ES_STRING, False, Nothing, False, -1)
        Call DBHelper.SetCol(params, "v", val, ESDataTypes.ES_STRING, False, Nothing, False, -1)
        Call DBHelper.SetCol(params, "fk", aFKey, ESDataTypes.ES_STRING, False, Nothing, False, -1)
        Call mDatabase.InsertTable("Tree_" & mTreeID.Id, params, Nothing, Nothing, Nothing)
    End Sub

    Private Sub SimpleLoadStdTree()
        '显示树
        Dim paramsByTreeID As CLDBCommon.cESParams, SQL As String
        SQL = ""
        paramsByTreeID = New cESParams
        ' An empty params object means no filter, so every row is read and ShowItem builds the
        ' whole tree.
        mItemRS = mDatabase.SelectTable("Tree_" & mTreeID.Id, "k,v,fk", paramsByTreeID, Nothing, Nothing, Nothing, Nothing)
        If mItemRS.eof Then Exit Sub

        ShowItem()
    End Sub

    Private Sub ComplicatedLoadStdTree()
        Dim paramsByTreeID As CLDBCommon.cESParams, SQL As String
        paramsByTreeID = New CLDBCommon.cESParams


        ' Selects the rows with no parent and the rows whose fk names no existing key, so orphans
        ' appear as roots. Orphans get flag 1, so each always receives a placeholder child; true
        ' roots keep their stored flag.
        SQL = "select k,v, case fk when '' then flag else 1 end as flag from Tree_" & mTreeID.Id & " where fk = '' or (fk <> '' and fk not in (select k from Tree_" & mTreeID.Id & " where k <> ''))"
        mItemRS = mDatabase.ExecQuery(SQL, paramsByTreeID, Nothing)
        If mItemRS.eof Then Exit Sub

        Dim idx As Integer, sNodeK As String, sNodeV As String
        Dim foreColor As Color

        For idx = 0 To mItemRS.rowCount - 1
            sNodeK = "N" & mItemRS.fields("k")
            sNodeV = mItemRS.fields("v")

            ' A key that is already present is skipped, so duplicate rows produce a single node.
            If TreeView.GetNode(sNodeK) Is Nothing Then
                TreeView.AddNode(sNodeK, sNodeV, "", "", "", False, False, AllowChecked(Mid(sNodeK, 2), sNodeV), foreColor, -1)

                ' A positive flag adds a "..." child, which makes the node expandable;
                ' TreeView_AfterExpand later replaces it with the real children.
                If mItemRS.fields("flag", 0) > 0 Then
                    TreeView.AddNode(sNodeK & mNullNodeSign, mNullNodeSign, sNodeK, "", "", False, False, False, foreColor, -1)
                End If
            End If
            mItemRS.MoveNext()
        Next

    End Sub

    ''' <summary>
    ''' Loads the direct children of a raw key by filtering on fk, gives each flagged child its own
    ''' placeholder, then expands the parent. The parent node "N" &amp; nodeKey must already exist
    ''' for the final Expand.
    ''' </summary>
    Private Sub ExpandSubNodes(ByVal nodeKey As String)
        '要注意list中第一个字段是关键字, 第2个是v, 第3个是fK
        Dim paramsByFK As New CLDBCommon.cESParams

        Call DBHelper.SetCol(paramsByFK, "fk", nodeKey, CLDBCommon.ESDataTypes.ES_STRING, False, Nothing, False, -1)
        If Not mItemRS Is Nothing Then
            ' The empty Using block disposes the previous recordset at End Using before the field
            ' is replaced.
            Using mItemRS
            End Using
            mItemRS = Nothing
        End If
        mItemRS = mDatabase.SelectTable("Tree_" & mTreeID.Id, "k,v,fk,flag", paramsByFK, Nothing, Nothing, Nothing, Nothing)
        If mItemRS.eof Then Exit Sub

        Dim sNodeK As String, sNodeV As String, keyByParent As String, foreColor As Color

        While Not mItemRS.eof
            sNodeK = "N" & mItemRS.fields("k")
            sNodeV = mItemRS.fields("v")
            keyByParent = "N" & nodeKey

            TreeView.AddNode(sNodeK, sNodeV, keyByParent, "", "", False, False, AllowChecked(Mid(sNodeK, 2), sNodeV), foreColor, -1)

            If mItemRS.fields("flag", 0) > 0 Then
                TreeView.AddNode(sNodeK & mNullNodeSign, mNullNodeSign, sNodeK, "", "", False, False, False, foreColor, -1)
            End If
            mItemRS.MoveNext()
        End While
        TreeView.GetNode("N" & nodeKey).Expand()

    End Sub

    Private Sub ShowItem()

        '显示list的顺序必须按Item分隔符的形式分级, 例如A|a, A|b, A\c, B|1, ...
        '假如是A\c必须在显示出A|a后才显示.要注意list中第一个字段是关键字, 第2个是v, 第3个是fK
        Dim preNodeK As String, sNodeV As String, sKeyByParent As String

        preNodeK = "" : sNodeV = "" : sKeyByParent = ""

        'treeDataList中key的格式必修是Nxxx, xxx为ID值, 否则加入到treeview时会有问题
        ReDim treeDataList(mItemRS.rowCount)
        Dim idx As Integer
        ' ReDim leaves one extra empty slot past the last row; this loop and the next fill and
        ' process only the first rowCount slots.
        For idx = 0 To mItemRS.rowCount - 1
            treeDataList(idx).Key = mItemRS.fields("k")
            treeDataList(idx).ParentKey = mItemRS.fields("fk")
            treeDataList(idx).Value = mItemRS.fields("v")
            mItemRS.MoveNext()
        Next

        '显示treeview
        For idx = 0 To UBound(treeDataList) - 1
            '显示第Key的节点
            CheckAndAddTopLevelNode(treeDataList(idx))
        Next

        TreeView.Update()
    End Sub

    '同时添加父节点,如果存在父节点的父节点,加入父节点的父节点直到不存在父节点的父节点
    '如果已经添加,则不再重新添加
    Private Sub CheckAndAddTopLevelNode(ByRef nodeData As TreeRecord)
        ' Makes sure every ancestor of nodeData is added before nodeData itself. Example: rows A
        ' (fk ""), B (fk A), C (fk B); handling C recurses to B, which recurses to A and adds root
        ' NA, then adds NB under NA, and finally NC under NB. Repeated calls are harmless because
        ' each add first checks GetNode.
        Dim aFatherNode As New TreeRecord, isFound As Boolean, foreColor As Color

        isFound = False

        If nodeData.ParentKey = "" Then
            If TreeView.GetNode("N" & nodeData.Key) Is Nothing Then
                TreeView.AddNode("N" & nodeData.Key, nodeData.Value, "", "", "", False, False, AllowChecked(nodeData.Key, nodeData.Value), foreColor, -1)
            End If
        Else
            Dim i As Integer
            For i = 0 To UBound(treeDataList)
                ' A row whose parent is itself is excluded from the match, so it is not treated as
                ' its own ancestor.
                If nodeData.ParentKey = treeDataList(i).Key And Not (nodeData.Key = treeDataList(i).Key) Then
                    aFatherNode = treeDataList(i)
                    isFound = True
                    Exit For
                End If
            Next
            If isFound Then
                CheckAndAddTopLevelNode(aFatherNode)
            Else
                If TreeView.GetNode("N" & nodeData.Key) Is Nothing Then
                    TreeView.AddNode("N" & nodeData.Key, nodeData.Value, "", "", "", False, False, AllowChecked(nodeData.Key, nodeData.Value), foreColor, -1)
                End If
                Exit Sub
            End If
            ' Adds the parent with its key as text when it is still missing; the recursive call
            ' normally has already added it.
            If Not (nodeData.ParentKey = nodeData.Key) And TreeView.GetNode("N" & nodeData.ParentKey) Is Nothing Then
                TreeView.AddNode("N" & nodeData.ParentKey, nodeData.ParentKey, "", "", "", False, False, AllowChecked(nodeData.ParentKey, nodeData.ParentKey), foreColor, -1)
            End If
            If TreeView.GetNode("N" & nodeData.Key) Is Nothing Then
                If nodeData.ParentKey <> nodeData.Key Then
                    TreeView.AddNode("N" & nodeData.Key, nodeData.Value, "N" & nodeData.ParentKey, "", "", False, False, AllowChecked(nodeData.Key, nodeData.Value), foreColor, -1)
                Else
                    TreeView.AddNode("N" & nodeData.Key, nodeData.Value, "", "", "", False, False, AllowChecked(nodeData.Key, nodeData.Value), foreColor, -1)
                End If
            End If
        End If

    End Sub

    Private Sub ToolbarButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
            Handles FindButton.Click, LastButton.Click, NextButton.Click, Separator.Click, OperationsButton.Click
        Dim Button As System.Windows.Forms.ToolStripItem
        Button = eventSender

        ' Dispatches on the item's Name, so designer names must be exactly "find", "last" and
        ' "theNext"; other items do nothing.
        Select Case Button.Name
            Case "find"
                Call find_Click()
            Case "last"
                Call last_Click()
            Case "theNext"
                Call theNext_Click()
        End Select
    End Sub
    '工具栏的点击事件
    Private Sub MenuClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
            Handles ExpandAllMenu.Click, ShrinkAllMenu.Click, SelectAllMenu.Click, DeselectAllMenu.Click
        Dim Menu As System.Windows.Forms.ToolStripItem
        Menu = CType(eventSender, System.Windows.Forms.ToolStripMenuItem)
        ' As above, menu Names must match these literals exactly.
        Select Case Menu.Name
            Case "expandall"
                ExpandNodesByStr("expand", True)
            Case "shrinkall"
                ExpandNodesByStr("expand", False)
            Case "selall"
                ExpandNodesByStr("sel", True)
            Case "unselall"
                ExpandNodesByStr("sel", False)
        End Select
    End Sub


    ''' <summary>
    ''' DoWhat is "expand" or "sel". For "sel" the key list is reset and check events are muted
    ''' while every root is walked; the collected texts then replace txtSelName.
    ''' </summary>
    Private Sub ExpandNodesByStr(ByVal DoWhat As String, ByVal v As Boolean)
        Dim i As Integer

        Dim newVal As String
        newVal = ""

        If DoWhat = "sel" Then
            mNewSelVal = ""
            mNoeNeedExpand = True
        End If

        If TreeView.Nodes.Count > 0 Then
            For i = 0 To TreeView.Nodes.Count - 1
                Call ExpandSubNodos(DoWhat, v, TreeView.Nodes(i), newVal)
            Next
            If DoWhat = "sel" Then
                txtSelName.Text = newVal
                mNoeNeedExpand = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nodes with children are expanded or collapsed, and in "sel" mode they are checked only when
    ''' LeafOnly is off; leaves change only in "sel" mode. Items are collected in preorder. Example:
    ''' parent P with leaves a and b, selecting all with LeafOnly gives a, b; without LeafOnly it
    ''' gives P, a, b.
    ''' </summary>
    Private Sub ExpandSubNodos(ByVal DoWhat As String, ByVal v As Boolean, ByVal thisNode As TreeNode, ByRef newVal As String)
        Dim i As Integer
        If thisNode.Nodes.Count > 0 Then
            If DoWhat = "expand" Then
                If v = True Then
                    thisNode.Expand()
                Else
                    thisNode.Collapse()
                End If
            ElseIf DoWhat = "sel" Then
                Dim selNode As Boolean
                selNode = True
                If v = True Then _
                    thisNode.Expand()
                If mTreeID.LeafOnly = True Then
                    selNode = thisNode.Nodes.Count = 0
                End If
                If selNode = True Then
                    thisNode.Checked = v
                End If

                If v = True And selNode = True Then
                    Call AppItemToList(thisNode.Text, newVal, mTreeID.SplitChar, Not mTreeID.Distinct)
                    Call AppItemToList(Mid(thisNode.Name, 2, Len(thisNode.Name)), mNewSelVal, mTreeID.SplitChar, Not mTreeID.Distinct)
                End If
            End If

            For i = 0 To thisNode.Nodes.Count - 1
                Call ExpandSubNodos(DoWhat, v, thisNode.Nodes(i), newVal)
            Next
        ElseIf DoWhat = "sel" Then
            thisNode.Checked = v

            If v = True Then
                Call AppItemToList(thisNode.Text, newVal, mTreeID.SplitChar, Not mTreeID.Distinct)
                Call AppItemToList(Mid(thisNode.Name, 2, Len(thisNode.Name)), mNewSelVal, mTreeID.SplitChar, Not mTreeID.Distinct)
            End If
        End If
    End Sub


    Private Sub TreeView_AfterExpand(ByVal eventSender As Object, ByVal eventArgs As TreeViewEventArgs) Handles TreeView.AfterExpand
        ' Only lazy trees have placeholders. Removing the "..." child before loading means a
        ' second expand finds a real first child and returns, so children load once. Other code
        ' also calls this handler directly to force a load.
        If mSearchValCount > 1000 Then
            Dim firstNode As TreeNode
            firstNode = eventArgs.Node.Nodes(0)
            If firstNode Is Nothing Then Exit Sub
            If firstNode.Text <> "..." Then Exit Sub
            firstNode.Remove()
            ' The root-level name "N" maps to the empty key.
            Call ExpandSubNodes(IIf(eventArgs.Node.Name = "N", "", Mid(eventArgs.Node.Name, 2, Len(eventArgs.Node.Name))))
        End If
    End Sub

    Private Sub TreeView_AfterSelect(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.TreeViewEventArgs) Handles TreeView.AfterSelect
        ' Single selection only: the text box is updated and the dialog stays open; with LeafOnly,
        ' nodes that have children are ignored.
        If mMutiSel Then Exit Sub

        Dim Node As TreeNode
        Node = eventArgs.Node

        If Node Is Nothing Then Exit Sub

        If mTreeID.LeafOnly = True Then
            If Not Node.FirstNode Is Nothing Then Exit Sub
        End If

        txtSelName.Text = Node.Text
        If mSignalColType = 1 Then
            mNewSelVal = Mid(Node.Name, 2, Len(Node.Name))
        End If
    End Sub

    Private Sub TreeView_NodeMouseDoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView.NodeMouseDoubleClick
        If mMutiSel Then Exit Sub

        Dim Node As TreeNode

        Node = eventArgs.Node
        If Node Is Nothing Then Exit Sub

        If mTreeID.LeafOnly = True Then
            If Not Node.FirstNode Is Nothing Then Exit Sub
        End If

        On Error GoTo ErrHandle
        ' A double-click accepts at once, writing mLastSelResult directly instead of going through
        ' cmdOk_Click.
        mLastSelResult = Node.Text
        If mSignalColType = 1 Then
            mLastSelResult = Mid(Node.Name, 2, Len(Node.Name))
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
        Exit Sub
ErrHandle:
        Call EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    Private Sub NodeCheckChanged(ByVal thisNode As System.Windows.Forms.TreeNode) Handles TreeView.NodeCheckChanged
        ' Multi-select adds or removes the node's text (and key, in single-column mode) using a
        ' comma or SplitChar. Single-select mirrors whatever node the control reports as checked.
        If mNoeNeedExpand Then Exit Sub
        On Error GoTo ErrHandle
        Dim newVal As String

        If mMutiSel Then
            newVal = txtSelName.Text
            Dim colCons As String = ","
            If Not mCommaSeparated Then colCons = mTreeID.SplitChar

            If thisNode.Checked = True Then
                If mSignalColType = 1 Then
                    Call AppItemToList(Mid(thisNode.Name, 2, Len(thisNode.Name)), mNewSelVal, colCons, Not mTreeID.Distinct)
                End If

                Call AppItemToList(thisNode.Text, newVal, colCons, Not mTreeID.Distinct)
            Else
                If mSignalColType = 1 Then
                    mNewSelVal = SetMinus(mNewSelVal, Mid(thisNode.Name, 2, Len(thisNode.Name)), colCons)
                End If
                newVal = SetMinus(newVal, thisNode.Text, colCons)
            End If

            ' Replaces the incremental result with a full rescan of every checked node, which
            ' always joins items with SplitChar.
            If mCheckedNodeRelatClient Then
                Dim Client As String = ""
                Dim RelatClient As String = ""
                AppendSelectedNode(TreeView.Nodes, Client, RelatClient)
                newVal = Client
                mNewSelVal = RelatClient
            End If
        Else
            If Not TreeView.CheckedNode Is Nothing Then
                newVal = TreeView.CheckedNode.Text
                If mSignalColType = 1 Then
                    mNewSelVal = Mid(TreeView.CheckedNode.Name, 2, Len(TreeView.CheckedNode.Name))
                End If
            Else
                newVal = ""
                mNewSelVal = ""
            End If
        End If

        txtSelName.Text = newVal
        ' Loads the node's lazy children first, because only nodes that exist can receive the
        ' parent's checked state.
        If mMutiSel AndAlso mIncludeSubLayer AndAlso thisNode.Nodes.Count > 0 Then
            TreeView_AfterExpand(TreeView, New System.Windows.Forms.TreeViewEventArgs(thisNode))
            TreeView.CheckedAllChildNodes(thisNode, thisNode.Checked)
        End If
        Exit Sub
ErrHandle:
        Call EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Searches display values with a parameterised LIKE '%text%' and orders matches by parent key.
    ''' The previous result set is disposed first. Prev and Next are enabled only when there is more
    ''' than one match, and no match is reported through RaiseError.
    ''' </summary>
    Private Sub find_Click()
        On Error GoTo ErrHandle
        Dim params As New cESParams
        Dim sKeys As String, txtSearch As String
        txtSearch = DpiScaler.LocalizeText("R38207", "请输入需要查找的内容")
        sKeys = SelectionDialogs.InputText(txtSearch, DpiScaler.LocalizeText("R38201", "查找"), "", "", False, False, False)
        If Len(sKeys) > 0 Then
            Call DBHelper.SetCol(params, "v", "%" & sKeys & "%", ESDataTypes.ES_STRING, False, Nothing, False, -1)

            Dim sqlStr As String
            sqlStr = "select k,fk from Tree_" & mTreeID.Id & " where v like ? order by fk"

            If Not mCurResultRS Is Nothing Then
                Using mCurResultRS
                End Using
                mCurResultRS = Nothing
            End If
            mCurResultRS = mDatabase.ExecQuery(sqlStr, params, Nothing)
            ' Copies the rows into a two-dimensional array indexed as (column, row), which
            ' RowColumn addresses.
            mBookmark = mCurResultRS.GetRows(0, 0, False)
            mRowIndex = 0

            LastButton.Enabled = mCurResultRS.rowCount > 1
            NextButton.Enabled = LastButton.Enabled

            If mCurResultRS.rowCount = 0 Then
                RaiseError(38206, "", sKeys)
            Else
                Dim sRealKey As String, sFKey As String
                sRealKey = mBookmark(RowColumn.Key, mRowIndex)
                sFKey = mBookmark(RowColumn.ParentKey, mRowIndex)
                Call ShowNodeByKey(sRealKey, sFKey)

                mBookmark(RowColumn.ParentKey, mRowIndex) = sFKey
            End If
        End If

ExitSub1:
        Exit Sub
ErrHandle:
        Call EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume ExitSub1
    End Sub

    ''' <summary>
    ''' In lazy mode the target may not be loaded yet. If its parent is also missing, SameLevelNodes
    ''' loads the ancestor chain from the top down; expanding the parent then loads the target.
    ''' After that the node is selected, focused and its ancestors are expanded.
    ''' </summary>
    Private Sub ShowNodeByKey(ByVal realK As String, ByRef sFKey As String)
        Dim sFNodeK As String
        Dim sNodeK As String = "N" & realK
        If TreeView.GetNode(sNodeK) Is Nothing Then
            sFNodeK = "N" & sFKey
            If TreeView.GetNode(sFNodeK) Is Nothing Then Call SameLevelNodes(sFKey)
            TreeView_AfterExpand(TreeView, New System.Windows.Forms.TreeViewEventArgs(TreeView.GetNode(sFNodeK)))
        End If

        TreeView.SelectedNode = TreeView.GetNode(sNodeK)
        TreeView.Focus()
        Call ExpandFather(TreeView.GetNode(sNodeK))
    End Sub

    '展开MyNode的所有父节点
    Private Sub ExpandFather(ByVal MyNode As TreeNode)
        ' Walks upward expanding each parent; a node with no parent is left as it is.
        If MyNode Is Nothing Then
            Exit Sub
        Else
            If MyNode.Parent IsNot Nothing Then
                MyNode.Parent.Expand()
                If MyNode.Parent.Parent IsNot Nothing Then
                    ExpandFather(MyNode.Parent)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the fk of nodeKey, recursively loads that parent's level first if it is missing, then
    ''' expands it so nodeKey's node exists. Example: X under B under A, with only A loaded: looking
    ''' up B finds parent A, and expanding NA loads B; the caller then expands NB to load X.
    ''' </summary>
    Private Sub SameLevelNodes(ByVal nodeKey As String)
        Dim paramsByFK As New CLDBCommon.cESParams

        Call DBHelper.SetCol(paramsByFK, "k", nodeKey, CLDBCommon.ESDataTypes.ES_STRING, False, Nothing, False, -1)
        Dim logRs As CLDBCommon.IESRecordset
        Dim sFNodeK As String
        logRs = mDatabase.SelectTable("Tree_" & mTreeID.Id, "fk", paramsByFK, Nothing, Nothing, Nothing, Nothing)
        Using logRs
            sFNodeK = "N" & logRs.fields("fk")
            If TreeView.GetNode(sFNodeK) Is Nothing Then Call SameLevelNodes(logRs.fields("fk"))
        End Using
        TreeView_AfterExpand(TreeView, New System.Windows.Forms.TreeViewEventArgs(TreeView.GetNode(sFNodeK)))
    End Sub

    ''' <summary>
    ''' Steps the match index with wrap-around. Example with 3 matches: index 2 + 1 becomes 0, and
    ''' index 0 − 1 becomes 2.
    ''' </summary>
    Private Sub Earlier_Click(ByVal moveStep As Integer)
        mRowIndex = mRowIndex + moveStep
        If mRowIndex > mCurResultRS.rowCount - 1 Then mRowIndex = 0
        If mRowIndex < 0 Then mRowIndex = mCurResultRS.rowCount - 1
    End Sub
    ''' <summary>
    ''' Moves to the previous search match, doing nothing when no search has run or it found no
    ''' rows.
    ''' </summary>
    Private Sub last_Click()
        On Error GoTo ErrHandle
        Dim sRealKey As String, sFKey As String

        If mCurResultRS Is Nothing Then Exit Sub
        If mCurResultRS.rowCount <= 0 Then Exit Sub

        Earlier_Click(-1)

        sRealKey = mBookmark(RowColumn.Key, mRowIndex)
        sFKey = mBookmark(RowColumn.ParentKey, mRowIndex)
        ShowNodeByKey(sRealKey, sFKey)
        mBookmark(RowColumn.ParentKey, mRowIndex) = sFKey

        Exit Sub
ErrHandle:
        Call EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    ''' <summary>
    ''' Moves to the next search match, with the same guards as last_Click.
    ''' </summary>
    Private Sub theNext_Click()
        On Error GoTo ErrHandle
        Dim sRealKey As String, sFKey As String

        If mCurResultRS Is Nothing Then Exit Sub
        If mCurResultRS.rowCount <= 0 Then Exit Sub

        Earlier_Click(1)

        sRealKey = mBookmark(RowColumn.Key, mRowIndex)
        sFKey = mBookmark(RowColumn.ParentKey, mRowIndex)
        ShowNodeByKey(sRealKey, sFKey)
        mBookmark(RowColumn.ParentKey, mRowIndex) = sFKey

        Exit Sub
ErrHandle:
        Call EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    ''' <summary>
    ''' Checks every loaded node found in selStr with check events muted. The text is rebuilt in
    ''' tree order, not selStr order: with a comma SplitChar, "b,a" against tree order a, b becomes
    ''' "a,b".
    ''' </summary>
    Private Sub selItem(ByVal selStr As String)
        Dim newVal As String
        newVal = ""
        mNoeNeedExpand = True

        Dim i As Integer
        For i = 0 To TreeView.Nodes.Count - 1
            Call findItem(TreeView.Nodes(i), selStr, newVal)
        Next
        txtSelName.Text = newVal

        mNoeNeedExpand = False
    End Sub

    ''' <summary>
    ''' Recurses depth-first through a node and its children, checking each match and appending its
    ''' text, and in single-column mode its key.
    ''' </summary>
    Private Sub findItem(ByVal theNode As TreeNode, ByVal selStr As String, ByRef newVal As String)
        Dim thisVal As String, compareVal As String, i As Integer
        thisVal = theNode.Name

        thisVal = Mid(thisVal, 2, Len(thisVal))
        ' Preselection matches keys in single-column mode and display text otherwise, split on
        ' the tree's SplitChar.
        compareVal = IIf(mSignalColType <> 1, theNode.Text, thisVal)
        If ItemExists(compareVal, selStr, mTreeID.SplitChar) = True Then
            theNode.Checked = True
            If mSignalColType = 1 Then
                Call AppItemToList(thisVal, mNewSelVal, mTreeID.SplitChar, False)
            End If
            Call AppItemToList(theNode.Text, newVal, mTreeID.SplitChar, False)
        End If

        If theNode.Nodes.Count > 0 Then
            For i = 0 To theNode.Nodes.Count - 1
                Call findItem(theNode.Nodes(i), selStr, newVal)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Disposes both recordsets through empty Using blocks, then saves the form settings when a
    ''' setting id was given.
    ''' </summary>
    Private Sub TreePickerDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not mItemRS Is Nothing Then
            Using mItemRS
            End Using
        End If
        If Not mCurResultRS Is Nothing Then
            Using mCurResultRS
            End Using
        End If

        If mSettingID <> "" Then Call SettingXmlHelper.SaveFormSettingsXml(Me, mSettingID, mTreeID.Id)
    End Sub

    ''' <summary>
    ''' Sets each node's initial checked state: always unchecked in single-select; otherwise checked
    ''' when its key (mSelType 1) or its display value appears in mSelected.
    ''' </summary>
    Private Function AllowChecked(ByVal nodeKey As String, ByVal nodeValue As String) As Boolean
        If Not mMutiSel Then
            Return False
        Else
            Dim bFlag As Boolean = False
            If mSelType = 1 Then
                bFlag = ItemExists(nodeKey, mSelected, mTreeID.SplitChar)
            Else
                bFlag = ItemExists(nodeValue, mSelected, mTreeID.SplitChar)
            End If
            Return bFlag

        End If
    End Function

#End Region

    Private Sub DefaultExpandMenu_Click(sender As Object, e As EventArgs) Handles DefaultExpandMenu.Click
        ' Stores the menu's checked state as 1 or 0 for this user and tree; Load reads it back the
        ' next time the dialog opens.
        Call SettingXmlHelper.SetStdListTreeExpandStatus(SessionContext.ConnState.loginInfo.userId, mTreeID.Id, IIf(DefaultExpandMenu.Checked, 1, 0))
    End Sub
End Class
End Namespace
