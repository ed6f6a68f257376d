' Lets an administrator pick a table, view or template from a category tree and returns the chosen
' id and name through ShowAndReturn. ShowAndReturn stores its arguments in fields, and then opens
' the form. Load builds the tree from menu, view-class and WebApi-class data, then selects the All
' node. Each tree selection goes through tv_AfterSelect, which records the node's key and class
' path in moCurTvNode and refills the grid with LoadTreeEDT. The grid's hidden columns carry id
' and view flag for OK and the read-view button. Option Compare Text makes the plain string
' comparisons and Select Case matches below case-insensitive.
Option Compare Text
Namespace ExcelUI
Partial Public Class frmAdm_StdDropDown_SelTable
    ''' <summary>
    ''' Holds the preselected id on the way in and the chosen id on the way out; Load looks it up in
    ''' grid column 2.
    ''' </summary>
    Private msTId As String
    Private msTName As String
    Private mbNoQry As Boolean
    Private mbRewrite As Boolean
    ''' <summary>
    ''' Map mode hides the View tree node and the New View button.
    ''' </summary>
    Private mbMap As Boolean
    ''' <summary>
    ''' Comma-separated ids of every menu returned in LoadTv; the Tmp branch of LoadTreeEDT matches
    ''' tables against these.
    ''' </summary>
    Private mTRtIds As String
    Private moMenus As New cMenus
    ''' <summary>
    ''' Set once the user creates a view here; ShowAndReturn hands it back whatever the dialog
    ''' result.
    ''' </summary>
    Private mbNewView As Boolean
    ''' <summary>
    ''' When set, the All, Tmp and Other lists keep only rows that are created or are views.
    ''' </summary>
    Private mOnlyCreated As Boolean

    Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Grid column 1 holds the name and column 2 the id. With no rows, the fields are cleared and
    ''' the result is Cancel, so the caller's values stay untouched.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As System.EventArgs) Handles cmdOk.Click
        If grdSelTable.RowCount > 0 Then
            msTId = grdSelTable.Text(grdSelTable.CurrentRowIndex, 2)
            msTName = grdSelTable.Text(grdSelTable.CurrentRowIndex, 1)
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            msTId = ""
            msTName = ""
            DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub cmdReadView_Click(sender As Object, e As System.EventArgs) Handles cmdReadView.Click
        ' Column 2 text is converted to Integer here; the button is only shown when column 3 marks
        ' the current row as a view.
        Dim iTId As Integer = grdSelTable.Text(grdSelTable.CurrentRowIndex, 2)
        CMControl.ShowCounterDialog(iTId, "", True, 0, False)
    End Sub

    Private Sub cmdView_Click(sender As Object, e As System.EventArgs) Handles cmdView.Click
        On Error GoTo ErrorHandler
        Dim iTId As Integer = 0
        Dim iTName As String = ""
        ' A False return means the dialog was dismissed; nothing is added.
        If Not CMControl.ShowCounterDialog(iTId, iTName, True, 0, False) Then
            Exit Sub
        End If

        ' The new view is appended to the current list as name, id and True for the view flag, so
        ' the read-view button applies to it.
        grdSelTable.RowCount = grdSelTable.RowCount + 1
        grdSelTable.SetRow(grdSelTable.RowCount - 1, New Object() {iTName, iTId, True})
        mbNewView = True
ExitHandler:
        Exit Sub
ErrorHandler:
        Call ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume ExitHandler
    End Sub

    ''' <summary>
    ''' The tree must be built before the lookup: selecting the All node in LoadTv fills the grid,
    ''' which FindRow then searches for the incoming id in column 2.
    ''' </summary>
    Private Sub frmAdm_StdDropDown_SelTable_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Call SettingXmlHelper.LoadFormSettingsXml(Me, "", 0)
        SearchBox.Grid = grdSelTable
        LoadTv()
        Dim idx As Integer = grdSelTable.FindRow(2, msTId, 0)
        If idx >= 0 Then
            grdSelTable.SelectedRow(idx)
        End If
        cmdView.Visible = Not mbMap
    End Sub

    Private Sub frmAdm_StdDropDown_SelTable_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call SettingXmlHelper.SaveFormSettingsXml(Me, "", 0)
    End Sub
    ''' <summary>
    ''' Node names use "N" plus a TreeNodeKind value for fixed categories and "T" plus an id for
    ''' menu templates. tv_AfterSelect and GetOtherRtIds parse these prefixes back. Any error stops
    ''' loading at that point and is shown to the user.
    ''' </summary>
    Private Sub LoadTv()
        On Error GoTo ErrorHandler
        Dim iFont As Color = Nothing
        tv.AddNode("N" & TreeNodeKind.NodAll, DpiScaler.LocalizeText(CStr(44906)), "", "folder", "", False, False, False, iFont, -1)
        tv.AddNode("N" & TreeNodeKind.NodOuter, DpiScaler.LocalizeText(CStr(44907)), "", "folder", "", False, False, False, iFont, -1)
        tv.AddNode("N" & TreeNodeKind.NodSys, DpiScaler.LocalizeText(CStr(44908)), "", "folder", "", False, False, False, iFont, -1)
        If Not mbMap Then
            tv.AddNode("N" & TreeNodeKind.NodView, DpiScaler.LocalizeText(CStr(44910)), "", "folder", "", False, False, False, iFont, -1)
            LoadTreeListView()
        End If
        If SessionContext.HasRequiredFeature() Then '自动增加WebApi节点
            tv.AddNode("N" & TreeNodeKind.NodWebApi, DpiScaler.LocalizeText("R44912", "WebApi"), "", "folder", "", False, False, False, iFont, -1)
            LoadTreeListWebApi()
        End If

        tv.AddNode("N" & TreeNodeKind.NodTmp, DpiScaler.LocalizeText(CStr(44911)), "", "folder", "", False, False, False, iFont, -1)

        Dim i As Integer
        ' The same three filter flags given to ShowAndReturn are passed on, so the menu list
        ' matches what LoadTreeEDT later lists.
        moMenus = TemplateService.GetListMenuNames(SessionContext.ConnState.loginInfo.userId, Not mbNoQry, mbRewrite, mbMap)
        For i = 0 To moMenus.Count - 1
            With moMenus.Item(i)
                mTRtIds = IIf(mTRtIds = "", .Id, mTRtIds & "," & .Id)
                ' A menu whose node already exists was created earlier as a folder or item, so it
                ' is not added twice.
                If tv.GetNode("T" & .Id) Is Nothing Then
                    '增加节点
                    Dim sTMenuPath As String
                    If .Path = "" Then
                        sTMenuPath = ""
                    Else
                        ' Strips the first and last character of a dotted path: ".4.9." becomes
                        ' "4.9", whose last segment "9" is taken as the parent id.
                        sTMenuPath = Mid(.Path, 2, Len(.Path) - 2)
                    End If
                    Dim sParentNodeId As String
                    If sTMenuPath = "" Then
                        sParentNodeId = ""
                    Else
                        Dim oParents() As String = Split(sTMenuPath, ".", , vbTextCompare)
                        sParentNodeId = oParents(UBound(oParents))
                    End If
                    LoadTreeListAuto(.Id, .Name, sParentNodeId, .Menu, sTMenuPath, .MenuPath)
                End If
            End With
        Next
        ' Setting the selection fires tv_AfterSelect, which fills the grid with the All list.
        tv.SelectedNode = tv.Nodes("N" & TreeNodeKind.NodAll)
        Exit Sub
