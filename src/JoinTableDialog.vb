' Lets the user pick data tables from a category tree and define equality or outer-style join
' conditions between them, then returns the choice as comma-separated lists plus a "joins" XML
' string. ShowJoinDialog copies the caller's values into private fields before ShowDialog. The
' Load handler builds the available grid (grdNtables), the chosen grid (grdYtables), the join grid
' (grd) and the tree from those fields. The OK button validates with CheckFrom, rebuilds the
' fields from the grids, and ShowJoinDialog copies them back only when the result is OK. Option
' Compare Text makes every string "=" and InStr here case-insensitive, including table-name
' matching and duplicate-join keys.
Option Compare Text

Imports System.Xml
Imports ControlLibrary
Imports ObtaTor

Partial Friend Class JoinTableDialog
  Inherits ObtaTor.BaseDialogForm

  ''' <summary>
  ''' 树节点结构
  ''' </summary>
  ''' <remarks></remarks>
  Private Enum NodeKind
    ''' <summary>
    ''' N0节点路径下的临时表
    ''' </summary>
    ''' <remarks></remarks>
    NodOtherUnderTmp = 0

    ''' <summary>
    ''' 全部表 节点 ID="N1"
    ''' </summary>
    ''' <remarks></remarks>
    NodAll = 1

    ''' <summary>
    ''' 外部表 节点 ID="N2"
    ''' </summary>
    ''' <remarks></remarks>
    NodOuter = 2

    ''' <summary>
    ''' 系统表 节点 ID="N3"
    ''' </summary>
    ''' <remarks></remarks>
    SystemTables = 3

    ''' <summary>
    ''' 独立类 节点 ID="N4"
    ''' </summary>
    ''' <remarks></remarks>
    NodIndep = 4

    ''' <summary>
    ''' 临时类 节点 ID="N5"
    ''' </summary>
    ''' <remarks></remarks>
    NodTmp = 5

    ''' <summary>
    ''' 视图类 节点 ID="N6"
    ''' </summary>
    ''' <remarks></remarks>
    NodView = 6

    ''' <summary>
    ''' CAX 节点 ID="N7"
    ''' </summary>
    ''' <remarks></remarks>
    Cax = 7

    ''' <summary>
    ''' WebApi节点 ID="N8"
    ''' </summary>
    ''' <remarks></remarks>
    NodWebApi = 8
  End Enum

  ''' <summary>
  ''' Overload that also round-trips view ids and names and the restricted id; on Cancel none of the
  ''' ByRef arguments are touched, because the copy-back happens only under DialogResult.OK.
  ''' </summary>
  Public Function ShowJoinDialog(ByRef tableNames As String,
                                 ByRef joinsXml As String,
                                 ByRef restrictDtId As Integer,
                                 ByRef selViewIds As String,
                                 ByRef selViewNames As String,
                                 Optional ByVal filterDTs As String = "",
                                 Optional ByVal allowNullView As Boolean = True,
                                 Optional ByVal minTableCount As Integer = 0) As System.Windows.Forms.DialogResult
    ' These fields must be filled before ShowDialog, because the Load handler (SetGridDTs,
    ' SetGridJoinDropDown, CheckDisplay, ShowTable) reads them to seed the grids.
    newFilterJoins = tableNames
    viewIds = selViewIds
    viewNames = selViewNames
    viewDtId = restrictDtId
    newFilter = joinsXml
    procedureFilterDTs = filterDTs
    allowNullViewId = allowNullView
    allowMinTableCount = minTableCount

    ' ShowDialog blocks until the form closes; cmdOk_Click sets DialogResult.OK only after it has
    ' rewritten newFilterJoins, viewIds, viewNames and newFilter.
    Dim result As System.Windows.Forms.DialogResult = ShowDialog()
    If result = System.Windows.Forms.DialogResult.OK Then
      tableNames = newFilterJoins
      selViewIds = viewIds
      selViewNames = viewNames

      restrictDtId = viewDtId
      joinsXml = newFilter
    End If

    Return result
  End Function

  ''' <summary>
  ''' Overload without view outputs; restrictRtIds is a comma-separated id list that ShowTable adds
  ''' to its skip list, so those tables never appear as available, and only tableNames and joinsXml
  ''' are written back.
  ''' </summary>
  Public Function ShowJoinDialog(ByRef tableNames As String,
                                 ByRef joinsXml As String,
                                 Optional ByVal filterDTs As String = "",
                                 Optional ByVal restrictRtIds As String = "",
                                 Optional ByVal allowNullView As Boolean = True,
                                 Optional ByVal minTableCount As Integer = 0) As System.Windows.Forms.DialogResult
    newFilterJoins = tableNames
    newFilter = joinsXml
    procedureFilterDTs = filterDTs
    ' New sets restrict_rtIds to "", so with the other overload only ids derived from filterDTs in
    ' the Load handler end up in it; here the caller's list is kept and those ids are appended
    ' after it.
    restrict_rtIds = restrictRtIds
    allowNullViewId = allowNullView
    allowMinTableCount = minTableCount

    Dim result As System.Windows.Forms.DialogResult = ShowDialog()
    If result = System.Windows.Forms.DialogResult.OK Then
      tableNames = newFilterJoins
      joinsXml = newFilter
    End If

    Return result
  End Function

  ''' <summary>
  ''' Result of splitting the selected tree node's Name at its first "_": ClassKey picks the list in
  ''' ShowTable, and ClassPath narrows the View and WebApi lists to one class.
  ''' </summary>
  Private Structure TreeSelection
    Public ClassKey As String
    Public ClassPath As String
  End Structure

  ''' <summary>
  ''' 1-based column indexes shared by grdNtables and grdYtables: display name, a flag that is 0 for
  ''' a table from allDataTables and 1 for an outDataTables entry, and the id (Id or RealName) used
  ''' for skip lists and viewIds.
  ''' </summary>
  Private Enum TableColumn As Integer
    ''' <summary>
    ''' 表名
    ''' </summary>
    ''' <remarks></remarks>
    DispName = 1
    CaxFlag = 2
    RealName = 3
  End Enum

  ''' <summary>
  ''' Logical column indexes of grd: left table, left field, operator, right table, right field,
  ''' then two zero-width columns holding each side's table type (0 or 1, as GetTable reports or as
  ''' read from leftT/rightT).
  ''' </summary>
  Private Enum JoinColumn As Integer
    GrdColT1 = 1
    GrdColF1 = 2
    GrdColOP = 3
    GrdColT2 = 4
    GrdColF2 = 5
    GrdColT1Type = 6
    GrdColT2Type = 7
  End Enum

  ''' <summary>
  ''' Comma-separated names of chosen rows whose flag is 0; viewIds and viewNames hold the id and
  ''' name of flag-1 rows in matching order.
  ''' </summary>
  Private newFilterJoins As String
  Private viewIds As String
  Private viewNames As String
  'restricted dt's Id
  Private viewDtId As Integer
  ''' <summary>
  ''' Joins XML passed in and out; an empty string means no join rows.
  ''' </summary>
  Private newFilter As String

  ''' <summary>
  ''' Filled in the Load handler; looked up both by name (SetGridDTs, GetTable, grd_PopUp) and by
  ''' index (ShowTable), and GetTable may fill an entry's Fields on first use.
  ''' </summary>
  Private allDataTables As ESDBTables
  ' The CAX tables: none without a CAD client, so the list stays empty.
  Private outDataTables As New ESDBTables
  ''' <summary>
  ''' Ids of all temp-table menus collected by InitTvMenu, matched against each table's MapByRtIds
  ''' in the "Tmp" list.
  ''' </summary>
  Private tmpMenuIds As String

  '菜单按系统分级
  Private sys_Menus As cMenus
  Private eEditingControl As System.Windows.Forms.DataGridViewComboBoxEditingControl
  ''' <summary>
  ''' Table name in a T1/T2 cell at the moment it was clicked, so grd_SelectedIndexChanged clears
  ''' the field only when the table really changed.
  ''' </summary>
  Private variableName As String
  Private myCurrentNode As TreeSelection
  'using ',' split
  Private procedureFilterDTs As String
  Private restrict_rtIds As String
  ''' <summary>
  ''' False hides the join frame (CheckDisplay); allowMinTableCount of 0 turns the minimum-table
  ''' check in CheckFrom off.
  ''' </summary>
  Private allowNullViewId As Boolean
  Private allowMinTableCount As Integer

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    ' Gives sys_Menus a non-Nothing value until InitTvMenu replaces it with the loaded menus.
    sys_Menus = New cMenus
    restrict_rtIds = ""
    InitializeComponent()
  End Sub

  ''' <summary>
  ''' Moves the current available row into the chosen grid, then refreshes the T1/T2 drop-down lists
  ''' so the new table can be joined.
  ''' </summary>
  Private Sub cmdAdd_Click(sender As Object, e As System.EventArgs) Handles cmdAdd.Click
    AddTableToJoin(Me.grdNtables, Me.grdYtables)
    SetGridFieldDropDown()
  End Sub

  ''' <summary>
  ''' Copies all three columns of every available row in order, then empties the source in one step
  ''' instead of removing rows one by one.
  ''' </summary>
  Private Sub cmdAddAll_Click(sender As Object, e As System.EventArgs) Handles cmdAddAll.Click
    Dim eRowIndex As Object
    Dim grdCount As Integer
    grdCount = grdNtables.RowCount
    If grdCount = 0 Then
      Exit Sub
    End If

    With Me.grdYtables
      For eRowIndex = 0 To grdCount - 1

        .RowCount = .RowCount + 1
        .SetRow(.RowCount - 1,
        grdNtables.Text(eRowIndex, 1),
        grdNtables.Text(eRowIndex, 2),
        grdNtables.Text(eRowIndex, 3)
        )
      Next eRowIndex
    End With
    grdNtables.RowCount = 0

    SetGridFieldDropDown()
  End Sub

  ''' <summary>
  ''' Appends an empty join row preset to "=" so only tables and fields remain to be filled; the
  ''' count was just raised, so the delete button is always enabled here.
  ''' </summary>
  Private Sub cmdAddJoin_Click(sender As Object, e As System.EventArgs) Handles cmdAddJoin.Click
    Me.grd.RowCount = Me.grd.RowCount + 1
    Me.grd.Text(Me.grd.RowCount - 1, JoinColumn.GrdColOP) = "="
    If grd.RowCount > 0 Then
      cmdDelJoin.Enabled = True
    Else
      cmdDelJoin.Enabled = False
    End If
  End Sub

  Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  ''' <summary>
  ''' RemoveTableFromView must run first: it reads the chosen grid's current row, which
  ''' AddTableToJoin then removes, and it drops every join row that uses that table.
  ''' </summary>
  Private Sub cmdDel_Click(sender As Object, e As EventArgs) Handles cmdDel.Click
    RemoveTableFromView()
    AddTableToJoin(Me.grdYtables, Me.grdNtables)
    SetGridFieldDropDown()
  End Sub

  ''' <summary>
  ''' Walks join rows from the end so RemoveAt does not shift rows not yet visited; a row goes if
  ''' either side names the table, compared case-insensitively.
  ''' </summary>
  Private Sub RemoveTableFromView()
    Dim tableName As String = Me.grdYtables.Text(grdYtables.CurrentRowIndex, TableColumn.DispName)

    If tableName = "" Then Exit Sub

    For rowIndex As Integer = grd.RowCount - 1 To 0 Step -1
      If grd.Text(rowIndex, JoinColumn.GrdColT1) = tableName _
        Or grd.Text(rowIndex, JoinColumn.GrdColT2) = tableName _
        Then
        grd.Rows.RemoveAt(rowIndex)
      End If
    Next
    Me.cmdDelJoin.Enabled = grd.RowCount > 0
  End Sub

  ''' <summary>
  ''' Returns every chosen table to the available grid; with no chosen table left, all join rows are
  ''' cleared as well.
  ''' </summary>
  Private Sub cmdDelAll_Click(sender As Object, e As EventArgs) Handles cmdDelAll.Click
    Dim grdCount As Integer = grdYtables.RowCount
    If grdCount = 0 Then Exit Sub

    Dim eRowIndex As Integer
    With Me.grdNtables
      For eRowIndex = 0 To grdCount - 1
        .RowCount = .RowCount + 1
        .SetRow(.RowCount - 1,
        grdYtables.Text(eRowIndex, 1),
        grdYtables.Text(eRowIndex, 2),
        grdYtables.Text(eRowIndex, 3)
        )
      Next
    End With

    Me.grdYtables.RowCount = 0
    grd.RowCount = 0
    cmdDelJoin.Enabled = False

    SetGridFieldDropDown()
  End Sub

  ''' <summary>
  ''' Removes selected join rows from the last selected entry backwards, so each removal does not
  ''' change the positions of those still to remove.
  ''' </summary>
  Private Sub cmdDelJoin_Click(sender As Object, e As EventArgs) Handles cmdDelJoin.Click
    If grd.RowCount = 0 Then Exit Sub

    Dim i As Long
    For i = Me.grd.SelectedRows.Count - 1 To 0 Step -1
      grd.Rows.RemoveAt(grd.SelectedRows.Item(CInt(i)).Index)
    Next

    If grd.RowCount = 0 Then
      Me.cmdDelJoin.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Validates, rebuilds the outputs from the grids and closes with OK; on a failed CheckFrom the
  ''' dialog stays open and the fields are untouched.
  ''' </summary>
  Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
    On Error GoTo EH
    Dim iRowIndex As Integer
    Dim xJoin As XmlElement
    Dim xRoot As XmlElement
    Dim xDoc As XmlDocument

    If CheckFrom() Then
      ' Example: chosen rows (A,0,11), (B,1,X7), (C,0,12) give newFilterJoins "A,C", viewIds "X7"
      ' and viewNames "B".
      newFilterJoins = ""
      viewIds = ""
      viewNames = ""
      newFilter = ""

      If grdYtables.RowCount > 0 Then
        For iRowIndex = 0 To grdYtables.RowCount - 1
          If grdYtables.Text(iRowIndex, 2) = 0 Then
            newFilterJoins = IIf(newFilterJoins = "", grdYtables.Text(iRowIndex, 1), newFilterJoins & "," & grdYtables.Text(iRowIndex, 1))
          Else
            viewIds = IIf(viewIds = "", grdYtables.Text(iRowIndex, 3), viewIds & "," & grdYtables.Text(iRowIndex, 3))
            viewNames = IIf(viewNames = "", grdYtables.Text(iRowIndex, 1), viewNames & "," & grdYtables.Text(iRowIndex, 1))
          End If
        Next
      End If

      ' CheckFrom has already rejected any row with an empty table, so testing the first row is
      ' enough to know whether a joins document must be written.
      If grd.Text(0, JoinColumn.GrdColT1) = "" Then
        newFilter = ""
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
      Else
        ' Each row becomes one join element; e.g. A.id = B.aid with types 0 and 1 gives <join
        ' left="A.id" op="=" right="B.aid" leftT="0" rightT="1" /> inside <joins>.
        xDoc = New XmlDocument()
        xRoot = xDoc.CreateElement("joins")
        For iRowIndex = 0 To grd.RowCount - 1

          xJoin = xDoc.CreateElement("join")
          xJoin.SetAttribute("left", grd.Text(iRowIndex, JoinColumn.GrdColT1) & "." & grd.Text(iRowIndex, JoinColumn.GrdColF1))
          xJoin.SetAttribute("op", grd.Text(iRowIndex, JoinColumn.GrdColOP))
          xJoin.SetAttribute("right", grd.Text(iRowIndex, JoinColumn.GrdColT2) & "." & grd.Text(iRowIndex, JoinColumn.GrdColF2))
          xJoin.SetAttribute("leftT", grd.Text(iRowIndex, JoinColumn.GrdColT1Type))
          xJoin.SetAttribute("rightT", grd.Text(iRowIndex, JoinColumn.GrdColT2Type))

          xRoot.AppendChild(xJoin)
        Next

        newFilter = xRoot.OuterXml

        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
      End If
    End If

    ' EH reports runtime errors through ErrorControl; fields already cleared before an error don't
    ' reach the caller, since ShowJoinDialog copies them back only on OK.
    xDoc = Nothing
    xRoot = Nothing
    xJoin = Nothing
    Exit Sub
