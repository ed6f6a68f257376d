' Lets the user browse a report's tables in a tree and edit their display settings, then tells the
' caller whether anything changed. ShowAndReturnSelection stores the report id, shows the dialog,
' and copies _isDirty and _deleteIds back to the caller once it closes. OnFormLoad connects the
' repositories, loads tables and sheets, and builds the tree: an "all tables" root, then one node
' per table holding fields, grouping and ordering folders. Control change handlers call MarkDirty,
' and _changeTrackingEnabled is switched on only at the end of a successful load. Option Compare
' Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports ObtaTor

Namespace ObtaTor
Partial Friend Class AttchFieldDialog
    Inherits BaseDialogForm

#Region "界面元素"
    Private WithEvents MainSplit As System.Windows.Forms.SplitContainer
    Private WithEvents HiddenRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents VisibleRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents AliasTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents AliasLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents SheetCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents RequiredGroup As ControlLibrary.MyGroupBox
    Friend WithEvents RequiredCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents RequiredHintLabel As MetroFramework.Controls.MetroLabel

#End Region

#Region "界面元素 2015-11-12"
    Private WithEvents UnCreateButton As System.Windows.Forms.ToolStripButton
    Private WithEvents TreeMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents TreeMenuItem0 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TreeMenuItem9 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents GroupGrid As ControlLibrary.MyGrid
    Friend WithEvents AddRowButton As MetroFramework.Controls.MetroButton
    Friend WithEvents MoveDownButton As MetroFramework.Controls.MetroButton
    Friend WithEvents MoveUpButton As MetroFramework.Controls.MetroButton
    Friend WithEvents RemoveRowButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FieldSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents TableSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents MultiSelectCheck As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TableNameLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents HintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents CountLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents IconList As System.Windows.Forms.ImageList
    Private WithEvents MainToolStrip As ControlLibrary.MyToolStrip
    Private WithEvents ByRowColRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents ByDataCountRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents CrossShowTypeGroup As ControlLibrary.MyGroupBox
    Friend WithEvents StatisticGroup As ControlLibrary.MyGroupBox
    Private WithEvents StatisticBelowRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents StatisticAboveRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents AverageCheck As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SumCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents AttachFieldDropDown As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents AddComputeFieldItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddJoinFieldItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AttachSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents LabelColorLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents LabelColorBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    Friend WithEvents NotSaveEmptyValCheck As MetroFramework.Controls.MetroCheckBox

#End Region


