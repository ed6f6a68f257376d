' Lets the user pick one data standard, or several on the "k6" node, from a tree of standard types
' and classes beside a grid of standards, and hands the choice back through ByRef arguments.
' ShowSelector sets at most one of three mode flags from the requested type. The Load handler then
' loads the standards into m_stdAll, builds the grid columns and the tree, and selects a start
' node. Each tree selection runs tv_AfterSelect, which parses the node key into m_cTreeNodeValue
' and refills the grid from m_stdAll through LoadStdList. The New, Property and Save As buttons
' edit or copy standards, then call ShowStds to reload and redraw, and SelectRows turns the chosen
' rows into the m_selected fields that ShowSelector copies out on OK.
Option Compare Text

Namespace ObtaTor
Friend Class StdSelectDialog

    ''' <summary>
    ''' Grid column indexes, in the same order as the values passed to grd.SetRow in LoadStdList and
    ''' the columns added in InitStdGrid; only the first two are visible, the rest have width 0 and
    ''' carry data for selection and buttons.
    ''' </summary>
    Private Enum GridColumn
        StdName = 1
        StdTypeName = 2
        StdId = 3
        StdType = 4
        DtName = 5
        ClassId = 6
        ''' <summary>
        ''' Holds 1 when the row's standard allows design by others or was created by the logged-in
        ''' user, else 0; tv_Grd_RowEnter reads it by the literal index 7.
        ''' </summary>
        CanUpd = 7
    End Enum

    ''' <summary>
    ''' Filled by SelectRows from the StdName column, that is the standard's Name; in multi-select
    ''' mode a comma list of names.
    ''' </summary>
    Private m_selectedStdCode As String
    ''' <summary>
    ''' Carries the standard's type number, not a row id: SelectRows fills it from the StdType
    ''' column, and the Load handler uses the incoming value to pick tree node "k" &amp; value.
    ''' </summary>
    Private m_selectedStdId As Integer
    Private m_selectedDtName As String
    ''' <summary>
    ''' Holds the Id column text, a comma list in multi-select mode; LoadStdList searches it for row
    ''' ids to preselect rows, so the incoming stdName is treated as a list of ids.
    ''' </summary>
    Private m_selectedStdName As String
    ''' <summary>
    ''' Comma list of type numbers; when not empty on entry it restricts which type nodes
    ''' InitStdTree adds and is passed to LoadStdsAll and LoadStdClass.
    ''' </summary>
    Private m_selectedStdIds As String
    ''' <summary>
    ''' These three flags are set together in ShowSelector, and at most one is True; LoadStdsAll,
    ''' InitStdTree and FillStds test them in this same order.
    ''' </summary>
    Private bIsOnly2dBarOrExcludeXT As Boolean = False
    Private m_onlySDTorExcludeXT As Boolean = False
    Private bIsOnlyOcrOrExcludeXT As Boolean = False
    ''' <summary>
    ''' Cache of every standard loaded for the current mode; LoadStdList filters it per tree node
    ''' without going back to TemplateService.
    ''' </summary>
    Private m_stdAll As ESFillStds = New ESFillStds

    ''' <summary>
    ''' Inputs are stored before ShowDialog because the Load handler and tv_AfterSelect read them to
    ''' choose the start node and preselect rows; the ByRef outputs are overwritten only when the
    ''' dialog ends with OK, so on Cancel the caller's values stay as passed.
    ''' </summary>
    Public Function ShowSelector(tp As CESEnum_StdType, ByRef stdName As String, ByRef stdCode As String, ByRef stdId As Integer, ByRef stdIds As String, ByRef dtName As String) As DialogResult
        m_selectedStdName = stdName
        m_selectedStdId = stdId
        bIsOnly2dBarOrExcludeXT = CBool(IIf(tp = CESEnum_StdType.E2bBarCode, True, False))
        m_onlySDTorExcludeXT = CBool(IIf(tp = CESEnum_StdType.Instance, True, False))
        bIsOnlyOcrOrExcludeXT = CBool(IIf(tp = CESEnum_StdType.StdOcr, True, False))

        m_selectedStdIds = stdIds
        Dim ret As DialogResult = Me.ShowDialog()
        ' Runs after the dialog closes whatever the result, so the form's layout is saved on
        ' Cancel too.
        SettingXmlHelper.SaveFormSettingsXml(Me, "", 0)
        If ret = Windows.Forms.DialogResult.OK Then
            stdName = m_selectedStdName
            stdCode = m_selectedStdCode
            stdId = m_selectedStdId
            stdIds = m_selectedStdIds
            dtName = m_selectedDtName
        End If
        Return ret
    End Function

    Private Sub cmdCancle_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancle.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the editor matching the selected type node, passing the selected class id (0 on a type
    ''' node) so the new standard lands in that class; when the editor reports success, the grid is
    ''' reloaded and the new standard's row is selected by the name the editor returns in stdName.
    ''' </summary>
    Private Sub cmdNew_Click(sender As System.Object, e As System.EventArgs) Handles cmdNew.Click
        On Error GoTo hErr
        Dim itemtype As Integer
        ' ItemKey is empty on a type node such as "k3" and holds the class id on a class node such
        ' as "k3_12", giving itemtype 0 or 12.
        If m_cTreeNodeValue.ItemKey = "" Then
            itemtype = 0
        Else
            itemtype = CInt(m_cTreeNodeValue.ItemKey)
        End If
        Dim stdName As String = ""
        Dim fm As Form

        Select Case m_cTreeNodeValue.TypeKey
            Case "k" & CESEnum_StdType.EsAutoStdId
                fm = New frmAdm_StdAutoId
                Dim ret As DialogResult = CType(fm, frmAdm_StdAutoId).ShowAndReturn(stdName, itemtype, False)
                If ret = Windows.Forms.DialogResult.OK Then
                    ShowStds(stdName)
                End If
                fm = Nothing
            Case "k" & CESEnum_StdType.StdDropdown
                fm = New frmAdm_StdDropdown
                Dim ret As DialogResult = CType(fm, frmAdm_StdDropdown).ShowAndReturn(stdName, itemtype, False)
                If ret = Windows.Forms.DialogResult.OK Then
                    ShowStds(stdName)
                End If
                fm = Nothing
            Case "k" & CESEnum_StdType.StdTree
                fm = New frmAdm_StdTree
                Dim ret As DialogResult = CType(fm, frmAdm_StdTree).ShowAndReturn(stdName, itemtype, False)
                If ret = Windows.Forms.DialogResult.OK Then
                    ShowStds(stdName)
                End If
                fm = Nothing
            Case "k" & CESEnum_StdType.StdList
                fm = New frmAdm_StdList
                Dim ret As DialogResult = CType(fm, frmAdm_StdList).ShowAndReturn(stdName, itemtype, False)
                If ret = Windows.Forms.DialogResult.OK Then
                    ShowStds(stdName)
                End If
                fm = Nothing

            Case "k" & CESEnum_StdType.E2bBarCode
                ' The 2D barcode and content control editors open only at or above the required
                ' feature level; below it the click does nothing.
                If SessionContext.ConnState.loginInfo.feature >= FeatureID.fidBarCode2dDesign Then
                    fm = New frmAdm_Std2dBarcode
                    ' This form returns Boolean and takes the model id (0: a new one) before the
                    ' class id, in another order than the other editors.
                    Dim ret As Boolean = CType(fm, frmAdm_Std2dBarcode).ShowAndReturn(0, itemtype, False, stdName)
                    If ret = True Then
                        ShowStds(stdName)
                    End If
                    fm = Nothing
                End If
            Case "k" & CESEnum_StdType.ContentControl
                If SessionContext.ConnState.loginInfo.feature >= FeatureID.fidCtr Then
                    fm = New frmAdm_StdFormControl
                    Dim ret As DialogResult = CType(fm, frmAdm_StdFormControl).ShowAndReturn(stdName, itemtype, False)
                    ' Unlike the other editors, this branch refreshes on any result except None,
                    ' so a cancelled edit still reloads the grid.
                    If ret <> Windows.Forms.DialogResult.None Then
                        ShowStds(stdName)
                    End If
                    fm = Nothing
                End If
        End Select
hExit:
        Exit Sub
hErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume hExit
    End Sub
    ''' <summary>
    ''' Refreshes after a standard was created, edited or copied: reloads m_stdAll, then calls
    ''' tv_AfterSelect directly with the current node to rebuild the grid, since no selection change
    ''' happens to raise the event.
    ''' </summary>
    Private Sub ShowStds(Optional ByVal selectedName As String = "")
        LoadStdsAll()
        tv_AfterSelect(tv, New TreeViewEventArgs(tv.CurrentNode))

        If selectedName <> "" Then
            ' Matches on the StdName column, which holds the standard's Name, so selectedName must
            ' be a name here and not an id.
            grd.SelectedRow(grd.FindRow(GridColumn.StdName, selectedName, 0))
        End If
    End Sub
    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        On Error GoTo hErr
        SelectRows()
        Exit Sub
hErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' The order matters: m_stdAll and the grid columns must exist before a tree node is selected,
    ''' because setting SelectedNode raises tv_AfterSelect, which fills the grid from m_stdAll.
    ''' </summary>
    Private Sub frmDgn_SelectStd_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error GoTo hErr
        SettingXmlHelper.LoadFormSettingsXml(Me, "", 0)

        LoadStdsAll()
        InitStdGrid()
        InitStdTree()
        ' With a preset selection the type node "k" & stdId opens, so the rows named in
        ' m_selectedStdName can be preselected; otherwise the root node is selected.
        If m_selectedStdName <> "" Then
            tv.SelectedNode = tv.GetNode("k" & m_selectedStdId)
        Else
            tv.SelectedNode = tv.Nodes(0)
        End If

        SearchBox.Grid = grd
        Exit Sub
hErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Picks one LoadStds call per mode; only the last branch passes True and the caller's type
    ''' list, while each restricted mode asks for a single type with False and no list.
    ''' </summary>
    Private Sub LoadStdsAll()
        If bIsOnly2dBarOrExcludeXT Then
            m_stdAll = TemplateService.LoadStds(CESEnum_StdType.E2bBarCode, False, 0, "", "")
        Else
            If m_onlySDTorExcludeXT Then
                m_stdAll = TemplateService.LoadStds(CESEnum_StdType.Instance, False, 0, "", "")
            Else
                If bIsOnlyOcrOrExcludeXT Then
                    m_stdAll = TemplateService.LoadStds(CESEnum_StdType.StdOcr, False, 0, "", "")
                Else
                    m_stdAll = TemplateService.LoadStds(CESEnum_StdType.E2bBarCode, True, 0, m_selectedStdIds, "")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the root "k0" node and one child per standard type, each keyed "k" &amp; type number
    ''' so tv_AfterSelect can recover the type with Mid; FillStds then hangs class nodes below them.
    ''' </summary>
    Private Sub InitStdTree()
        Dim nd As TreeNode
        nd = tv.AddNode("k0", DpiScaler.LocalizeText("R25703", "全部"), "", "", CStr(True), False, False, False, Nothing, -1)
        If bIsOnly2dBarOrExcludeXT Then
            tv.AddNode("k" & CESEnum_StdType.E2bBarCode, DpiScaler.LocalizeText("R25712", "二维码模型"), "k0", "", "", False, False, False, Nothing, -1)
        Else
            ' The electronic-sign and OCR modes need their feature level; below it the test fails
            ' and control falls through to the general branch, which then builds the full type
            ' list.
            If m_onlySDTorExcludeXT And SessionContext.ConnState.loginInfo.feature >= FeatureID.fidElectronicSign Then
                tv.AddNode("k" & CESEnum_StdType.Instance, DpiScaler.LocalizeText("R25715", "电子签章"), "k0", "", "", False, False, False, Nothing, -1)
            Else
                If bIsOnlyOcrOrExcludeXT And SessionContext.ConnState.loginInfo.feature >= FeatureID.fidCtr Then
                    tv.AddNode("k" & CESEnum_StdType.StdOcr, DpiScaler.LocalizeText("R25716", "文字识别"), "k0", "", "", False, False, False, Nothing, -1)
                Else
                    ' A non-empty type list limits the tree to the listed types; for example with
                    ' "2,3" only those two type nodes appear, and an Instance entry still needs
                    ' the electronic-sign feature.
                    If Not String.IsNullOrEmpty(m_selectedStdIds) Then
                        If PubFunc.ItemExists(CESEnum_StdType.MireVikVar, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.MireVikVar, DpiScaler.LocalizeText("R25704", "系统变量"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.EsAutoStdId, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.EsAutoStdId, DpiScaler.LocalizeText("R25705", "自动编号"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.StdDropdown, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.StdDropdown, DpiScaler.LocalizeText("R25706", "下拉列表"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.StdTree, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.StdTree, DpiScaler.LocalizeText("R25707", "树形选择"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.StdList, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.StdList, DpiScaler.LocalizeText("R25708", "列表选择"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.StdDropDyn, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.StdDropDyn, DpiScaler.LocalizeText("R25711", "动态选择"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.StdEquipment, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.StdEquipment, DpiScaler.LocalizeText("R25714", "信息采集设备"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.Instance, m_selectedStdIds, ",") And SessionContext.ConnState.loginInfo.feature >= FeatureID.fidElectronicSign Then tv.AddNode("k" & CESEnum_StdType.Instance, DpiScaler.LocalizeText("R25715", "电子签章"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.StdOcr, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.StdOcr, DpiScaler.LocalizeText("R25716", "文字识别"), "k0", "", "", False, False, False, Nothing, -1)
                        If PubFunc.ItemExists(CESEnum_StdType.ContentControl, m_selectedStdIds, ",") Then tv.AddNode("k" & CESEnum_StdType.ContentControl, DpiScaler.LocalizeText("R25717", "选择框控件"), "k0", "", "", False, False, False, Nothing, -1)
                    Else
                        ' With no type list, every general type gets a node; the Instance, OCR and
                        ' 2D barcode nodes are never added on this path.
                        tv.AddNode("k" & CESEnum_StdType.MireVikVar, DpiScaler.LocalizeText("R25704", "系统变量"), "k0", "", "", False, False, False, Nothing, -1)
                        tv.AddNode("k" & CESEnum_StdType.EsAutoStdId, DpiScaler.LocalizeText("R25705", "自动编号"), "k0", "", "", False, False, False, Nothing, -1)
                        tv.AddNode("k" & CESEnum_StdType.StdDropdown, DpiScaler.LocalizeText("R25706", "下拉列表"), "k0", "", "", False, False, False, Nothing, -1)
                        tv.AddNode("k" & CESEnum_StdType.StdTree, DpiScaler.LocalizeText("R25707", "树形选择"), "k0", "", "", False, False, False, Nothing, -1)
                        tv.AddNode("k" & CESEnum_StdType.StdList, DpiScaler.LocalizeText("R25708", "列表选择"), "k0", "", "", False, False, False, Nothing, -1)
                        tv.AddNode("k" & CESEnum_StdType.StdDropDyn, DpiScaler.LocalizeText("R25711", "动态选择"), "k0", "", "", False, False, False, Nothing, -1)
                        tv.AddNode("k" & CESEnum_StdType.StdEquipment, DpiScaler.LocalizeText("R25714", "信息采集设备"), "k0", "", "", False, False, False, Nothing, -1)
                        tv.AddNode("k" & CESEnum_StdType.ContentControl, DpiScaler.LocalizeText("R25717", "选择框控件"), "k0", "", "", False, False, False, Nothing, -1)
                    End If
                End If
            End If
        End If
        ' FillStds runs after the type nodes exist because class nodes use "k" & type as their
        ' parent key.
        nd.Expand()
        FillStds()
    End Sub
    ''' <summary>
    ''' Column order must match GridColumn and the SetRow call in LoadStdList; the columns of width
    ''' 0 hold the id, type number, DtName, ClassId and CanUpd values.
    ''' </summary>
    Private Sub InitStdGrid()
        With grd
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R25709", "名称"), 195, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R25687", "类型"), 95, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ClassId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("CanUpd", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With
    End Sub

    Private Sub grd_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.CellDoubleClick
        ' A double-click on the header row arrives with RowIndex -1 and is ignored, so it does not
        ' pick a row.
        If e.RowIndex < 0 Then Exit Sub
        On Error GoTo hErr
        SelectRows()
        Exit Sub
hErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
    ''' <summary>
    ''' All outputs are cleared first, so a failed multi-select leaves them empty rather than
    ''' holding an earlier pick; ShowSelector copies them only after OK anyway.
    ''' </summary>
    Private Sub SelectRows()
        m_selectedStdCode = ""
        m_selectedStdId = 0
        m_selectedDtName = ""
        m_selectedStdName = ""
        m_selectedStdIds = ""
        ' On every node other than "k6", the single current row is taken; note that the names
        ' swap: the Name column goes to m_selectedStdCode and the Id column to m_selectedStdName.
        If m_cTreeNodeValue.TypeKey <> "k6" Then
            m_selectedStdCode = grd.Text(grd.CurrentRowIndex, GridColumn.StdName)
            m_selectedStdId = CType(grd.Text(grd.CurrentRowIndex, GridColumn.StdType), Integer)
            m_selectedDtName = grd.Text(grd.CurrentRowIndex, GridColumn.DtName)
            m_selectedStdName = grd.Text(grd.CurrentRowIndex, GridColumn.StdId)
            m_selectedStdIds = CStr(m_selectedStdId)
        Else
            m_selectedStdId = CESEnum_StdType.StdDropDyn
            Dim iSelectedCount As Integer = 0
            ' Gathers every checked row into parallel comma lists; for example checked rows with
            ' DtName "A" and "B" build "A,B," and the trailing comma is cut below to "A,B".
            For rownum As Integer = 0 To grd.RowCount - 1
                If grd.Checked(rownum) Then
                    PubFunc.AppItemToList(grd.Text(rownum, GridColumn.StdName), m_selectedStdCode, ",", True)
                    ' DtName is joined by hand with a comma after each item, empty ones too, so
                    ' the count of entries matches the checked rows.
                    m_selectedDtName &= grd.Text(rownum, GridColumn.DtName) & ","
                    PubFunc.AppItemToList(grd.Text(rownum, GridColumn.StdId), m_selectedStdName, ",", False)
                    PubFunc.AppItemToList(grd.Text(rownum, GridColumn.StdType), m_selectedStdIds, ",", True)
                    iSelectedCount += 1
                End If
            Next
            ' With no row checked, an error is shown and the dialog stays open without setting
            ' DialogResult.
            If iSelectedCount < 1 Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("R25713", "动态选择规范请至少选择一种规范！"), "", True, 0)
                Return
            Else
                m_selectedDtName = Strings.Left(m_selectedDtName, Len(m_selectedDtName) - 1)
            End If
        End If

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Type and class part of the selected tree node, set by tv_AfterSelect and read by cmdNew,
    ''' SelectRows and LoadStdList.
    ''' </summary>
    Private m_cTreeNodeValue As NodeKey
    Private Structure NodeKey
        Public TypeKey As String
        Public ItemKey As String
    End Structure

    Private Sub tv_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        On Error GoTo hErr
        Dim iPos As Integer
        ' Node names are "k<type>" or "k<type>_<classId>"; for example "k3_12" gives TypeKey "k3"
        ' and ItemKey "12", while "k0" gives TypeKey "k0" and an empty ItemKey.
        iPos = InStr(1, e.Node.Name, "_", CompareMethod.Text)
        If iPos > 0 Then
            m_cTreeNodeValue.TypeKey = Mid(e.Node.Name, 1, iPos - 1)
            m_cTreeNodeValue.ItemKey = Mid(e.Node.Name, iPos + 1)
        Else
            m_cTreeNodeValue.TypeKey = Mid(e.Node.Name, 1)
            m_cTreeNodeValue.ItemKey = ""
        End If
        ' The grid is emptied before LoadStdList, which sets RowCount only when it finds rows, so
        ' a node with no standards shows an empty grid.
        grd.RowCount = 0

        ' The New button stays disabled on the root and on these type nodes, none of which has a
        ' case in cmdNew_Click.
        If m_cTreeNodeValue.TypeKey = "k0" Or m_cTreeNodeValue.TypeKey = "k1" Or m_cTreeNodeValue.TypeKey = "k6" Or
            m_cTreeNodeValue.TypeKey = "k9" Or m_cTreeNodeValue.TypeKey = "k10" Or m_cTreeNodeValue.TypeKey = "k11" Then
            cmdNew.Enabled = False
        Else
            cmdNew.Enabled = True
        End If
        grd.ChkMultiSelect = m_cTreeNodeValue.TypeKey = "k6"
        ' Mid(TypeKey, 2) strips the leading "k", so "k3" gives type 3; the ItemKey class id
        ' narrows the rows by path.
        LoadStdList(CType(CInt(Mid(m_cTreeNodeValue.TypeKey, 2)), CESEnum_StdType), m_selectedStdName, m_cTreeNodeValue.ItemKey)

        ' Updates the Property and Save As buttons for the current row, since filling the grid may
        ' not raise RowEnter; OK is enabled only while a current row exists.
        tv_Grd_RowEnter(grd.CurrentRowIndex, GridColumn.StdType)
        cmdOk.Enabled = Not (grd.CurrentRow Is Nothing)
        Exit Sub
hErr:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Chooses the rows for one tree node from m_stdAll, writes them to the grid, and preselects
    ''' those whose Id is listed in selectedName.
    ''' </summary>
    Private Sub LoadStdList(ByVal stdType As CESEnum_StdType, ByVal selectedName As String, ByVal strSuperId As String)
        Dim iCount As Integer
        Dim iSelectIdx As Integer

        Dim sstdtypes As String
        ' Type lists are wrapped in commas so InStr matches whole numbers; the dynamic-selection
        ' node lists both tree and list standards, giving ",<tree>,<list>,".
        If stdType = CESEnum_StdType.StdDropDyn Then sstdtypes = "," & CESEnum_StdType.StdTree & "," & CESEnum_StdType.StdList & "," Else sstdtypes = "," & CType(stdType, Integer) & ","

        Dim fillStd As ESFillStds
        ' The All branch shows every cached standard except dynamic-selection ones and ignores
        ' strSuperId.
        If stdType = CESEnum_StdType.All Then
            Dim i As Integer
            fillStd = New ESFillStds
            For i = 0 To m_stdAll.Count - 1
                If m_stdAll.Item(i).StdType <> CESEnum_StdType.StdDropDyn Then
                    fillStd.Add(m_stdAll.Item(i))
                End If
            Next
        Else
            fillStd = New ESFillStds
            If strSuperId = "" Then
                For i As Integer = 0 To m_stdAll.Count - 1
                    If InStr(1, sstdtypes, "," & CType(m_stdAll.Item(i).StdType, Integer) & ",") > 0 Then
                        fillStd.Add(m_stdAll.Item(i))
                    End If
                Next
            Else
                ' On a class node, type is not checked; a standard matches when its Path contains
                ' the class id between dots, so "12" becomes ".12." and does not match a path
                ' containing ".112.". Under Option Compare Text this InStr compares as text.
                strSuperId = "." & strSuperId & "."
                For i As Integer = 0 To m_stdAll.Count - 1
                    If InStr(1, m_stdAll.Item(i).Path, strSuperId) > 0 Then
                        fillStd.Add(m_stdAll.Item(i))
                    End If
                Next
            End If
        End If

        iCount = fillStd.Count
        If iCount > 0 Then
            grd.RowCount = iCount
        End If

        iSelectIdx = -1

        For i As Integer = 0 To iCount - 1
            Dim opt As StdBase = fillStd.Item(i)
            ' The last value becomes the CanUpd column: 1 when others may design the standard or
            ' the current user created it, otherwise 0.
            grd.SetRow(i, opt.Name, stdTypeName(opt.StdType), opt.Id, CInt(opt.StdType), opt.DtName, opt.ClassId, IIf(opt.OtherCanDesign, 1, IIf(opt.CreUid = SessionContext.ConnState.loginInfo.userId, 1, 0)))
            ' Wrapping both sides in commas finds exact ids: selectedName "5,8" becomes ",5,8,"
            ' and row id 8 is found as ",8,". Dynamic-selection rows are checked, each matching
            ' row; elsewhere only the first match is selected.
            If InStr(1, "," & selectedName & ",", "," & opt.Id & ",") > 0 Then
                If stdType = CESEnum_StdType.StdDropDyn Then
                    grd.Checked(i) = True
                Else
                    If iSelectIdx = -1 Then
                        iSelectIdx = i
                    End If
                End If
            End If
            opt = Nothing
        Next

        If iSelectIdx >= 0 Then
            grd.SelectedRow(iSelectIdx)
        End If

    End Sub

    ''' <summary>
    ''' Adds class nodes from LoadStdClass under the type nodes built by InitStdTree, applying the
    ''' same mode tests and feature fall-through; in the general mode every class except 2D barcode
    ''' ones is added.
    ''' </summary>
    Private Sub FillStds()

        Dim i As Integer
        Dim classId As ESStdClass = New ESStdClass
        Dim iCount As Integer
        classId = TemplateService.LoadStdClass(m_selectedStdIds)
        iCount = classId.Count
        For i = 0 To iCount - 1
            Dim oneStdClass As ESStdClassItem
            oneStdClass = classId.Item(i)
            If bIsOnly2dBarOrExcludeXT Then
                If oneStdClass.StdType = CESEnum_StdType.E2bBarCode Then
                    AddTvNode(oneStdClass.Id, oneStdClass.Name, oneStdClass.StdType, oneStdClass.SuperId)
                End If
            Else
                If m_onlySDTorExcludeXT And SessionContext.ConnState.loginInfo.feature >= FeatureID.fidElectronicSign Then
                    If oneStdClass.StdType = CESEnum_StdType.Instance Then
                        AddTvNode(oneStdClass.Id, oneStdClass.Name, oneStdClass.StdType, oneStdClass.SuperId)
                    End If
                Else
                    If bIsOnlyOcrOrExcludeXT And SessionContext.ConnState.loginInfo.feature >= FeatureID.fidCtr Then
                        If oneStdClass.StdType = CESEnum_StdType.StdOcr Then
                            AddTvNode(oneStdClass.Id, oneStdClass.Name, oneStdClass.StdType, oneStdClass.SuperId)
                        End If
                    Else
                        If oneStdClass.StdType <> CESEnum_StdType.E2bBarCode Then
                            AddTvNode(oneStdClass.Id, oneStdClass.Name, oneStdClass.StdType, oneStdClass.SuperId)
                        End If
                    End If
                End If
            End If
            oneStdClass = Nothing
        Next

    End Sub
    ''' <summary>
    ''' Builds the node key "k&lt;type&gt;_&lt;id&gt;" that tv_AfterSelect splits again; a class
    ''' with superId 0 goes under its type node, others under the node
    ''' "k&lt;type&gt;_&lt;superId&gt;", so parent classes are found by the same key scheme.
    ''' </summary>
    Private Sub AddTvNode(ByVal id As Integer, ByVal name As String, ByVal type As Integer, ByVal superId As Integer)
        Dim strSuperId As String
        Dim nodeid As String = "k" & type & "_" & id
        If superId = 0 Then
            strSuperId = "k" & type
            tv.AddNode(nodeid, name, strSuperId, "", "", False, False, False, Nothing, -1)
        Else
            strSuperId = "k" & type & "_" & superId
            tv.AddNode(nodeid, name, strSuperId, "", "", False, False, False, Nothing, -1)
        End If
    End Sub

    ''' <summary>
    ''' Gives the grid's type label; types without their own case use the key "R" &amp; (25703 +
    ''' type number), so type 2 looks up "R25705". The dynamic-selection case passes no default
    ''' text.
    ''' </summary>
    Private Function stdTypeName(ByVal tp As CESEnum_StdType) As String
        Select Case tp
            Case CESEnum_StdType.StdDropDyn
                stdTypeName = DpiScaler.LocalizeText("R25711")
            Case CESEnum_StdType.E2bBarCode
                stdTypeName = DpiScaler.LocalizeText("R25712", "二维码模型")
            Case CESEnum_StdType.StdEquipment
                stdTypeName = DpiScaler.LocalizeText("R25714", "信息采集设备")
            Case CESEnum_StdType.Instance
                stdTypeName = DpiScaler.LocalizeText("R25715", "电子签章")
            Case CESEnum_StdType.StdOcr
                stdTypeName = DpiScaler.LocalizeText("R25716", "文字识别")
            Case CESEnum_StdType.ContentControl
                stdTypeName = DpiScaler.LocalizeText("R25717", "选择框控件")
            Case Else
                stdTypeName = DpiScaler.LocalizeText("R" & CType(25703 + tp, String))
        End Select
    End Function

    ''' <summary>
    ''' Opens the property dialog for the current row's type, passing its name (the numeric id for
    ''' 2D barcodes) and class id; other types open nothing and ret stays False.
    ''' </summary>
    Private Sub cmdProperty_Click(sender As System.Object, e As System.EventArgs) Handles PropertyButton.Click
        Try
            Dim isEmpty As Boolean
            Dim dtId As Integer
            Dim stdName As String = ""
            stdName = grd.Text(grd.CurrentRowIndex, GridColumn.StdName)
            Dim stdId As String = ""
            stdId = grd.Text(grd.CurrentRowIndex, GridColumn.StdId)
            dtId = CInt(grd.Text(grd.CurrentRowIndex, GridColumn.ClassId))

            isEmpty = False
            Dim ret As Boolean = False
            Select Case CInt(grd.Text(grd.CurrentRowIndex, GridColumn.StdType))
                Case CESEnum_StdType.EsAutoStdId
                    ret = CMControl.ShowStdAutoIdDialog(stdName, dtId, isEmpty)
                Case CESEnum_StdType.StdDropdown
                    ret = CMControl.ShowStdDropdownDialog(stdName, dtId, isEmpty)
                Case CESEnum_StdType.StdList
                    ret = CMControl.ShowStdListDialog(stdName, dtId, isEmpty)
                Case CESEnum_StdType.StdTree
                    ret = CMControl.ShowStdTreeDialog(stdName, dtId, isEmpty)
                Case CESEnum_StdType.E2bBarCode
                    ret = CMControl.Show2dBarcodeDialog(CInt(stdId), dtId, isEmpty)
                Case CESEnum_StdType.ContentControl
                    ret = CMControl.ShowFormControlDialog(stdName, dtId, isEmpty)
            End Select
            ' A True result reloads the grid; separately, when the dialog sets isEmpty, the tree
            ' is cleared and rebuilt and the node that was current is selected again by its name.
            If ret Then
                ShowStds()
            End If

            Dim selected As String = ""
            selected = tv.CurrentNode.Name
            If isEmpty Then
                tv.Clear()
                InitStdTree()
                tv.SelectedNode = tv.GetNode(selected)
            End If
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Grid RowEnter handler; forwards the entered row index so the buttons follow the current row.
    ''' </summary>
    Private Sub tv_Grd_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grd.RowEnter
        tv_Grd_RowEnter(e.RowIndex, GridColumn.StdType)
    End Sub

    ''' <summary>
    ''' Property and Save As are enabled only for the types with dialogs and copy support; a row's
    ''' CanUpd value, when present, then overrides Property, enabling it for 1 and disabling it
    ''' otherwise, while Save As keeps the type result.
    ''' </summary>
    Private Sub tv_Grd_RowEnter(rownum As Integer, coltype As Integer)
        If grd.RowCount = 0 Then
            PropertyButton.Enabled = False
            SaveAsButton.Enabled = False
            Return
        End If

        Dim grditemtype As String = grd.Text(rownum, coltype)
        Select Case grditemtype
            Case CStr(CESEnum_StdType.EsAutoStdId),
                CStr(CESEnum_StdType.StdDropdown),
                CStr(CESEnum_StdType.StdList),
                CStr(CESEnum_StdType.StdTree),
                CStr(CESEnum_StdType.E2bBarCode),
                CStr(CESEnum_StdType.ContentControl)
                PropertyButton.Enabled = True
                SaveAsButton.Enabled = True
            Case Else
                PropertyButton.Enabled = False
                SaveAsButton.Enabled = False
        End Select
        If grd.Text(rownum, 7) <> "" Then
            If CInt(grd.Text(rownum, 7)) = 1 Then PropertyButton.Enabled = True Else PropertyButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the current row's standard under a new name: the name is checked first, so a clash
    ''' fails before the source is loaded; then the source is read by its Name column, renamed and
    ''' stored as a new record. Any failure is thrown and reported by the Catch, and after a copy
    ''' ShowStds selects the new row by name.
    ''' </summary>
    Private Sub cmdSaveAs_Click(sender As Object, e As System.EventArgs) Handles SaveAsButton.Click
        Try
            Dim name As String = ""
            Dim oneinput As FrmPubInput = New FrmPubInput
            If oneinput.ShowAndReturn(DpiScaler.LocalizeText(CStr(60097), "规范名称"), DpiScaler.LocalizeText(CStr(60098), "新数据规范名称"), name, "", False, False) = Windows.Forms.DialogResult.OK Then
                Dim sinfo As String = ""
                Select Case grd.Text(grd.CurrentRowIndex, GridColumn.StdType)
                    Case CStr(CESEnum_StdType.EsAutoStdId)
                        Dim stdobj As ESStdAutoId = New ESStdAutoId
                        Dim repo As ESStdAutoIdRepo = New ESStdAutoIdRepo
                        repo.Connect(SessionContext.ConnState, "", "")

                        stdobj.Name = name
                        ' CheckUnique gets an object whose only set field is the new name; False
                        ' means either a repository error, reported from ErrDescription, or a
                        ' clash whose text comes back in sinfo.
                        If repo.CheckUnique(stdobj, sinfo) = False Then
                            If repo.ErrNumber <> 0 Then
                                Throw New Exception(repo.ErrDescription)
                            Else
                                Throw New Exception(sinfo)
                            End If
                        End If

                        ' The grid's StdName column holds the standard's Name, which GetOne is
                        ' given to find the source; a Nothing result is reported with the
                        ' repository's error text.
                        stdobj = repo.GetOne(grd.Text(grd.CurrentRowIndex, GridColumn.StdName))

                        If stdobj Is Nothing Then Throw New Exception(repo.ErrDescription)
                        stdobj.Name = name
                        If repo.Add(stdobj) = False Then
                            Throw New Exception(repo.ErrDescription)
                        End If
                    Case CStr(CESEnum_StdType.StdDropdown)
                        Dim stdobj As ESStdDropdown = New ESStdDropdown
                        Dim repo As ESStdDropdownRepo = New ESStdDropdownRepo
                        repo.Connect(SessionContext.ConnState, "", "")

                        stdobj.Name = name
                        If repo.CheckUnique(stdobj, sinfo) = False Then
                            If repo.ErrNumber <> 0 Then
                                Throw New Exception(repo.ErrDescription)
                            Else
                                Throw New Exception(sinfo)
                            End If
                        End If

                        stdobj = repo.GetOne(grd.Text(grd.CurrentRowIndex, GridColumn.StdName))

                        If stdobj Is Nothing Then Throw New Exception(repo.ErrDescription)
                        stdobj.Name = name
                        If repo.Add(stdobj) = False Then
                            Throw New Exception(repo.ErrDescription)
                        End If
                    Case CStr(CESEnum_StdType.StdList)
                        Dim stdobj As ESStdList = New ESStdList
                        Dim repo As ESStdListRepo = New ESStdListRepo
                        repo.Connect(SessionContext.ConnState, "", "")

                        stdobj.Name = name
                        If repo.CheckUnique(stdobj, sinfo) = False Then
                            If repo.ErrNumber <> 0 Then
                                Throw New Exception(repo.ErrDescription)
                            Else
                                Throw New Exception(sinfo)
                            End If
                        End If

                        stdobj = repo.GetOne(grd.Text(grd.CurrentRowIndex, GridColumn.StdName))

                        If stdobj Is Nothing Then Throw New Exception(repo.ErrDescription)
                        stdobj.Name = name
                        If repo.Add(stdobj) = False Then
                            Throw New Exception(repo.ErrDescription)
                        End If
                    Case CStr(CESEnum_StdType.StdTree)
                        Dim stdobj As ESStdTree = New ESStdTree
                        Dim repo As ESStdTreeRepo = New ESStdTreeRepo
                        repo.Connect(SessionContext.ConnState, "", "")

                        stdobj.Name = name
                        If repo.CheckUnique(stdobj, sinfo) = False Then
                            If repo.ErrNumber <> 0 Then
                                Throw New Exception(repo.ErrDescription)
                            Else
                                Throw New Exception(sinfo)
                            End If
                        End If

                        stdobj = repo.GetOne(grd.Text(grd.CurrentRowIndex, GridColumn.StdName))

                        If stdobj Is Nothing Then Throw New Exception(repo.ErrDescription)
                        stdobj.Name = name
                        If repo.Add(stdobj) = False Then
                            Throw New Exception(repo.ErrDescription)
                        End If
                    Case CStr(CESEnum_StdType.E2bBarCode)
                        Dim stdobj As ESStd2dBarCode = New ESStd2dBarCode
                        Dim repo As ESStd2dBarCodeRepo = New ESStd2dBarCodeRepo
                        repo.Connect(SessionContext.ConnState, "", "")

                        ' The 2D barcode repository checks the name with CheckExists instead of
                        ' CheckUnique and stores the copy with SaveAs instead of Add; a False
                        ' check is treated the same way as in the other cases.
                        If repo.CheckExists(name, sinfo) = False Then
                            If repo.ErrNumber <> 0 Then
                                Throw New Exception(repo.ErrDescription)
                            Else
                                Throw New Exception(sinfo)
                            End If
                        End If

                        stdobj = repo.GetOne(grd.Text(grd.CurrentRowIndex, GridColumn.StdName))
                        If stdobj Is Nothing Then Throw New Exception(repo.ErrDescription)
                        stdobj.Name = name
                        If repo.SaveAs(stdobj) = False Then
                            Throw New Exception(repo.ErrDescription)
                        End If
                    Case CStr(CESEnum_StdType.ContentControl)
                        Dim stdobj As ESStdFormControl = New ESStdFormControl
                        Dim repo As ESStdFormControlRepo = New ESStdFormControlRepo
                        repo.Connect(SessionContext.ConnState, "", "")

                        stdobj.Name = name
                        If repo.CheckUnique(stdobj, sinfo) = False Then
                            If repo.ErrNumber <> 0 Then
                                Throw New Exception(repo.ErrDescription)
                            Else
                                Throw New Exception(sinfo)
                            End If
                        End If

                        stdobj = repo.GetOne(grd.Text(grd.CurrentRowIndex, GridColumn.StdName))

                        If stdobj Is Nothing Then Throw New Exception(repo.ErrDescription)
                        stdobj.Name = name
                        If repo.Add(stdobj) = False Then
                            Throw New Exception(repo.ErrDescription)
                        End If
                End Select
                ' Runs whenever the name prompt returned OK, also for a type with no case above,
                ' and selects the row matching the entered name.
                ShowStds(name)
            End If
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

End Class
End Namespace