EH:
    ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
  End Sub

  ''' <summary>
  ''' Returns True only when nothing was raised: first the minimum-table count, then each join row
  ''' for completeness, self-joins and duplicates against every later row.
  ''' </summary>
  Private Function CheckFrom() As Boolean
    On Error GoTo EH
    Dim iRowIndex As Integer
    Dim jRowIndex As Integer
    Dim keyI As String
    Dim keyJ As String
    CheckFrom = False
    ' Example: allowMinTableCount 2 with one chosen table raises the localized message with 2 put
    ' into the "@" placeholder.
    If allowMinTableCount <> 0 AndAlso Me.grdYtables.RowCount < allowMinTableCount Then
      Err.Raise(-1, , DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("36824", "请至少选择 @ 个数据表"), New Object() {allowMinTableCount}))
    End If
    With grd
      For iRowIndex = 0 To .RowCount - 1

        ' Every join row needs both tables, both fields and an operator. Err.Raise jumps to
        ' EH, which shows the message and leaves CheckFrom False.
        If .Text(iRowIndex, JoinColumn.GrdColT1) = "" _
                  Or .Text(iRowIndex, JoinColumn.GrdColF1) = "" _
                  Or .Text(iRowIndex, JoinColumn.GrdColOP) = "" _
                  Or .Text(iRowIndex, JoinColumn.GrdColT2) = "" _
                  Or .Text(iRowIndex, JoinColumn.GrdColF2) = "" Then
          Err.Raise(36810, , DpiScaler.LocalizeText("R36810"))
        End If

        ' A row whose two sides name the same table (case-insensitive) is rejected.
        If .Text(iRowIndex, JoinColumn.GrdColT1) = .Text(iRowIndex, JoinColumn.GrdColT2) Then
          Err.Raise(36811, , DpiScaler.LocalizeText("R36811"))
        End If

        ' Key is F1.F2 + op + T1.T2, e.g. customers.id = orders.cid gives
        ' "id.cid=customers.orders"; a row with the sides swapped gives "cid.id=orders.customers",
        ' so only rows identical side for side collide.
        keyI = grd.Text(iRowIndex, JoinColumn.GrdColF1) & "." & grd.Text(iRowIndex, JoinColumn.GrdColF2) & grd.Text(iRowIndex, JoinColumn.GrdColOP) & grd.Text(iRowIndex, JoinColumn.GrdColT1) & "." & grd.Text(iRowIndex, JoinColumn.GrdColT2)
        For jRowIndex = iRowIndex + 1 To .RowCount - 1
          keyJ = grd.Text(jRowIndex, JoinColumn.GrdColF1) & "." & grd.Text(jRowIndex, JoinColumn.GrdColF2) & grd.Text(jRowIndex, JoinColumn.GrdColOP) & grd.Text(jRowIndex, JoinColumn.GrdColT1) & "." & grd.Text(jRowIndex, JoinColumn.GrdColT2)
          If keyI = keyJ Then
            Err.Raise(36822, , DpiScaler.LocalizeText("R36822"))
          End If
        Next
      Next
    End With
    CheckFrom = True

    Exit Function