#Region "处理中"

    ''' <summary>
    ''' deleteIds and tabRngChanged are outputs filled after the dialog closes; toRtfId defaults to
    ''' 0 when the caller omits it.
    ''' </summary>
    Public Function ShowAndReturnSelection(ByVal rtId As String, ByRef deleteIds As String, ByRef tabRngChanged As Boolean, Optional ByVal toRtfId As Integer = 0) As System.Windows.Forms.DialogResult
        ' OnFormLoad reads _rtId while the dialog is being shown, so both fields must be
        ' set before ShowAndReturn.
        _rtId = rtId
        _toRtfId = toRtfId
        Dim result As System.Windows.Forms.DialogResult = MyBase.ShowAndReturn()
        ' Both outputs are copied whatever the dialog result, so a cancelled dialog still reports
        ' the dirty flag and deletion ids it gathered.
        tabRngChanged = _isDirty
        deleteIds = _deleteIds
        ' The base dialog's result is passed back, so callers can tell confirm from cancel.
        Return result
    End Function

    Private Sub LoadTables()
        '加载表
        _tableRepo.Connect(SessionContext.ConnState, "", "")
        _rtTables = _tableRepo.GetAll(_rtId, True, False, False, True)
        ' A Nothing result is reported through ErrorControl with the repository's own error number
        ' and description.
        If _rtTables Is Nothing Then
            ErrorControl.EchoError(_tableRepo.ErrNumber, _tableRepo.ErrDescription, "getTables", True, 0)
        End If


    End Sub

    Private Sub AddTableNodes()
        '添加全部表
        TableTree.Clear()
        ' The root node has id 0 and an empty parent key; its text comes from resource R35939,
        ' falling back to the given text.
        AddTreeNode(NodeKind.Tables, 0, DpiScaler.LocalizeText("R35939", "全部表"), "", "", False)

        '加载每个表数据
        Dim r As Integer, rMaxR As Integer
        ' With no tables, Count - 1 is -1, so the loop does not run and only the root node
        ' remains.
        rMaxR = _rtTables.Count - 1
        For r = 0 To rMaxR
            AddTableNode(_rtTables.Item(r))
        Next

    End Sub

    Private Sub AddTableNode(ByRef table As ESRtTable)
        '添加表
        AddTreeNode(NodeKind.Table, table.Id, table.Name, "", "", True)
        Dim tableKey As String
        ' The key is rebuilt with BuildNodeKey from kind and id, so later lookups must derive it
        ' the same way to find this node.
        tableKey = BuildNodeKey(NodeKind.Table, table.Id)

        '添加字段
        AddTreeNode(NodeKind.FieldsFolder, table.Id, DpiScaler.LocalizeText("R35940", "字段"), tableKey, "", False)
        '添加分类
        AddTreeNode(NodeKind.GroupFolder, table.Id, DpiScaler.LocalizeText("R35941", "分类显示"), tableKey, "", False)
        '添加排序
        AddTreeNode(NodeKind.OrderFolder, table.Id, DpiScaler.LocalizeText("R35942", "默认排序"), tableKey, "", False)
        ' Expanding right after the three folders are added makes them visible; GetNode depends on
        ' the key matching the one just built.
        TableTree.GetNode(tableKey).Expand()

        '添加字段
        RefreshTableFields(table)

    End Sub

    ''' <summary>
    ''' clearFirst defaults to False for the first build; passing True removes the existing field
    ''' nodes before re-adding them.
    ''' </summary>
    Private Sub RefreshTableFields(ByRef table As ESRtTable, Optional ByVal clearFirst As Boolean = False)
        Dim r As Integer, rMaxR As Integer
        Dim currentNode As TreeNode, nextNode As TreeNode
        Dim folderKey As String
        folderKey = BuildNodeKey(NodeKind.FieldsFolder, table.Id)

        '清除所有字段
        If clearFirst Then
            ' The next sibling is read before each removal, because a node that has been removed
            ' can no longer lead to the rest of the list.
            nextNode = TableTree.GetNode(folderKey).Nodes(0)
            While Not nextNode Is Nothing
                currentNode = nextNode
                nextNode = currentNode.NextNode
                TableTree.Remove(currentNode.Name)
            End While
            nextNode = Nothing
            currentNode = Nothing
        End If

        ' Plain fields are appended in collection order under the table's fields folder.
        rMaxR = table.Fields.Count - 1
        For r = 0 To rMaxR
            With table.Fields.Item(r)
                AddTreeNode(NodeKind.Field, .Id, .Name, folderKey, "", False)
            End With
        Next

        '添加附加字段
        If table.AttchFields.Count > 0 Then
            '添加字段
            AddTreeNode(NodeKind.AttchFlds, table.Id & "_ATTCH", DpiScaler.LocalizeText("R21334", "附加字段"), folderKey, "", False)

            ' The attached-fields folder exists only when the table has attached fields; its id
            ' gets an "_ATTCH" suffix (table 7 gives "7_ATTCH") so its key differs from the
            ' table's own. Reassigning folderKey nests the attached fields under this subfolder
            ' instead of the fields folder.
            folderKey = BuildNodeKey(NodeKind.AttchFlds, table.Id & "_ATTCH")

            For Each attchField As ESAttchField In table.AttchFields
                AddTreeNode(NodeKind.AttchFld, attchField.Id, attchField.Name, folderKey, "", False)
            Next

        End If

    End Sub


    ''' <summary>
    ''' There is no Handles clause, so this runs only for controls attached to it with AddHandler.
    ''' </summary>
    Private Sub OnCriteriaChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MarkDirty()
    End Sub

    Private Sub OnComboIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' sender is late-bound; index 0 is ignored, so selecting the first entry does not mark the
        ' dialog dirty.
        If sender.SelectedIndex > 0 Then
            MarkDirty()
        End If

    End Sub

    Private Sub OnOrderNoChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrderNoCombo1.SelectedIndexChanged, OrderNoCombo2.SelectedIndexChanged, OrderNoCombo3.SelectedIndexChanged
        MarkDirty()
    End Sub

    Private Sub OnOrderTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrderTypeCombo1.SelectedIndexChanged, OrderTypeCombo2.SelectedIndexChanged, OrderTypeCombo3.SelectedIndexChanged
        MarkDirty()
    End Sub

    Private Sub OnExtDownChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtDownCheckBox.CheckStateChanged
        MarkDirty()
    End Sub

    Private Sub OnExtRightChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtRightCheckBox.CheckStateChanged
        MarkDirty()
    End Sub

    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Redraw stays off while the panel is filled and is switched back on in Finally, even
            ' when loading fails.
            ControlHelper.RedrawHelper.DisableRedraw(Me.MainSplit.Panel2)

            ' Saved form settings are looked up by report id, which is why _rtId must already be
            ' set.
            SettingXmlHelper.LoadFormSettingsXml(Me, _rtId, 0)

            '调整数据表名称
            Dim r As Integer
            ' Captions of the first five tab pages are cleared, so MainTabs needs at least five
            ' pages.
            For r = 0 To 4
                MainTabs.TabPages(r).Text = ""
            Next
            MainTabs.Top = MainToolStrip.Height

            '类型下拉框
            For r = 1 To 4
                ' Addition binds tighter than &, so r = 1 gives key "R35981" and r = 4 gives
                ' "R35984"; each item's value is r, from 1 to 4.
                StyleComboBox.Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R" & 35981 + r - 1), r))
            Next
            LoadDataDomains()

            InitToolbarData()

            '加载报表和类型
            _tableRepo.Connect(SessionContext.ConnState, "", "")
            _fieldRepo.Connect(SessionContext.ConnState, "", "")
            ' Order matters: tables must be loaded before AddTableNodes reads them, and the tree
            ' must exist before its first node, the "all tables" root, is selected.
            LoadTables()
            LoadSheets()
            AddTableNodes()
            InitializeGridColumns()
            SelectTreeNode(TableTree.Nodes(0).Name)
            BindGrids()
            ' Reached only if every step above succeeds; an exception leaves tracking off.
            _changeTrackingEnabled = True

        Catch ex As Exception
            ' Load errors are shown rather than rethrown, so the dialog still opens with whatever
            ' was built.
            ErrorControl.EchoError(ex, -1, "", 0)
        Finally
            ControlHelper.RedrawHelper.EnableRedraw(Me.MainSplit.Panel2)
        End Try

    End Sub

    Private Sub LoadSheets()
        '加载表
        SheetCombo.Clear()

        Dim tmp As New cTmp
        Dim repo As New cTmpRepo
        repo.Connect(SessionContext.ConnState, "", "")

        tmp.RtId = _rtId
        ' A failed sheet query is raised as a VB error, which OnFormLoad's Catch receives.
        If Not repo.GetSheets(tmp) Then
            Err.Raise(repo.ErrNumber, , repo.ErrDescription)
        End If

        Dim r As Integer
        For r = 0 To tmp.Sheets.Count - 1
            With tmp.Sheets.Item(r)
                ' Each sheet is added with its id as the value and its name as the display text.
                SheetCombo.AddItem(.Id, .Name, True)
            End With
        Next
        tmp = Nothing

    End Sub


#End Region


End Class
End Namespace