ErrorHandler:
        Call ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Places a template node under the Tmp folder. id, name and sMenu are the menu's id, name and
    ''' menu text. parent is the last segment of sMenuPath. sTNodePath is a comma list of folder
    ''' captions in the same order as the segments. Missing folders along the path are created
    ''' first, so the item can attach to "T" &amp; parent.
    ''' </summary>
    Private Sub LoadTreeListAuto(ByVal id As String, ByVal name As String, _
                                    ByVal parent As String, ByVal sMenu As String, _
                                    ByVal sMenuPath As String, ByVal sTNodePath As String)
        Dim iFont As Color = Nothing
        ' A menu with no path hangs directly under the Tmp folder.
        If parent = "" Then
            tv.AddNode("T" & id, name, "N" & TreeNodeKind.NodTmp, "tmp", "", False, False, False, iFont, -1)
        Else
            Dim sTCode As String = "T" & parent
            If tv.GetNode(sTCode) Is Nothing Then
                If sMenuPath = "" Then
                    '增加目录
                    tv.AddNode(sTCode, sMenu, "N" & TreeNodeKind.NodTmp, "folder", "", False, False, False, iFont, -1)
                    '增加节点
                    tv.AddNode("T" & id, name, sTCode, "tmp", "", False, False, False, iFont, -1)
                Else
                    ' Example: sMenuPath "4.9" with sTNodePath "Sales,Orders" creates T4 "Sales"
                    ' under the Tmp node and T9 "Orders" under T4, then adds the item under T9.
                    ' The caption list needs at least as many entries as there are path segments.
                    Dim aNodePath() As String = Split(sMenuPath, ".", , vbTextCompare)
                    Dim aNameList() As String = Split(sTNodePath, ",", , vbTextCompare)
                    Dim sParent As String = "N" & TreeNodeKind.NodTmp
                    For i As Integer = 0 To UBound(aNodePath)
                        If tv.GetNode("T" & aNodePath(i)) Is Nothing Then
                            tv.AddNode("T" & aNodePath(i), aNameList(i), sParent, "folder", "", False, False, False, iFont, -1)
                        End If
                        sParent = "T" & aNodePath(i)
                    Next
                    ' sTCode is "T" & parent, the last folder created or found in the loop above.
                    tv.AddNode("T" & id, name, sTCode, "tmp", "", False, False, False, iFont, -1)
                End If
            Else
                tv.AddNode("T" & id, name, sTCode, "tmp", "", False, False, False, iFont, -1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' NodeKey is the part of a node name before the first underscore and ClassPath the part after
    ''' it, set in tv_AfterSelect.
    ''' </summary>
    Private Structure ViewFilter
        Dim NodeKey As String
        Dim ClassPath As String
    End Structure
    ''' <summary>
    ''' Rebuilds the grid for one category. Column 1 is the visible name, and columns 2 and 3 are
    ''' zero-width and hold id and view flag. The full table list is fetched again on every call.
    ''' Every branch skips ids listed in msIdToFilter.
    ''' </summary>
    Private Sub LoadTreeEDT(ByVal sTNodePath As String)
        Dim oTs As New ESDBTables
        Try
            oTs = TemplateService.GetListNamesForMenu(SessionContext.ConnState.loginInfo.userId, Not mbNoQry, mbRewrite, mbMap)
        Catch un As Exception
            ' The exception is turned into a VB error with number -1 so On Error handlers up the
            ' chain can report it.
            Err.Raise(-1, , un.Message)
        End Try
        With grdSelTable
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R27213"), grdSelTable.Width - 30, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.AutoHeight, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.AutoHeight, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.AutoHeight, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
        End With
        Dim iCount As Integer = oTs.Count
        ' With no tables the grid stays empty and the read-view button keeps its previous
        ' visibility.
        If iCount = 0 Then Exit Sub

        Dim i, ii As Integer
        With oTs
            Select Case sTNodePath
                Case "All"
                    For i = 0 To iCount - 1
                        If PubFunc.ItemExists(.Item(i).Id, msIdToFilter, ",") Then
                            Continue For
                        End If
                        If mOnlyCreated AndAlso Not .Item(i).Created AndAlso Not .Item(i).IsView Then
                            Continue For
                        End If
                        Me.grdSelTable.RowCount = Me.grdSelTable.RowCount + 1
                        grdSelTable.Text(Me.grdSelTable.RowCount - 1, 1) = .Item(i).Name
                        grdSelTable.Text(Me.grdSelTable.RowCount - 1, 2) = .Item(i).Id
                        grdSelTable.Text(Me.grdSelTable.RowCount - 1, 3) = .Item(i).IsView 'as row type
                    Next
                Case "Outer"
                    For i = 0 To iCount - 1
                        ' Outer lists non-view tables with a non-empty FdsName.
                        If .Item(i).FdsName <> "" And Not .Item(i).IsView Then
                            If PubFunc.ItemExists(.Item(i).Id, msIdToFilter, ",") Then
                                Continue For
                            End If
                            Me.grdSelTable.RowCount = Me.grdSelTable.RowCount + 1
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 1) = .Item(i).Name
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 2) = .Item(i).Id
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 3) = .Item(i).IsView 'as row type
                        End If
                    Next
                Case "Sys"
                    For i = 0 To iCount - 1
                        If .Item(i).BuiltIn Then
                            If PubFunc.ItemExists(.Item(i).Id, msIdToFilter, ",") Then
                                Continue For
                            End If
                            Me.grdSelTable.RowCount = Me.grdSelTable.RowCount + 1
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 1) = .Item(i).Name
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 2) = .Item(i).Id
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 3) = .Item(i).IsView 'as row type
                        End If
                    Next
                Case "View"
                    For i = 0 To iCount - 1
                        ' A class path of "" (the root View node) accepts all views. Otherwise
                        ' ViewClassPath must contain the id between dots, e.g. ".3.7." matches
                        ' ClassPath "7".
                        If .Item(i).IsView And ( _
                           moCurTvNode.ClassPath = "" OrElse _
                           .Item(i).ViewClassPath.Contains("." & moCurTvNode.ClassPath & ".")) Then
                            If PubFunc.ItemExists(.Item(i).Id, msIdToFilter, ",") Then
                                Continue For
                            End If
                            Me.grdSelTable.RowCount = Me.grdSelTable.RowCount + 1
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 1) = .Item(i).Name
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 2) = .Item(i).Id
                            grdSelTable.Text(Me.grdSelTable.RowCount - 1, 3) = .Item(i).IsView 'as row type
                        End If
                    Next
                Case "Tmp"
                    Dim sAllRtIds() As String = Split(mTRtIds, ",", , vbTextCompare)
                    For i = 0 To UBound(sAllRtIds)
                        For ii = 0 To iCount - 1
                            ' Both sides are wrapped in commas so only whole ids match: ",12,30,"
                            ' contains ",30," but not ",3,". A table mapped to two listed menus is
                            ' added once per match.
                            If InStr("," & .Item(ii).MapByRtIds & ",", "," & sAllRtIds(i) & ",", vbTextCompare) > 0 Then
                                If PubFunc.ItemExists(.Item(ii).Id, msIdToFilter, ",") Then
                                    Continue For
                                End If
                                If mOnlyCreated AndAlso Not .Item(ii).Created AndAlso Not .Item(ii).IsView Then
                                    Continue For
                                End If
                                Me.grdSelTable.RowCount = Me.grdSelTable.RowCount + 1
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 1) = .Item(ii).Name
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 2) = .Item(ii).Id
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 3) = .Item(ii).IsView 'as row type
                            End If
                        Next
                    Next
                Case "Other"
                    ' A leaf node is a template, so its id (the node name minus its first
                    ' character) is matched directly. A folder instead collects the ids of all
                    ' menus beneath it through GetOtherRtIds.
                    If tv.CurrentNode.Nodes.Count = 0 Then
                        For i = 0 To iCount - 1
                            If InStr("," & .Item(i).MapByRtIds & ",", "," & Mid(tv.CurrentNode.Name, 2) & ",", vbTextCompare) > 0 Then
                                If PubFunc.ItemExists(.Item(i).Id, msIdToFilter, ",") Then
                                    Continue For
                                End If
                                If mOnlyCreated AndAlso Not .Item(i).Created AndAlso Not .Item(i).IsView Then
                                    Continue For
                                End If
                                Me.grdSelTable.RowCount = Me.grdSelTable.RowCount + 1
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 1) = .Item(i).Name
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 2) = .Item(i).Id
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 3) = .Item(i).IsView 'as row type
                            End If
                        Next
                    Else
                        Dim aX As String = GetOtherRtIds()
                        Dim sAll() As String = Split(aX, ",", , vbTextCompare)
                        For i = 0 To iCount - 1
                            For ii = 0 To UBound(sAll)
                                If InStr("," & .Item(i).MapByRtIds & ",", "," & sAll(ii) & ",", vbTextCompare) > 0 Then
                                    If PubFunc.ItemExists(.Item(i).Id, msIdToFilter, ",") Then
                                        Continue For
                                    End If
                                    If mOnlyCreated AndAlso Not .Item(i).Created AndAlso Not .Item(i).IsView Then
                                        Continue For
                                    End If
                                    Me.grdSelTable.RowCount = Me.grdSelTable.RowCount + 1
                                    grdSelTable.Text(Me.grdSelTable.RowCount - 1, 1) = .Item(i).Name
                                    grdSelTable.Text(Me.grdSelTable.RowCount - 1, 2) = .Item(i).Id
                                    grdSelTable.Text(Me.grdSelTable.RowCount - 1, 3) = .Item(i).IsView 'as row type
                                End If
                            Next
                        Next
                    End If
                Case "WebApi"
                    ' Read from moCurTvNode, which tv_AfterSelect fills before calling here.
                    Dim sFilterWebApiClassPath As String = moCurTvNode.ClassPath
                    For i = 0 To iCount - 1
                        If .Item(i).IsWebApi Then
                            If sFilterWebApiClassPath = "" OrElse _
                                .Item(i).WebApiClassPath.Contains("." & sFilterWebApiClassPath & ".") Then
                                If PubFunc.ItemExists(.Item(i).Id, msIdToFilter, ",") Then
                                    Continue For
                                End If
                                Me.grdSelTable.RowCount = Me.grdSelTable.RowCount + 1
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 1) = .Item(i).Name
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 2) = .Item(i).Id
                                grdSelTable.Text(Me.grdSelTable.RowCount - 1, 3) = .Item(i).IsView 'as row type
                            End If
                        End If
                    Next
            End Select
        End With
        If Me.grdSelTable.RowCount = 0 Then Exit Sub

        ' Column 3 holds the IsView flag as text, converted to Boolean for the button's
        ' visibility.
        Me.cmdReadView.Visible = grdSelTable.Text(grdSelTable.CurrentRowIndex, 3)
        grdSelTable.AutoResizeColumns()
    End Sub
    ''' <summary>
    ''' Key and class path of the last selected tree node, shared between tv_AfterSelect and
    ''' LoadTreeEDT.
    ''' </summary>
    Private moCurTvNode As ViewFilter
    Private Sub tv_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        With moCurTvNode
            ' Example: a node named "N6_12" gives NodeKey "N6" and ClassPath "12". A name without
            ' an underscore keeps the whole name as key and an empty class path.
            Dim i As Integer = InStr(1, e.Node.Name, "_", vbTextCompare)

            If i > 0 Then
                .NodeKey = Mid(e.Node.Name, 1, i - 1)
                .ClassPath = Mid(e.Node.Name, i + 1)
            Else
                .NodeKey = Mid(e.Node.Name, 1)
                .ClassPath = ""
            End If
            Select Case .NodeKey
                Case "N" & TreeNodeKind.NodAll
                    Call LoadTreeEDT("All")
                Case "N" & TreeNodeKind.NodOuter
                    Call LoadTreeEDT("Outer")
                Case "N" & TreeNodeKind.NodSys
                    Call LoadTreeEDT("Sys")
                Case "N" & TreeNodeKind.NodTmp
                    Call LoadTreeEDT("Tmp")
                Case "N" & TreeNodeKind.NodView
                    Call LoadTreeEDT("View")
                Case "N" & TreeNodeKind.NodWebApi
                    Call LoadTreeEDT("WebApi")
                ' Every other key, such as a "T" template or folder node, falls back to the Other
                ' list.
                Case Else
                    Call LoadTreeEDT("Other")
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Returns a comma list of ids for menus whose Path equals the current node's id (its name
    ''' minus the first character) or contains it as a dot-delimited segment. For node "T9", Path
    ''' ".4.9." matches through ".9.", so templates at any depth below that folder are included.
    ''' </summary>
    Private Function GetOtherRtIds() As String
        Dim sAll As String = ""
        Dim i As Integer
        For i = 0 To moMenus.Count - 1
            With moMenus.Item(i)
                If Mid(tv.CurrentNode.Name, 2) = .Path Or (InStr(1, .Path, "." & Mid(tv.CurrentNode.Name, 2) & ".", vbTextCompare) > 0) Then
                    sAll = IIf(sAll = "", .Id, sAll & "," & .Id)
                End If
            End With
        Next
        GetOtherRtIds = sAll
    End Function

    Private Enum TreeNodeKind As Integer
        NodAll = 1
        NodOuter = 2
        NodSys = 3
        NodIndep = 4
        NodTmp = 5
        NodView = 6
        NodWebApi = 7
    End Enum
    ''' <summary>
    ''' Arguments are copied into fields before ShowDialog because Load and LoadTreeEDT read them.
    ''' exceptDtIds is a comma list of ids kept out of every list. tId and tName are overwritten
    ''' only on OK, while newView is always written back.
    ''' </summary>
    Public Overloads Function ShowAndReturn(Optional ByRef tId As String = "", Optional ByVal notQry As Boolean = False, Optional ByVal rewriTe As Boolean = False, Optional ByVal map As Boolean = False, Optional ByRef newView As Boolean = False, Optional ByVal exceptDtIds As String = "", Optional ByVal onlyCreated As Boolean = False, Optional ByRef tName As String = "") As System.Windows.Forms.DialogResult
        mbNoQry = notQry
        mbRewrite = rewriTe
        mbMap = map
        msTId = tId
        msTName = tName
        msIdToFilter = exceptDtIds
        mOnlyCreated = onlyCreated
        ShowAndReturn = ShowDialog()
        newView = mbNewView
        If ShowAndReturn.Equals(System.Windows.Forms.DialogResult.OK) Then
            tId = msTId
            tName = msTName
        End If
    End Function


    Private Sub grdSelTable_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSelTable.RowEnter
        ' An empty flag cell, as in a freshly added row, cannot be converted to Boolean, so the
        ' button is left as is.
        If grdSelTable.Text(e.RowIndex, 3) = "" Then Exit Sub
        Me.cmdReadView.Visible = grdSelTable.Text(e.RowIndex, 3)
    End Sub
    ''' <summary>
    ''' Comma-separated ids excluded from every grid list, set from exceptDtIds in ShowAndReturn.
    ''' </summary>
    Dim msIdToFilter As String