EH:
    ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
  End Function


  ''' <summary>
  ''' Order matters: allDataTables must exist before SetGridDTs resolves names, and SetGridDTs must
  ''' fill the chosen grid before InitTvMenu selects the first folder, whose ShowTable skips chosen
  ''' ids.
  ''' </summary>
  Private Sub frmDgn_TRule_Table_Load(sender As Object, e As EventArgs) Handles Me.Load
    On Error GoTo EH
    SettingXmlHelper.LoadFormSettingsXml(Me, "", 0)

    ' Binds the search box to the available grid so it filters what ShowTable lists.
    SearchBox.Grid = grdNtables
    SearchBox.HideResult()

    allDataTables = TemplateService.AllDataTables(SessionContext.ConnState.loginInfo.userId, True, False, False)
    If Not String.IsNullOrEmpty(procedureFilterDTs) Then
      Dim i As Integer
      Dim oneDT As ESRtTable
      Dim rtDTs As New ESRtTables
      ' Each DtId of the parsed list is appended to restrict_rtIds; e.g. "5" plus DtIds 7 and 9
      ' becomes "5,7,9", all skipped by ShowTable.
      rtDTs = TemplateService.newESRtTables(procedureFilterDTs)

      For i = 0 To rtDTs.Count - 1
        oneDT = rtDTs.Item(i)
        With oneDT
          restrict_rtIds = IIf(restrict_rtIds = "", .DtId, restrict_rtIds & "," & .DtId)
        End With
      Next
    End If
    SetGridDTs()
    InitTvMenu()
    SetGridJoinDropDown()
    SetGridFieldDropDown()
    '没有视图
    CheckDisplay()
ExitLoad:
    Exit Sub
EH:
    ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    ' After an error is shown, Resume ExitLoad ends loading, so later steps such as InitTvMenu may
    ' not have run.
    Resume ExitLoad
  End Sub

  ''' <summary>
  ''' When a null view is not allowed, the join frame and its buttons are hidden and Frame1 takes
  ''' over the freed height, leaving table selection only.
  ''' </summary>
  Private Sub CheckDisplay()
    If allowNullViewId Then
      Return
    End If
    Frame2.Visible = False
    cmdAddJoin.Visible = False
    cmdDelJoin.Visible = False
    Frame1.Height += Frame2.Height
  End Sub

  ''' <summary>
  ''' Both grids get three columns, only the first visible; the chosen grid is then seeded from
  ''' newFilterJoins (flag 0, Id) and viewIds (flag 1, RealName).
  ''' </summary>
  Private Sub SetGridDTs()
    grdNtables.ClearCols()
    grdYtables.ClearCols()
    grdNtables.AddCol("", 250, MyGrid.CESEnum_GridColEditStyle.EditStyle_None, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
    grdYtables.AddCol("", 180, MyGrid.CESEnum_GridColEditStyle.EditStyle_None, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
    grdNtables.AddCol("", 0, MyGrid.CESEnum_GridColEditStyle.EditStyle_None, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
    grdYtables.AddCol("", 0, MyGrid.CESEnum_GridColEditStyle.EditStyle_None, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
    grdYtables.AddCol("", 0, MyGrid.CESEnum_GridColEditStyle.EditStyle_None, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
    grdNtables.AddCol("", 0, MyGrid.CESEnum_GridColEditStyle.EditStyle_None, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

    grdYtables.RowCount = 0
    Dim eT1() As String
    Dim i As Integer
    Dim iTb As ESDBTable
    If newFilterJoins <> "" Then
      eT1 = Split(newFilterJoins, ",")
      For i = 0 To UBound(eT1)
        ' Names not found in allDataTables are dropped, so they disappear from newFilterJoins when
        ' OK is pressed.
        iTb = allDataTables.Item(eT1(i))
        If Not iTb Is Nothing Then
          grdYtables.RowCount = grdYtables.RowCount + 1
          grdYtables.SetRow(grdYtables.RowCount - 1, iTb.Name, 0, iTb.Id)
        End If
      Next
    End If

    If viewIds <> "" Then
      eT1 = Split(viewIds, ",")
      For i = 0 To UBound(eT1)

        ' viewIds are resolved only against outDataTables, so ids not found there leave no row and
        ' are lost on OK.
        iTb = outDataTables.Item(eT1(i))
        If Not iTb Is Nothing Then
          grdYtables.RowCount = grdYtables.RowCount + 1
          grdYtables.SetRow(grdYtables.RowCount - 1, iTb.Name, 1, iTb.RealName)
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Columns are added in JoinColumn order; tables and operator are drop-downs, and fields are text
  ''' cells filled through the grd_PopUp field list.
  ''' </summary>
  Private Sub SetGridJoinDropDown()
    With grd
      .AddCol(DpiScaler.LocalizeText("R36812"), 130, MyGrid.CESEnum_GridColEditStyle.DropDown_, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
      .AddCol(DpiScaler.LocalizeText("R36813"), 130, MyGrid.CESEnum_GridColEditStyle.TextBox, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
      .AddCol("", 80, MyGrid.CESEnum_GridColEditStyle.DropDown_, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
      .AddCol(DpiScaler.LocalizeText("R36814"), 130, MyGrid.CESEnum_GridColEditStyle.DropDown_, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
      .AddCol(DpiScaler.LocalizeText("R36815"), 130, MyGrid.CESEnum_GridColEditStyle.TextBox, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
      .AddCol("t1", 0, MyGrid.CESEnum_GridColEditStyle.EditStyle_None, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
      .AddCol("t2", 0, MyGrid.CESEnum_GridColEditStyle.EditStyle_None, MyGrid.CESEnum_GridColDataType.ESGridView_ColDataTypeString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
    End With

    ' The operator list offers exactly "=", "*=" and "=*"; cmdOk writes the chosen text to the op
    ' attribute unchanged.
    Dim aCol As New ArrayList
    aCol.Add(New CboItem("="))
    aCol.Add(New CboItem("*="))
    aCol.Add(New CboItem("=*"))
    grd.SetDropDown(JoinColumn.GrdColOP, aCol)

    grd.Text(0, JoinColumn.GrdColOP) = "="
    Dim oDoc As New XmlDocument
    Dim iRowIndex As Integer = -1
    If newFilter <> "" Then
      ' With no XmlResolver, LoadXml does not fetch external resources named in the document.
      oDoc.XmlResolver = Nothing
      oDoc.LoadXml(newFilter)
      Dim root As XmlElement
      Dim node As XmlElement
      root = oDoc.DocumentElement
      grd.RowCount = root.ChildNodes.Count
      For Each node In root.ChildNodes
        Dim t1() As String
        Dim t2() As String
        ' Each side is expected as table.field, as cmdOk writes it; index 0 is the table and index
        ' 1 the field.
        t1 = Split(node.GetAttribute("left"), ".")
        t2 = Split(node.GetAttribute("right"), ".")
        iRowIndex = iRowIndex + 1

        ' Hidden type columns first take leftT/rightT or a lookup, then SetJoinTableType
        ' overwrites them from the current lookup; e.g. leftT="1" for a table found in
        ' allDataTables ends as 0.
        grd.SetRow(iRowIndex, t1(0), t1(1), node.GetAttribute("op"), t2(0), t2(1), GetTableType(node, t1(0), "leftT"), GetTableType(node, t2(0), "rightT"))
        SetJoinTableType(iRowIndex, JoinColumn.GrdColT1, t1(0))
        SetJoinTableType(iRowIndex, JoinColumn.GrdColT2, t2(0))
      Next
      oDoc = Nothing
      root = Nothing
      node = Nothing

      ' Delete is enabled only when the loaded first row has a left table.
      cmdDelJoin.Enabled = False
      If grd.RowCount > 0 AndAlso grd.Text(0, JoinColumn.GrdColT1) <> "" Then
        cmdDelJoin.Enabled = True
      End If
    End If
  End Sub

  ''' <summary>
  ''' Uses the stored attribute when present (CInt needs a numeric value), else GetTable's answer: 0
  ''' when found in allDataTables, otherwise 1.
  ''' </summary>
  Private Function GetTableType(ByVal node As XmlElement, ByVal Name As String, ByVal attrName As String) As Integer
    Dim result As Integer = 0
    Dim dsTyp As Integer
    If node.Attributes.GetNamedItem(attrName) IsNot Nothing Then
      result = CInt(node.GetAttribute(attrName))
    Else
      GetTable(Name, dsTyp)
      result = dsTyp
    End If
    Return result
  End Function

  ''' <summary>
  ''' Both table drop-downs get every chosen name; with no chosen table the lists are left as they
  ''' were and only the add-join button is disabled.
  ''' </summary>
  Private Sub SetGridFieldDropDown()
    Dim tempArr As ArrayList
    Dim iRowCount As Integer
    iRowCount = grdYtables.RowCount
    If iRowCount > 0 Then
      tempArr = New ArrayList
      Dim i As Integer
      For i = 0 To iRowCount - 1
        tempArr.Add(New CboItem(grdYtables.Text(i, TableColumn.DispName)))
      Next
      grd.SetDropDown(JoinColumn.GrdColT1, tempArr)
      grd.SetDropDown(JoinColumn.GrdColT2, tempArr)
    End If
    If grdYtables.RowCount >= 1 Then
      cmdAddJoin.Enabled = True
    Else
      cmdAddJoin.Enabled = False
    End If
  End Sub

  ''' <summary>
  ''' Top folders are keyed "N" plus the NodeKind value, e.g. NodAll gives "N1"; temp classes and
  ''' temp menus are added under "N5" with "T"-prefixed keys.
  ''' </summary>
  Private Sub InitTvMenu()
    tv.AddNode("N" & NodeKind.NodAll, DpiScaler.LocalizeText("R36816"), "", "folder", "", False, False, False, Nothing, -1)
    tv.AddNode("N" & NodeKind.NodOuter, DpiScaler.LocalizeText("R36817"), "", "folder", "", False, False, False, Nothing, -1)
    tv.AddNode("N" & NodeKind.SystemTables, DpiScaler.LocalizeText("R36818"), "", "folder", "", False, False, False, Nothing, -1)

    tv.AddNode("N" & NodeKind.NodView, DpiScaler.LocalizeText("R36821"), "", "folder", "", False, False, False, Nothing, -1)

    If SessionContext.HasRequiredFeature() Then
      tv.AddNode("N" & NodeKind.NodWebApi, DpiScaler.LocalizeText("R44912", "WebApi"), "", "folder", "", False, False, False, Nothing, -1)
    End If

    tv.AddNode("N" & NodeKind.NodTmp, DpiScaler.LocalizeText("R36820"), "", "folder", "", False, False, False, Nothing, -1)

    initAndLoadClassMenus()
    If SessionContext.HasRequiredFeature() Then
      initAndLoadWebApiMenus()
    End If

    sys_Menus = TemplateService.ESTmpClass_Menus(SessionContext.ConnState.loginInfo.userId, True, False, False)

    Dim tmpClassRepo As New ESTmpClassRepo
    tmpClassRepo.Connect(SessionContext.ConnState, "", "")

    ' A repository error is shown but tree building continues with whatever GetTree returned.
    Dim nClasses As ESTmpClasss = tmpClassRepo.GetTree(SessionContext.ConnState.loginInfo.userId, True)
    If tmpClassRepo.ErrNumber <> 0 Then
      ErrorControl.EchoError(tmpClassRepo.ErrNumber, tmpClassRepo.ErrDescription, Me.Text, True, 0)
    End If

    Dim j As Integer
    Dim i As Integer
    Dim eMenu As CESType_ESMenuItem
    Dim eT1() As String
    Dim sTemp As String
    Dim sPath As String
    Dim strTmp2 As String

    sTemp = ""

    ' Classes are added in the order returned; one whose parent node is not yet present goes under
    ' the temp root (see addTvTmpClass).
    For i = 0 To nClasses.Count - 1
      addTvTmpClass("T" & nClasses(i).ClassId, nClasses(i).ClassName, "T" & nClasses(i).SuperId, nClasses(i).SuperId)
    Next

    ' 所有可用的临时表
    For j = 0 To sys_Menus.Count - 1
      eMenu = sys_Menus.Item(j)
      If eMenu.Id = Me.procedureFilterDTs Then
        Continue For
      End If
      ' Every non-skipped menu id joins tmpMenuIds, even when its tree node already exists.
      Me.tmpMenuIds = IIf(Me.tmpMenuIds = "", eMenu.Id, Me.tmpMenuIds & "," & eMenu.Id)
      If tv.Nodes("T" & eMenu.Id) Is Nothing Then
        If eMenu.Path = "" Then
          strTmp2 = ""
        Else
          ' The first and last characters of Path are stripped and the last segment names the
          ' parent class, e.g. ".3.8." gives "3.8" and sPath "8".
          strTmp2 = Mid$(eMenu.Path, 2, Len(eMenu.Path) - 2)
        End If

        If strTmp2 = "" Then
          sPath = ""
        Else
          eT1 = Split(strTmp2, ".")
          sPath = eT1(UBound(eT1))
        End If

        addTvTmpTable(eMenu.Id, eMenu.Name, sPath, eMenu.Menu, strTmp2, eMenu.MenuPath)
      End If
    Next

    ' Selecting the all-tables folder fires tv_AfterSelect, which fills the available grid with
    ' ShowTable("All").
    tv.SelectedNode = tv.Nodes("N" & NodeKind.NodAll)

  End Sub

  ''' <summary>
  ''' Parent is the temp root when superId is 0 or the parent's node is missing; an existing classId
  ''' is not added again.
  ''' </summary>
  Private Sub addTvTmpClass(ByVal classId As String, className As String, superClsId As String, superId As Integer)
    Dim eNode As String
    Dim eNode2 As String
    eNode2 = "N" & NodeKind.NodTmp
    If superId = 0 Then
      eNode = eNode2
    Else
      eNode = superClsId
      If tv.GetNode(eNode) Is Nothing Then
        eNode = eNode2
      End If
    End If

    If tv.GetNode(classId) Is Nothing Then
      tv.AddNode(classId, className, eNode, "folder", "", False, False, False, Nothing, -1)
    End If
  End Sub

  ''' <summary>
  ''' Places a temp table under "N0" when it has no class, under an existing class node, or under a
  ''' class chain first built from classIdPath.
  ''' </summary>
  Private Sub addTvTmpTable(ByVal sMenuId As String, sDisplayName As String, sClassText As String, menuName As String, classIdPath As String, menuPath As String)
    Dim eT1() As String
    Dim eT2() As String
    Dim sCurr As String
    Dim tmpIdText As String
    Dim i As Integer
    If sClassText = "" Then
      If tv.GetNode("N" & 0) Is Nothing Then
        tv.AddNode("N" & 0, DpiScaler.LocalizeText("45413"), "N" & NodeKind.NodTmp, "folder", "", False, False, False, Nothing, -1)
      End If
      tv.AddNode("T" & sMenuId, sDisplayName, "N" & 0, "tmp", "", False, False, False, Nothing, -1)
    Else
      tmpIdText = "T" & sClassText
      If tv.GetNode(tmpIdText) Is Nothing Then
        If classIdPath = "" Then
          tv.AddNode(tmpIdText, menuName, "N" & NodeKind.NodTmp, "folder", "", False, False, False, Nothing, -1)
          tv.AddNode("T" & sMenuId, sDisplayName, tmpIdText, "tmp", "", False, False, False, Nothing, -1)
        Else

          ' Ids from classIdPath pair by position with names from menuPath, e.g. "3.8" and
          ' "Sales,Orders" create T3 "Sales" under N5 and T8 "Orders" under T3; menuPath needs at
          ' least as many entries.
          eT1 = Split(classIdPath, ".")
          eT2 = Split(menuPath, ",")

          sCurr = "N" & NodeKind.NodTmp

          For i = 0 To UBound(eT1)
            If tv.GetNode("T" & eT1(i)) Is Nothing Then
              tv.AddNode("T" & eT1(i), eT2(i), sCurr, "folder", "", False, False, False, Nothing, -1)
            End If
            sCurr = "T" & eT1(i)
          Next

          ' sClassText is the last segment of classIdPath, so the loop above has just made sure
          ' tmpIdText exists.
          tv.AddNode("T" & sMenuId, sDisplayName, tmpIdText, "tmp", "", False, False, False, Nothing, -1)
        End If
      Else

        tv.AddNode("T" & sMenuId, sDisplayName, tmpIdText, "tmp", "", False, False, False, Nothing, -1)
      End If
    End If
  End Sub

  ''' <summary>
  ''' RealColumnIndex turns the displayed index into a JoinColumn value; a held editing control's
  ''' text is committed, and for field columns the control is also taken out of its Panel.
  ''' </summary>
  Private Sub grd_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellEndEdit
    Dim lCellIndex As Integer
    lCellIndex = grd.RealColumnIndex(e.ColumnIndex)

    If Not eEditingControl Is Nothing Then
      grd.Text(e.RowIndex, lCellIndex) = eEditingControl.Text
      If lCellIndex = JoinColumn.GrdColF1 Or lCellIndex = JoinColumn.GrdColF2 Then
        Dim pnl As Panel
        pnl = CType(eEditingControl.Parent, Panel)
        pnl.Controls.Remove(eEditingControl)
      End If
      eEditingControl = Nothing
    End If
  End Sub

  ''' <summary>
  ''' Captures a table cell's value before any change, for comparison in grd_SelectedIndexChanged.
  ''' </summary>
  Private Sub grd_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellClick
    If Me.grd.RowCount > 0 Then
      cmdDelJoin.Enabled = True
    Else
      cmdDelJoin.Enabled = False
    End If

    If grd.RealColumnIndex(e.ColumnIndex) = JoinColumn.GrdColT1 Or grd.RealColumnIndex(e.ColumnIndex) = JoinColumn.GrdColT2 Then
      variableName = grd.Text(e.RowIndex, grd.RealColumnIndex(e.ColumnIndex))
    End If
  End Sub

  ''' <summary>
  ''' Moves the current row between grids in either direction, copying all three columns so flag and
  ''' id survive the round trip; an empty source does nothing.
  ''' </summary>
  Private Sub AddTableToJoin(ByVal grdFrom As MyGrid, ByVal grdTo As MyGrid)
    If grdFrom.RowCount = 0 Then Exit Sub
    With grdTo
      .RowCount = .RowCount + 1
      .SetRow(.RowCount - 1, grdFrom.Text(grdFrom.CurrentRowIndex, TableColumn.DispName), grdFrom.Text(grdFrom.CurrentRowIndex, TableColumn.CaxFlag), grdFrom.Text(grdFrom.CurrentRowIndex, TableColumn.RealName))
    End With

    grdFrom.Rows.RemoveAt(grdFrom.CurrentRowIndex)
  End Sub

  ''' <summary>
  ''' Example: a node Name "N6_12" gives ClassKey "N6" and ClassPath "12"; a name without "_" is
  ''' used whole with an empty ClassPath.
  ''' </summary>
  Private Sub tv_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
    Dim pos As Integer
    pos = InStr(1, e.Node.Name, "_")
    If pos > 0 Then
      myCurrentNode.ClassKey = Mid$(e.Node.Name, 1, pos - 1)            '结点前缀"AN"
      myCurrentNode.ClassPath = Mid$(e.Node.Name, pos + 1)              '结点值
    Else
      myCurrentNode.ClassKey = Mid$(e.Node.Name, 1)
      myCurrentNode.ClassPath = ""
    End If

    Select Case myCurrentNode.ClassKey
      Case "N" & NodeKind.NodAll
        ShowTable("All")
      Case "N" & NodeKind.NodOuter
        ShowTable("Outer")
      Case "N" & NodeKind.SystemTables
        ShowTable("Sys")
      Case "N" & NodeKind.NodTmp
        ShowTable("Tmp")
      Case "N" & NodeKind.NodView
        ShowTable("View")
      Case "N" & NodeKind.Cax
        ShowTable("CAX")
      Case "N" & NodeKind.NodWebApi
        ShowTable("WebApi")
      ' Any key not matching a top folder, such as temp class or temp menu keys starting with "T",
      ' uses the "Other" list.
      Case Else
        ShowTable("Other")
    End Select
  End Sub

  ''' <summary>
  ''' Rebuilds the available grid for one category; every id already chosen, plus restrict_rtIds, is
  ''' skipped so a table cannot be listed twice.
  ''' </summary>
  Private Sub ShowTable(ByVal sFilter As String)
    grdNtables.RowCount = 0
    Dim eRowIndex As Integer
    Dim eRowIndex2 As Integer
    Dim eRowCount As Integer
    eRowCount = allDataTables.Count
    Dim otherClassIds As String
    Dim skipIDs As String = ""
    If grdYtables.RowCount > 0 Then
      For eRowIndex = 0 To grdYtables.RowCount - 1
        skipIDs = IIf(skipIDs = "", grdYtables.Text(eRowIndex, TableColumn.RealName), skipIDs & "," & grdYtables.Text(eRowIndex, TableColumn.RealName))
      Next
    End If
    If Not String.IsNullOrEmpty(restrict_rtIds) Then
      skipIDs = IIf(skipIDs = "", restrict_rtIds, skipIDs & "," & restrict_rtIds)
    End If

    With allDataTables
      Select Case sFilter
        Case "All"
          For eRowIndex = 0 To eRowCount - 1
            ' Only created tables or views are listed; the outDataTables entries are added too
            ' when viewDtId is nonzero.
            If Not .Item(eRowIndex).Created AndAlso Not .Item(eRowIndex).IsView Then
              Continue For
            End If
            addTableToTableGrid(skipIDs, .Item(eRowIndex).Name, .Item(eRowIndex).Id)
          Next
          If viewDtId <> 0 Then
            addCaxTableToTableGrid(skipIDs)
          End If

        Case "Outer"
          For eRowIndex = 0 To eRowCount - 1
            ' External tables are those with a non-empty FdsName that are not views.
            If .Item(eRowIndex).FdsName <> "" And Not .Item(eRowIndex).IsView Then
              addTableToTableGrid(skipIDs, .Item(eRowIndex).Name, .Item(eRowIndex).Id)
            End If
          Next

        Case "Sys"

          For eRowIndex = 0 To eRowCount - 1
            If .Item(eRowIndex).BuiltIn Then
              addTableToTableGrid(skipIDs, .Item(eRowIndex).Name, .Item(eRowIndex).Id)
            End If
          Next
        Case "View"
          For eRowIndex = 0 To eRowCount - 1
            Dim isOk As Boolean = .Item(eRowIndex).IsView
            Dim isClassType As Boolean
            ' With a class selected, a view qualifies only if its ViewClassPath contains ".path.";
            ' e.g. "12" matches ".3.12." but not ".112.".
            If myCurrentNode.ClassPath <> "" AndAlso Not .Item(eRowIndex).ViewClassPath.Contains("." & myCurrentNode.ClassPath & ".") Then
              isClassType = False
            Else
              isClassType = True
            End If
            If isOk And isClassType Then
              addTableToTableGrid(skipIDs, .Item(eRowIndex).Name, .Item(eRowIndex).Id)
            End If
          Next

        Case "Tmp"
          For eRowIndex2 = 0 To eRowCount - 1
            ' Lists tables whose MapByRtIds shares at least one id with any temp menu collected in
            ' InitTvMenu.
            If PubFunc.SetsHasIntersection(tmpMenuIds, .Item(eRowIndex2).MapByRtIds, ",") Then
              If Not .Item(eRowIndex2).Created AndAlso Not .Item(eRowIndex2).IsView Then
                Continue For
              End If
              addTableToTableGrid(skipIDs, .Item(eRowIndex2).Name, .Item(eRowIndex2).Id)
            End If
          Next
        Case "Other"
          ' For a leaf, the node Name minus its first character is matched as a whole item, e.g.
          ' "T42" against MapByRtIds "7,42" via ",7,42," containing ",42,".
          If tv.CurrentNode.Nodes.Count = 0 Then
            For eRowIndex = 0 To eRowCount - 1
              If InStr(("," & .Item(eRowIndex).MapByRtIds & ","), ("," & Mid$(tv.CurrentNode.Name, 2) & ",")) > 0 Then
                If Not .Item(eRowIndex).Created AndAlso Not .Item(eRowIndex).IsView Then
                  Continue For
                End If
                addTableToTableGrid(skipIDs, .Item(eRowIndex).Name, .Item(eRowIndex).Id)
              End If
            Next
          Else
            ' For a folder, all menu ids under that class are gathered and any overlap with
            ' MapByRtIds qualifies the table.
            otherClassIds = getAllChildrenClassByRootClassId()
            For eRowIndex = 0 To eRowCount - 1
              If PubFunc.SetsHasIntersection(otherClassIds, .Item(eRowIndex).MapByRtIds, ",") Then
                If Not .Item(eRowIndex).Created AndAlso Not .Item(eRowIndex).IsView Then
                  Continue For
                End If
                addTableToTableGrid(skipIDs, .Item(eRowIndex).Name, .Item(eRowIndex).Id)
              End If
            Next
          End If

        Case "CAX"
          addCaxTableToTableGrid(skipIDs)

        Case "WebApi"
          For eRowIndex = 0 To eRowCount - 1
            If .Item(eRowIndex).IsWebApi Then
              ' Same class-path rule as views, applied to WebApiClassPath.
              If myCurrentNode.ClassPath = "" OrElse .Item(eRowIndex).WebApiClassPath.Contains("." & myCurrentNode.ClassPath & ".") Then
                addTableToTableGrid(skipIDs, .Item(eRowIndex).Name, .Item(eRowIndex).Id)
              End If
            End If
          Next
      End Select
    End With
    grdNtables.AutoResizeColumns()
    grdNtables.Refresh()
  End Sub


  ''' <summary>
  ''' Returns ids of menus whose Path equals the selected node's id or contains it as ".id."
  ''' segment, e.g. node "T8" matches ".3.8."; the "N0" folder instead collects menus with an empty
  ''' Path.
  ''' </summary>
  Private Function getAllChildrenClassByRootClassId() As String
    Dim result As String = ""
    Dim iMenu As CESType_ESMenuItem
    For i As Integer = 0 To sys_Menus.Count - 1
      iMenu = sys_Menus.Item(i)
      If Mid$(tv.CurrentNode.Name, 2) = iMenu.Path Or InStr(1, iMenu.Path, "." & Mid$(tv.CurrentNode.Name, 2) & ".") > 0 Then
        result = IIf(result = "", iMenu.Id, result & "," & iMenu.Id)
      ElseIf tv.CurrentNode.Name = "N" & 0 AndAlso iMenu.Path = "" Then
        result = IIf(result = "", iMenu.Id, result & "," & iMenu.Id)
      End If
    Next i
    Return result
  End Function

  Private Sub grdNtables_DoubleClick(sender As Object, e As EventArgs) Handles grdNtables.DoubleClick
    AddTableToJoin(grdNtables, grdYtables)
    SetGridFieldDropDown()
  End Sub

  Private Sub grdYtables_DoubleClick(sender As Object, e As EventArgs) Handles grdYtables.DoubleClick
    RemoveTableFromView()
    AddTableToJoin(Me.grdYtables, Me.grdNtables)
    SetGridFieldDropDown()
  End Sub

  ''' <summary>
  ''' dsType is 0 when the name is found in allDataTables and 1 otherwise, even if neither
  ''' collection has it; Fields are loaded on first use and kept on the object.
  ''' </summary>
  Private Function GetTable(ByVal tableName As String, ByRef dsType As Integer) As ESDBTable
    Dim result As ESDBTable = Nothing
    dsType = 0
    Dim ds As ESDBTable
    ds = allDataTables.Item(tableName)
    If ds Is Nothing Then
      ds = outDataTables.Item(tableName)
      dsType = 1
    Else
      If ds.Fields.Count = 0 Then
        ds.Fields = TemplateService.ESFields(ds.Id)
      End If
    End If
    result = ds
    ds = Nothing
    Return result
  End Function

  ''' <summary>
  ''' External entries use flag 1 and RealName as id, matching what SetGridDTs reads back through
  ''' viewIds.
  ''' </summary>
  Private Sub addCaxTableToTableGrid(ByVal skipIDs As String)
    For i As Integer = 0 To outDataTables.Count - 1
      addTableToTableGrid(skipIDs, outDataTables.Item(i).Name, outDataTables.Item(i).RealName, 1)
    Next
  End Sub

  ''' <summary>
  ''' Wrapping both in commas makes the test whole-item, e.g. skip "11,12" does not hide id "1".
  ''' </summary>
  Private Sub addTableToTableGrid(ByVal skipIDs As String, sName As String, sId As String, Optional cd As Integer = NodeKind.NodOtherUnderTmp)
    If InStr("," & skipIDs & ",", "," & sId & ",") = 0 Then
      grdNtables.RowCount = grdNtables.RowCount + 1
      grdNtables.SetRow(grdNtables.RowCount - 1, sName, cd, sId)
    End If
  End Sub


  ''' <summary>
  ''' Updates the hidden type, then clears that side's field only when the new table differs from
  ''' the one recorded at click, since the old field may not exist there.
  ''' </summary>
  Private Sub grd_SelectedIndexChanged(rowS As Integer, colIndex As Integer, value As Object, sText As String) Handles grd.SelectedIndexChanged
    SetJoinTableType(rowS, colIndex, sText)
    If colIndex = JoinColumn.GrdColT1 And Not grd.Text(rowS, JoinColumn.GrdColT1) = variableName Then
      grd.Text(rowS, JoinColumn.GrdColF1) = ""
      grd.Update()
    ElseIf colIndex = JoinColumn.GrdColT2 And Not grd.Text(rowS, JoinColumn.GrdColT2) = variableName Then
      grd.Text(rowS, JoinColumn.GrdColF2) = ""
      grd.Update()
    End If
  End Sub

  ''' <summary>
  ''' Only table columns carry a type; an empty name leaves the stored type as it was.
  ''' </summary>
  Private Sub SetJoinTableType(ByVal rowIndex As Integer, colIndex As Integer, sText As String)
    If colIndex = JoinColumn.GrdColT1 _
       Or colIndex = JoinColumn.GrdColT2 _
       Then
      Dim tableType As Integer = 0
      If sText <> "" Then
        GetTable(sText, tableType)
        grd.Text(rowIndex, IIf(colIndex = JoinColumn.GrdColT1, JoinColumn.GrdColT1Type, JoinColumn.GrdColT2Type)) = tableType
      End If
    End If
  End Sub

  ''' <summary>
  ''' Errors from loading view classes are reported and swallowed, so the rest of InitTvMenu still
  ''' runs.
  ''' </summary>
  Private Sub initAndLoadClassMenus()
    Dim xmlClasses As ESViewClass
    Try
      xmlClasses = New ESViewClass
      xmlClasses = TemplateService.GetViewClass()
      For i As Integer = 0 To xmlClasses.Count - 1
        With xmlClasses.Item(i)
          appendClassMenu(.Id, .Name, .SuperId)
        End With
      Next
    Catch exp As Exception
      ErrorControl.EchoError(exp, -1, "", 0)
    End Try
  End Sub

  Private Sub appendClassMenu(ByVal ClassId As Integer, ClassName As String, ByVal ParentId As Integer)
    ' 6 equals NodeKind.NodView; a ParentId of 0 attaches the class to the key built from 6 alone.
    Dim sNodeKey As String = TvNodeKey.GetKey(6, ClassId)
    Dim ParentKey As String
    If ParentId = 0 Then
      ParentKey = TvNodeKey.GetKey(6)
    Else
      ParentKey = TvNodeKey.GetKey(6, ParentId)
    End If

    tv.AddNode(sNodeKey, ClassName, ParentKey, DesignKey.GetNodeKind(19), "", False, False, False, Nothing, -1)

  End Sub

  Private Sub initAndLoadWebApiMenus()
    Dim xmlClasses As ESWebApiClass
    Try
      xmlClasses = New ESWebApiClass
      xmlClasses = TemplateService.GetWebApiClass()
      For i As Integer = 0 To xmlClasses.Count - 1
        With xmlClasses.Item(i)
          appendWebApiMenu(.Id, .Name, .SuperId)
        End With
      Next
    Catch exp As Exception
      ErrorControl.EchoError(exp, -1, "", 0)
    End Try
  End Sub

  Private Sub appendWebApiMenu(ByVal ClassId As Integer, ClassName As String, ByVal ParentId As Integer)
    ' 8 equals NodeKind.NodWebApi; parents are keyed the same way as in appendClassMenu.
    Dim sNodeKey As String = TvNodeKey.GetKey(8, ClassId)
    Dim ParentKey As String
    If ParentId = 0 Then
      ParentKey = TvNodeKey.GetKey(8)
    Else
      ParentKey = TvNodeKey.GetKey(8, ParentId)
    End If

    tv.AddNode(sNodeKey, ClassName, ParentKey, DesignKey.GetNodeKind(31), "", False, False, False, Nothing, -1)
  End Sub

  Private Sub frmDgn_TRule_Table_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
    ' Saves the form settings that the Load handler restores with LoadFormSettingsXml.
    SettingXmlHelper.SaveFormSettingsXml(Me, "", 0)
  End Sub

  ''' <summary>
  ''' Offers the field names of the table on the clicked side; nothing opens when that side is empty
  ''' or the name is in neither collection.
  ''' </summary>
  Private Sub grd_PopUp(ByVal sender As Object, ByVal e As BtnPopupEventArgs) Handles grd.popup
    Dim frmPopUp As frmPub_SearchGrid
    Dim tempTable As DataTable = New DataTable

    Dim eField As ESDBFields
    Dim eRow As DataRow
    Dim eRowIndex As Integer
    Dim eDT As ESDBTable
    Dim tName As String = ""

    tempTable.Columns.Add(DpiScaler.LocalizeText("R27510", "字段名"))
    If e.ColumnIndex = JoinColumn.GrdColF1 Then
      tName = grd.Text(e.RowIndex, JoinColumn.GrdColT1)
    Else
      tName = grd.Text(e.RowIndex, JoinColumn.GrdColT2)
    End If

    If String.IsNullOrEmpty(tName) Then
      Exit Sub
    End If

    eDT = allDataTables.Item(tName)

    If eDT Is Nothing Then
      eDT = outDataTables.Item(tName)
    End If
    If eDT Is Nothing Then
      Exit Sub
    End If

    ' Reads Fields as held on the object; GetTable fills them when the table was chosen in a T1/T2
    ' cell or loaded from XML.
    eField = eDT.Fields
    For eRowIndex = 0 To eField.Count - 1
      eRow = tempTable.NewRow
      eRow(0) = eField(eRowIndex).Name
      tempTable.Rows.Add(eRow)
    Next

    frmPopUp = New frmPub_SearchGrid
    AddHandler frmPopUp.OkHandler, AddressOf Popup_OkClick

    frmPopUp.ShowAndReturn(tempTable, "", False)

  End Sub

  ''' <summary>
  ''' Writes column 1 of the popup's current row into grd's current cell, which is the field cell
  ''' that opened the popup as long as focus has not moved.
  ''' </summary>
  Private Sub Popup_OkClick(ByVal gridCurrent As MyGrid)
    Dim eTbName As String
    eTbName = gridCurrent.Text(gridCurrent.CurrentRowIndex, 1)

    Dim eRow As Integer

    Dim eCol As Integer
    eRow = grd.CurrentCell.RowIndex

    eCol = grd.RealColumnIndex(grd.CurrentCell.ColumnIndex)
    grd.Text(eRow, eCol) = eTbName

  End Sub

  ''' <summary>
  ''' Empties the cell whose popup clear was requested.
  ''' </summary>
  Private Sub grd_popClear(row As Integer, colIndex As Integer) Handles grd.popClear
    grd.Text(row, colIndex) = ""
  End Sub

End Class
