' A template picker dialog: a category tree on the left filters a grid of templates, and in
' multi-select mode a second grid (SelectGrid) collects the checked templates across tree nodes.
' ShowAndReturn stores its arguments in fields and shows the form. Load then runs Init, which
' builds the columns, the tree and the initial selection, and selecting a tree node refills grd.
' OK collects ids and names through GetResult and closes only when the id is non-empty. The ByRef
' arguments are written back only on OK. Option Compare Text makes every = and <> string test here
' case-insensitive.
Option Compare Text

Namespace ObtaTor
Public Class frmDgn_TmpSelect
    Inherits BaseDialogForm

    ''' <summary>
    ''' Source of all rows and tree nodes; Init replaces Nothing with an empty list.
    ''' </summary>
    Dim _tmps As TemplateList
    ''' <summary>
    ''' Comma-separated ids listed under the "N_" node; when empty, that node is removed.
    ''' </summary>
    Dim _recRtIds As String
    Dim _multiSelect As Boolean
    '单一选择模式编辑控件
    Dim _notMultiEditable As Boolean
    ''' <summary>
    ''' _rtId carries the incoming selection (a comma list in multi mode, one id otherwise) and
    ''' later the outgoing result; _rtName is output only.
    ''' </summary>
    Dim _rtId As String, _rtName As String

    ''' <summary>
    ''' Column indices into grd in multi mode, where each row starts with a checkbox value (False),
    ''' so the number is at 1, name at 2 and id at 3.
    ''' </summary>
    Private Enum RowColumnKey
        TmpNo = 1
        TmpName = 2
        TmpId = 3
    End Enum

    ''' <summary>
    ''' Column indices used with SelectGrid's Text, FindRow and ImageValue calls.
    ''' </summary>
    Private Enum GridColumnKey
        Del = 1
        TmpNo = 2
        TmpName = 3
        TmpId = 4
    End Enum

    ''' <summary>
    ''' 选择记录输出
    ''' </summary>
    ''' <param name="tmps">模板集</param>
    ''' <param name="recRtIds">需要选择的主键串</param>
    ''' <param name="rtId">返回的主键串</param>
    Public Overloads Function ShowAndReturn(tmps As TemplateList, _
                                            recRtIds As String, _
                                            ByRef rtId As String, _
                                            ByRef rtName As String, _
                                            Optional multiSelect As Boolean = False) As System.Windows.Forms.DialogResult
        ' Fields must be set before the base call, because showing the form raises Load, and Init
        ' reads them.
        _tmps = tmps
        _recRtIds = recRtIds
        _multiSelect = multiSelect
        _rtId = rtId
        MyBase.ShowAndReturn()

        ShowAndReturn = Me.DialogResult
        ' On Cancel or on closing the form, rtId and rtName keep the caller's values.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            rtId = _rtId
            rtName = _rtName
        End If
    End Function

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim rtId As String = ""
        Dim rtName As String = ""

        '输出
        Call GetResult(rtId, rtName)
        _rtId = rtId
        ' An empty id (no rows, or nothing collected) leaves the dialog open with no result.
        If _rtId = "" Then Exit Sub
        _rtName = rtName
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmDgn_Select_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call Init()
    End Sub

    Public Sub Init()
        If _tmps Is Nothing Then _tmps = New TemplateList

        Call InitGridStyle()
        Call InitTmpList()

        ' Setting SelectedNode raises tv_AfterSelect, which fills grd. InitGridStyle runs first so
        ' that SelectGrid is already filled when rows get their check marks.
        If _tmps.Count > 0 And tv.Nodes.Count >= 1 Then
            tv.SelectedNode = tv.Nodes(0)
        End If

        ' Binds SearchBox to grd so searching acts on the grid that node selection fills.
        Call SetCompent()
    End Sub

    '加载控件
    Private Sub InitGridStyle()
        If _multiSelect Then
            grd.MultiSelect = True
        Else
            grd.MultiSelect = False
        End If

        With grd
            ' A width of 0 hides a column while keeping its value; the Id column is always hidden
            ' but is read by GetResult and FindRow.
            .AddCol(DpiScaler.LocalizeText("48250"), IIf(_notMultiEditable, 0, 120))
            .AddCol(DpiScaler.LocalizeText("48251"), IIf(_notMultiEditable, 0, 204))
            .AddCol("Id", 0)
        End With

        With SelectGrid
            .AddCol("", 30, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.DataGridViewCheckBoxColumn)
            .AddCol(DpiScaler.LocalizeText("48250"), IIf(_notMultiEditable, 0, 120))
            .AddCol(DpiScaler.LocalizeText("48251"), IIf(_notMultiEditable, 0, 204))
            .AddCol("Id", 0)
        End With

        ' Multi mode shows SelectGrid preloaded from _rtId; single mode collapses it away.
        If _multiSelect Then
            grd.ChkMultiSelect = True
            SelectGrid.Visible = True
            Call InitSelectList()
        Else
            Call NotMultiInitTmpList()
        End If
    End Sub

    '初始化选择列表
    Private Sub InitSelectList()
        If _rtId <> "" Then
            Dim temp_Array() As String
            Dim temp As cTmp
            Dim i As Integer

            ' Each id in _rtId is looked up by key in _tmps. Row i gets a blank first cell,
            ' number, name and id, plus the delete icon.
            temp_Array = Split(_rtId, ",", , CompareMethod.Text)
            For i = 0 To UBound(temp_Array)
                temp = _tmps.Item(temp_Array(i))
                SelectGrid.RowCount = SelectGrid.RowCount + 1
                SelectGrid.SetRow(i, "", temp.RtNo, temp.RtName, temp.RtId)
                SelectGrid.ImageValue(i, GridColumnKey.Del) = IconImages.Images.Item(0)
            Next
        End If
    End Sub

    '不允许选择的列表加载
    Private Sub NotMultiInitTmpList()
        SelectGrid.Visible = False
        ' Moving the splitter to the full height collapses the pane that holds SelectGrid.
        SplitPane.SplitterDistance = SplitPane.Height
    End Sub

    '初始化列表
    Private Sub InitTmpList()
        '树形菜单初始化
        tv.AddNode("N_", DpiScaler.LocalizeText("48252"), , "folder")
        ' Three fixed roots: N_ for the listed ids, A_ for all templates, O_ for templates with no
        ' class.
        tv.AddNode("A_", DpiScaler.LocalizeText("48253"), , "folder")
        tv.AddNode("O_", DpiScaler.LocalizeText("48254"), , "folder")

        Dim i As Integer, Length As Integer
        Dim tmpClass As String
        Dim tmpPath As String
        Dim _isNull As Boolean

        Length = _tmps.Count
        For i = 0 To Length - 1
            With _tmps.Item(i)
                tmpClass = .ClassFullName
                If .Path = "" Then
                    tmpPath = ""
                Else
                    ' Mid drops the first and last characters, so the path ".3.7." becomes "3.7"
                    ' before it is split into node keys.
                    tmpPath = Mid(.Path, 2, Len(.Path) - 2)
                End If
            End With
            ' _isNull records whether any template lacks a class; if none does, the O_ folder is
            ' removed.
            If Len(tmpClass) = 0 Then
                _isNull = True
            Else
                Call TvAddNode(tmpClass, tmpPath)
            End If
        Next

        '删除空节点
        If Not _isNull Then
            If tv.Nodes.Count >= 3 Then
                ' The name is checked because the root at index 2 is not always O_.
                If tv.Nodes(2).Name = "O_" Then
                    tv.Remove(tv.Nodes(2).Name)
                End If
            End If
        End If

        ' With no listed ids, N_ is removed, so A_ becomes node 0 and is the node Init selects.
        If String.IsNullOrEmpty(_recRtIds) Then
            If tv.Nodes(0).Name = "N_" Then
                tv.Remove(tv.Nodes(0).Name)
            End If
        End If
    End Sub


    '加载列表(键值对)
    Private Sub NewTmpList()
        If Len(_recRtIds) = 0 Then Exit Sub

        '临时数组
        Dim temp_array() As String
        Dim i As Integer, Length As Integer, icount As Integer
        Dim _tmp As cTmp

        temp_array = Split(_recRtIds, ",", , CompareMethod.Text)
        Length = UBound(temp_array)
        grd.Rows.Clear()
        ' Rows are preallocated for every id, filled only for ids found in _tmps, then trimmed.
        ' Example: "5,9,12" with 9 missing gives RowCount 3 and icount 2, so the grid is cut to 2
        ' rows.
        grd.RowCount = Length + 1

        For i = 0 To Length
            _tmp = _tmps.Item(temp_array(i))
            If Not _tmp Is Nothing Then
                icount = icount + 1
                With _tmp
                    ' In multi mode the check mark is restored from SelectGrid, so earlier choices
                    ' survive node changes.
                    If _multiSelect = True Then
                        grd.SetRow(icount - 1, False, .RtNo, .RtName, .RtId)
                        '设置已选择
                        If SelectGrid.FindRow(GridColumnKey.TmpId, _tmp.RtId) <> -1 Then grd.Checked(icount - 1) = True
                    Else
                        grd.SetRow(icount - 1, .RtNo, .RtName, .RtId)
                        '设置已选择
                        If .RtId = _rtId Then grd.SelectedRow(icount - 1)
                    End If
                End With
            End If
        Next

        If icount < grd.RowCount Then grd.RowCount = icount
    End Sub

    '加载列表(选中分类过滤)
    Private Sub TvNodeSelect(Optional key As String = "", Optional path As String = "")
        grd.Rows.Clear()
        Dim _Add As Boolean
        Dim icount As Integer
        Dim i As Integer, Length As Integer
        Dim _tmp As cTmp
        Length = _tmps.Count
        For i = 0 To Length - 1
            _Add = False
            _tmp = _tmps.Item(i)
            ' A_ takes every template, O_ only unclassified ones, and class nodes go through
            ' TmpFilter.
            If key = "A_" Then
                _Add = True
            ElseIf key = "O_" Then
                If Len(_tmp.ClassFullName) = 0 Then _Add = True
            ElseIf TmpFilter(Mid(key, 2), _tmp.Path, path) Then
                _Add = True
            End If
            If _Add Then
                icount = icount + 1
                If _multiSelect = True Then
                    grd.Rows.Add(New Object() {False, _tmp.RtNo, _tmp.RtName, _tmp.RtId})
                    '设置已选择
                    If SelectGrid.FindRow(GridColumnKey.TmpId, _tmp.RtId) <> -1 Then grd.Checked(icount - 1) = True
                Else
                    grd.Rows.Add(New Object() {_tmp.RtNo, _tmp.RtName, _tmp.RtId})
                    '设置已选择
                    If _tmp.RtId = _rtId Then grd.SelectedRow(grd.RowCount - 1)
                End If
            End If
        Next
    End Sub

    '加载节点
    Private Sub TvAddNode(classFullName As String, path As String)
        Dim _strClass() As String
        Dim _strPath() As String
        ' Class names are comma-separated and path segments dot-separated; they pair by index, so
        ' the path needs at least as many segments as there are names.
        _strClass = Split(classFullName, ",", , CompareMethod.Text)
        _strPath = Split(path, ".", , CompareMethod.Text)
        '循环添加节点
        Dim nodes As TreeNode
        Dim lastNode As String = ""
        For i As Integer = 0 To UBound(_strClass)
            ' The node key is "C" plus the path segment, and existing keys are reused, so
            ' templates sharing a prefix share a branch. Example: "Fin,Tax" with "3.7" gives C3
            ' "Fin", with C7 "Tax" beneath it.
            Dim curNode As String = "C" & _strPath(i)
            nodes = tv.GetNode(curNode)
            If nodes Is Nothing Then
                ' lastNode is empty at the first level, otherwise it is the key of the level
                ' above.
                tv.AddNode(curNode, _strClass(i), lastNode, "folder")
            End If
            lastNode = curNode
        Next
    End Sub

    '节点过滤
    Private Function TmpFilter(classNo As String, path As String, nodePath As String) As Boolean
        Dim _add As Boolean = False
        ' A template matches when its path contains the segment anywhere, so a node lists its
        ' whole subtree. Example: class "7" matches ".3.7." but not ".3.17.".
        If path = nodePath Then
            _add = True
        ElseIf path = "." & classNo & "." Then
            _add = True
        ElseIf InStr(1, path, "." & classNo & ".", CompareMethod.Text) > 0 Then
            _add = True
        End If
        TmpFilter = _add
    End Function

    '更新列表-点击节点
    Private Sub tv_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim key As String
        key = tv.CurrentNode.Name

        '要求删除全部查询条件
        Call cls_sch_crt()

        If key = "N_" Then
            '重新加载列表
            Call NewTmpList()
        Else
            '网格过滤
            Call TvNodeSelect(key, tv.CurrentNode.Name)
        End If

    End Sub

    '获取所选Ids
    Private Sub GetResult(ByRef rtId As String, Optional ByRef rtName As String = "")
        ' An empty grid leaves both arguments empty, which keeps the dialog open in btnOK_Click.
        If grd.RowCount = 0 Then Exit Sub

        If Not _multiSelect Then
            ' Single mode reads the current row: cell 2 is the id and cell 1 the name.
            rtId = grd.CurrentRow.Cells(2).Value.ToString
            rtName = grd.CurrentRow.Cells(1).Value.ToString
        Else
            Dim i As Integer
            ' Multi mode reads SelectGrid rather than grd, so choices made under other tree nodes
            ' are included.
            For i = 0 To SelectGrid.RowCount - 1
                PubFunc.AppItemToList(SelectGrid.Text(i, GridColumnKey.TmpId), rtId)
                PubFunc.AppItemToList(SelectGrid.Text(i, GridColumnKey.TmpName), rtName)
            Next
        End If
    End Sub


    '多选-选择
    Private Sub grd_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellContentClick
        If e.ColumnIndex <> 0 Then Exit Sub

        If Not _multiSelect Then Exit Sub

        ' EditedFormattedValue gives the checkbox state being changed by this click; the committed
        ' cell value would still hold the old state.
        If grd.EditedFormattedValue(e.RowIndex, 0) Then
            SelectGrid.RowCount = SelectGrid.RowCount + 1
            SelectGrid.SetRow(SelectGrid.RowCount - 1, "", grd.Text(e.RowIndex, RowColumnKey.TmpNo), grd.Text(e.RowIndex, RowColumnKey.TmpName), grd.Text(e.RowIndex, RowColumnKey.TmpId))
            SelectGrid.ImageValue(SelectGrid.RowCount - 1, GridColumnKey.Del) = IconImages.Images.Item(0)
        Else
            Dim icount As Integer = SelectGrid.FindRow(GridColumnKey.TmpId, grd.Text(e.RowIndex, RowColumnKey.TmpId))
            If icount <> -1 Then
                SelectGrid.Rows.RemoveAt(icount)
            End If
        End If
    End Sub

    '多选-全选
    Private Sub grd_CheckBoxHeaderClicked(sender As Object, e As ControlLibrary.DataGridViewCheckBoxHeaderEventArgs) Handles grd.CheckBoxHeaderClicked
        Dim intSelect As Integer
        Dim i As Integer
        ' The header click syncs every row in grd with SelectGrid, adding only ids that are not
        ' already present and removing ids whose rows are unchecked.
        For i = 0 To grd.RowCount - 1
            If grd.EditedFormattedValue(i, 0) Then
                intSelect = SelectGrid.FindRow(GridColumnKey.TmpId, grd.Text(i, RowColumnKey.TmpId))
                If intSelect = -1 Then
                    SelectGrid.RowCount = SelectGrid.RowCount + 1
                    SelectGrid.SetRow(SelectGrid.RowCount - 1, "", grd.Text(i, RowColumnKey.TmpNo), grd.Text(i, RowColumnKey.TmpName), grd.Text(i, RowColumnKey.TmpId))
                    SelectGrid.ImageValue(SelectGrid.RowCount - 1, GridColumnKey.Del) = IconImages.Images.Item(0)
                End If
            Else
                intSelect = SelectGrid.FindRow(GridColumnKey.TmpId, grd.Text(i, RowColumnKey.TmpId))
                If intSelect <> -1 Then
                    SelectGrid.Rows.RemoveAt(intSelect)
                End If
            End If
        Next
    End Sub

    '双击选中
    Private Sub grd_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseDoubleClick
        ' Double-clicking acts as OK; an empty result keeps the dialog open.
        Call btnOK_Click(sender, e)
    End Sub


    '-----------
    '已选择列表
    '-----------
    '已选择列表点击删除
    Private Sub SelectGrid_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SelectGrid.CellClick
        ' Only a click on column 0 of a real row deletes it; the header row has index -1.
        If e.ColumnIndex <> 0 Or e.RowIndex < 0 Then Exit Sub
        Dim index As Integer
        Dim id As String = SelectGrid.Text(e.RowIndex, GridColumnKey.TmpId)
        ' 3 is grd's id column in multi mode. The matching row, if it is currently shown, is
        ' unchecked to keep both grids consistent.
        index = grd.FindRow(3, id)
        If index <> -1 Then grd.Checked(index) = False
        SelectGrid.Rows.RemoveAt(e.RowIndex)
    End Sub

    '设置空间
    Private Sub SetCompent()
        SearchBox.Grid = grd
    End Sub

    '清空查询条件
    Private Sub cls_sch_crt()
        SearchBox.Reset()
    End Sub
End Class

End Namespace