#Region "目录树处理"

    ''' <summary>
    ''' Adds the view-class hierarchy under the View node. Errors are reported, and the rest of the
    ''' tree still loads.
    ''' </summary>
    Private Sub LoadTreeListView()
        Try
            Dim views As ESViewClass = New ESViewClass()
            views = TemplateService.GetViewClass()
            For i As Integer = 0 To views.Count - 1
                With views.Item(i)
                    LoadTreeListItem(.Id, .Name, .SuperId)
                End With
            Next
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    Private Sub LoadTreeListItem(ByVal id As Integer, ByVal name As String, ByVal superId As Integer)
        Dim iSuperT As String
        Dim iT As String = TvNodeKey.GetKey(TreeNodeKind.NodView, id)
        ' A superId of 0 marks a top-level class, which hangs under the View category node itself.
        If superId = 0 Then
            iSuperT = TvNodeKey.GetKey(TreeNodeKind.NodView)
        Else
            iSuperT = TvNodeKey.GetKey(TreeNodeKind.NodView, superId)
        End If
        Dim iFont As Color = Nothing
        tv.AddNode(iT, name, iSuperT, DesignKey.GetNodeKind(19), "", False, False, False, iFont, -1)
    End Sub

    ''' <summary>
    ''' Adds the WebApi-class hierarchy under the WebApi node. Errors are reported without stopping
    ''' LoadTv.
    ''' </summary>
    Private Sub LoadTreeListWebApi()
        Try
            Dim webApis As ESWebApiClass = New ESWebApiClass()
            webApis = TemplateService.GetWebApiClass()
            For i As Integer = 0 To webApis.Count - 1
                With webApis.Item(i)
                    LoadTreeWebApiItem(.Id, .Name, .SuperId)
                End With
            Next
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub
    Private Sub LoadTreeWebApiItem(ByVal id As Integer, ByVal name As String, ByVal superId As Integer)
        Dim iSuperT As String
        Dim iT As String = TvNodeKey.GetKey(TreeNodeKind.NodWebApi, id)
        ' A superId of 0 attaches the class to the WebApi category node rather than to another
        ' class.
        If superId = 0 Then
            iSuperT = TvNodeKey.GetKey(TreeNodeKind.NodWebApi)
        Else
            iSuperT = TvNodeKey.GetKey(TreeNodeKind.NodWebApi, superId)
        End If
        Dim iFont As Color = Nothing
        tv.AddNode(iT, name, iSuperT, DesignKey.GetNodeKind(31), "", False, False, False, iFont, -1)
    End Sub

#End Region

End Class
End Namespace
