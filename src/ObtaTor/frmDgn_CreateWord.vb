' Builds a Word or PDF file from a stored template. When the form loads, it reads the template's
' query rules, table definitions and database field definitions. If the rules need no user input
' and no field uses a tree-type standard, it asks for a folder, saves at once and closes.
' Otherwise it fills the grid with the parameters the rules need and with the standard-coded
' fields, and overlays a calendar, combo box or popup-button editor on the value cell according to
' each row. Saving gathers data from rule query results, the grid rows and the current user's
' details into one nested dictionary, then hands it to XmlWord.FillDataToWord. Option Compare Text
' makes every string comparison below case-insensitive.
Option Compare Text
#Region "Imports"
Imports ControlLibrary
Imports CLDBCommon
#End Region

Namespace ObtaTor
''' <summary>
''' 通过用户填入参数与 模板生成 Word 文件
''' </summary>
''' <remarks></remarks>
Public Class frmDgn_CreateWord

#Region "Declare"
    ''' <summary>
    ''' Column positions in the grid, in the same order as the AddCol calls in getRt, so changing
    ''' one means changing the other. A row with a nonzero ParamId is a template parameter whose
    ''' value is passed to the query rules. A row with ParamId 0 is a database field with a
    ''' standard, and its FldId holds the field id.
    ''' </summary>
    Private Enum GridColumn
        ParamName = 1
        ParamTypeName = 2
        ParamVal = 3
        ParamDesc = 4
        ParamType = 5
        ParamId = 6
        ParamNo = 7
        StdId = 8
        StdType = 9
        StdName = 10
        TableName = 11
        MultiLine = 12
        ListFill = 13
        FldId = 14
    End Enum

    ''' <summary>
    ''' Template id given to ShowAndReturn; every repository lookup during load is filtered by it.
    ''' </summary>
    Private _rtId As String
    Private _rt As ESTmpWord
    Private _rtRpo As ESTmpWordRepo = New ESTmpWordRepo
    ''' <summary>
    ''' Folder where the file is saved. An empty value means no folder was chosen. After browsing,
    ''' it ends with a directory separator so a file name can be appended directly.
    ''' </summary>
    Private _SaveDirPath As String = ""
    Private _rtTables As ESRtTablesWord
    Private _cRuleQrys As cRuleQrys
    Private _cRuleQryRepo As cRuleQryRepo = New cRuleQryRepo
    ''' <summary>
    ''' Parameter values passed in by the caller, keyed by parameter name. It may be Nothing.
    ''' getInputVal prefills the grid from it, chkParam decides from it whether input is needed, and
    ''' getInVar uses it when the grid has no rows.
    ''' </summary>
    Private _wordParam As Dictionary(Of String, Object) = Nothing
    ''' <summary>
    ''' Separators given to the rule agent for the input-variable string. getInVar writes the same
    ''' two strings as literals, so both places must be kept the same.
    ''' </summary>
    Private Const inName As String = "@#$#@"
    Private Const inVal As String = "+*#*+"
    Private _dbTable As ESDBTablesWord
    ''' <summary>
    ''' Time-format domains looked up by name in getDateFmt when a field is a time value.
    ''' </summary>
    Private _timeFmts As ESDataDomains
#End Region

#Region "Initialize"
    ''' <summary>
    ''' The id and the caller's values must be stored before ShowDialog because the Load handler
    ''' reads them. The dialog can end inside Load without any user action, with OK after a direct
    ''' save or Cancel otherwise, and that result is what this returns.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal rtId As String, _
               Optional ByVal wordParam As Dictionary(Of String, Object) = Nothing) As DialogResult
        _rtId = rtId
        _wordParam = wordParam
        ShowAndReturn = ShowDialog()


    End Function

    ''' <summary>
    ''' 用于确定有效参数名称
    ''' </summary>
    ''' <remarks></remarks>
    Dim _validParamName As String

    ''' <summary>
    ''' The order of the steps matters. The rules must be loaded before validParam reads their input
    ''' variables. The template tables and database tables must be loaded before getRt, because
    ''' getRt may save straight away and because chkHasStds and initGrd_Stidval iterate _dbTable.
    ''' Any error raised here, including a missing template, goes to the handler at L0.
    ''' </summary>
    Private Sub frmDgn_CreateWord_Load(ByVal sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo L0
        _rtRpo.Connect(SessionContext.ConnState, "", "")
        Dim flt As New CESType_FilterRule
        flt.rtIds = _rtId
        flt.SuperRuleType = 1
        _cRuleQryRepo.Connect(SessionContext.ConnState, "", "")
        _cRuleQrys = _cRuleQryRepo.GetAll(flt)

        _timeFmts = DeptQuery.GetTimeFormats()

        ' Fills _validParamName, which getRt and initGrd_Param_Val use to decide which parameters
        ' need input.
        validParam()
        getTables()
        getDBTables()
        getRt()

        ' A "new Word file" operation is logged on every load that gets past getRt, whether or not
        ' a file is produced later.
        Dim rtLogTmp As ESLogItem = New ESLogItem(DpiScaler.LocalizeText("R61013", "新建Word文件"), DpiScaler.LocalizeText("R1714", "使用模板") & ":" & _rt.RtName & "," & DpiScaler.LocalizeText("R61013", "新建Word文件"), CESEnum_AppNo.WordApp, CESEnum_LogType.Operation, "")
        rtLogTmp.RtId = _rt.RtId
        rtLogTmp.RtName = _rt.RtName

        Dim eslog As New ESLogRepo

        eslog.Connect(SessionContext.ConnState, "", "")
        eslog.Add(rtLogTmp, Nothing)
        Exit Sub
L0:     ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Loads the template, then either saves straight away or builds the input grid. Err.Raise on a
    ''' missing template is caught by the Load handler.
    ''' </summary>
    Private Sub getRt()
        _rt = _rtRpo.GetOne(_rtId, CESEnum_KeyName.esById, True, "", False, True)
        If _rt Is Nothing Then
            Err.Raise(-1, , DpiScaler.LocalizeText("R61004", "模板不存在。"))
            Exit Sub
        End If
        ' The last folder used is only a starting point for the folder browser; getDefaultPath
        ' replaces it.
        _SaveDirPath = SettingXmlHelper.GetDftPath(CESEnum_pathType.CreateWordPath)
        ' Input is needed only when the template has parameters, some rule takes input variables
        ' and chkParam finds one of them without a caller value, or when any database field uses a
        ' tree standard. Example: valid names "A,B" with caller values {A:1} shows the grid. With
        ' {A:1,B:2} and no tree-standard fields, the file is saved directly.
        If Not (_rt.Params.Count > 0 AndAlso Not _validParamName = "" AndAlso chkParam()) AndAlso Not chkHasStds() Then
            '无需录入，直接选择目录并生成
            getDefaultPath()
            If Not _SaveDirPath = "" Then
                Try
                    ' No grid rows are added on this path, so getInVar takes the rule inputs from
                    ' the caller's dictionary.
                    saveFile()
                    ' The result is OK once the file is saved; a failure in saveFile is reported
                    ' and gives Cancel.
                    DialogResult = Windows.Forms.DialogResult.OK
                Catch ex As Exception
                    ErrorControl.EchoError(ex, -1, "", 0)
                    DialogResult = Windows.Forms.DialogResult.Cancel
                End Try
            Else
                DialogResult = Windows.Forms.DialogResult.Cancel
            End If
            ' Closing inside Load ends ShowDialog with the DialogResult set just above.
            Close()
            Exit Sub
        End If

        ' Only the value column uses a TextBox edit style. Columns of width 0 are hidden and carry
        ' the row's metadata for the editors and for saving.
        With Grid
            '"名称","参数类型","取值","说明","参数类型","参数标识","参数编号","标准ID","标准类型","标准名称","表单名称","是否多行 ","列表值填充范围", "字段ID"
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R61011", "名称"), 80, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ParamTypeName", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R61012", "取值"), 100, MyGrid.CESEnum_GridColEditStyle.TextBox, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R60910", "说明"), 190, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ParamType", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ParamId", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ParamNo", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("StdId", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("StdType", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("StdName", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TableName", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("MultiLine", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ListFill", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("FldId", 0, MyGrid.CESEnum_GridColEditStyle.None, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
        End With

        ' Parameter rows are added and sorted first. initGrd_Stidval then appends the
        ' standard-field rows after them, so those rows stay at the end.
        initGrd_Param_Val()
        initGrd_Stidval()
    End Sub

    ''' <summary>
    ''' 初始化打印的数据
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initGrd_Param_Val()
        ' Adds one row for each template parameter that some rule reads as an input variable,
        ' prefilled from the caller's values.
        If _rt.Params.Count <= 0 Then Exit Sub
        Dim c As Integer = _rt.Params.Count
        Dim tmp As ESWordParam
        Dim tmp_Val As Object
        Dim tmp_typeName As String = ""
        Dim tmpInt As Integer

        With Grid
            .RowCount = 0
            For tmpInt = 0 To c - 1
                tmp = _rt.Param(tmpInt)
                ' Parameters that no rule asks for are left out, so the user sees only values that
                ' affect the queries.
                If Not PubFunc.ItemExists(tmp.ParamName, _validParamName, ",") Then Continue For
                .RowCount += 1
                Select Case tmp.ParamType
                    Case CESEnum_ParamType.Date
                        tmp_typeName = DpiScaler.LocalizeText("R21665", "日期")
                    Case CESEnum_ParamType.Number
                        tmp_typeName = DpiScaler.LocalizeText("R21664", "数字")
                    Case CESEnum_ParamType.String
                        tmp_typeName = DpiScaler.LocalizeText("R21663", "文字")
                End Select
                ' Gives Nothing when the caller passed no value for this name, which leaves the
                ' cell empty.
                tmp_Val = getInputVal(tmp.ParamName)
                ' Standard data is kept only when both the id and the name are present. Otherwise
                ' StdType is written as 0, and the editing handlers treat the row as plain text or
                ' a date.
                If tmp.StdId <> 0 AndAlso Not String.IsNullOrEmpty(tmp.StdName) Then
                    .SetRow(.RowCount - 1, tmp.ParamName, tmp_typeName, tmp_Val, tmp.ParamDesc, tmp.ParamType, tmp.ParamId, tmp.ParamNo, tmp.StdId, CInt(tmp.StdType), tmp.StdName, "", tmp.MultiLine, tmp.ListFill, 0)
                Else
                    .SetRow(.RowCount - 1, tmp.ParamName, tmp_typeName, tmp_Val, tmp.ParamDesc, tmp.ParamType, tmp.ParamId, tmp.ParamNo, 0, 0, "", "", tmp.MultiLine, tmp.ListFill, 0)
                End If
            Next
            '根据参数履历排序排序一下改为参数录入顺序
            .Sort("ParamNo", SortOrder.Ascending)
        End With
    End Sub

    ''' <summary>
    ''' 获取模板表
    ''' </summary>
    ''' <remarks></remarks>
    Sub getTables()
        ' Loads the template's table and field definitions, which saving uses to map field names
        ' and ids to table ids, styles and formats.
        Dim _rtTableRepo As ESRtTableWordRepo = New ESRtTableWordRepo
        Try
            _rtTableRepo.Connect(SessionContext.ConnState, "", "")
            _rtTables = _rtTableRepo.GetRtTablesOnRt(_rtId)

        Catch ex As Exception
            ' The error is shown and not rethrown, so loading goes on with _rtTables left unset.
            ErrorControl.EchoError(_rtTableRepo.ErrNumber, _rtTableRepo.ErrDescription, "", True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the database tables and fields linked to this template. chkHasStds, initGrd_Stidval
    ''' and getBusColVal read them.
    ''' </summary>
    Private Sub getDBTables()
        Dim dbTabRepo As New ESDBTableWordRepo
        dbTabRepo.Connect(SessionContext.ConnState, "", "")
        Dim fltDbTab As New CESType_FilterTable
        fltDbTab.rtId = _rtId
        _dbTable = dbTabRepo.GetAll(fltDbTab, True, False, False)
    End Sub

    ''' <summary>
    ''' Returns True as soon as any field in any linked table uses a CodeTree, FreeTree or
    ''' CpxCodeTree standard, the same test initGrd_Stidval uses to add rows.
    ''' </summary>
    Private Function chkHasStds() As Boolean
        Dim _dbField As ESDBFieldWord
        For Each dbCol As ESDBTableWord In _dbTable
            For Each _dbField In dbCol.Fields
                If _dbField.StdType = CESEnum_StdType.CodeTree OrElse _dbField.StdType = CESEnum_StdType.FreeTree OrElse _dbField.StdType = CESEnum_StdType.CpxCodeTree Then
                    Return True
                End If
            Next
        Next
        Return False
    End Function

    ''' <summary>
    ''' 数据库字段的标准类型有标准  且变更时
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub initGrd_Stidval()
        ' Appends rows in two passes. The first adds each tree-standard field and records its id.
        ' For CpxCodeTree fields it also collects the target field ids named in ListFill. The
        ' second adds those target fields that do not already have a row, so the popup can write
        ' into them.
        Dim strArr1() As String, strArr2() As String
        Dim tmpListFill As String = ""
        Dim rtDbFd As String = ""
        ' New rows start after the parameter rows already in the grid.
        Dim rowIdx As Integer = Grid.RowCount
        For Each dbCol As ESDBTableWord In _dbTable
            For Each _dbField In dbCol.Fields
                If _dbField.StdType = CESEnum_StdType.CodeTree OrElse _dbField.StdType = CESEnum_StdType.FreeTree OrElse _dbField.StdType = CESEnum_StdType.CpxCodeTree Then
                    Grid.RowCount += 1
                    With Grid
                        .SetRow(rowIdx, _dbField.Name, "", "", "", 0, 0, 0, _dbField.StdId, CInt(_dbField.StdType), _dbField.StdName, dbCol.Name, False, _dbField.ListFill, _dbField.Id)
                        PubFunc.AppItemToList(CStr(_dbField.Id), rtDbFd, ",", False)
                        ' ListFill is a comma list of "name->fieldId" pairs. For example,
                        ' "a->12,b->15" collects 12 and 15. Every item must contain "->",
                        ' otherwise reading the part after it throws.
                        If _dbField.StdType = CESEnum_StdType.CpxCodeTree AndAlso Not String.IsNullOrEmpty(_dbField.ListFill) Then
                            strArr1 = Split(_dbField.ListFill, ",")
                            For j As Integer = 0 To UBound(strArr1)
                                strArr2 = Split(strArr1(j), "->")
                                PubFunc.AppItemToList(CType(strArr2(1), Integer), tmpListFill, ",", False)
                            Next
                        End If
                        rowIdx = rowIdx + 1
                    End With
                End If
            Next
        Next
        ' Only the fields that a complex selection fills are added here. Fields already added in
        ' the first pass are skipped through rtDbFd, so no field gets two rows.
        If tmpListFill.Length > 0 Then
            For Each dbCol As ESDBTableWord In _dbTable
                For Each _dbField In dbCol.Fields
                    If Not PubFunc.ItemExists(CStr(_dbField.Id), rtDbFd, ",") AndAlso PubFunc.ItemExists(CStr(_dbField.Id), tmpListFill, ",") Then
                        Grid.RowCount += 1
                        With Grid
                            .SetRow(rowIdx, _dbField.Name, "", "", "", 0, 0, 0, _dbField.StdId, CInt(_dbField.StdType), _dbField.StdName, dbCol.Name, False, _dbField.ListFill, _dbField.Id)
                            rowIdx = rowIdx + 1
                        End With
                    End If
                Next
            Next
        End If
    End Sub
#End Region

#Region "control event"
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    ''' <summary>
    ''' Checks only the parameter rows, so standard-field rows may be left empty. It stops at the
    ''' first empty value or type mismatch, shows a message, and returns False.
    ''' </summary>
    Private Function chkParamNoVal() As Boolean
        Dim rowCount As Integer = Grid.RowCount - 1
        Dim rowIdx As Integer
        Dim paramVal As String
        Dim paramType As String
        For rowIdx = 0 To rowCount
            ' The cell text is converted to a number for this test. Standard-field rows carry
            ' ParamId 0 and are skipped.
            If Grid.Text(rowIdx, GridColumn.ParamId) = 0 Then Continue For
            paramVal = Grid.Text(rowIdx, GridColumn.ParamVal)
            If paramVal = "" Then
                Grid.SelectedRow(rowIdx)
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("R61007", "请为参数设置内容。"), "", True, 0)
                Return False
            End If
            paramType = Grid.Text(rowIdx, GridColumn.ParamType)

            '日期型
            If paramType = CStr(CESEnum_ParamType.Date) Then
                If Not IsDate(paramVal) Then
                    ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R61008", "参数@ 数据类型不匹配，期待 @"), Grid.Text(rowIdx, GridColumn.ParamName), DpiScaler.LocalizeText("R21665", "日期") & ":yyyy/MM/dd"), "", True, 0)
                    Return False
                End If
            ElseIf paramType = CStr(CESEnum_ParamType.Number) Then
                If Not IsNumeric(paramVal) Then
                    ErrorControl.EchoError(-1, ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R61008", "参数@ 数据类型不匹配，期待 @"), Grid.Text(rowIdx, GridColumn.ParamName), DpiScaler.LocalizeText("R21664", "数字")), "", True, 0)
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Validation comes first, then the folder browser. If the browser is cancelled or saveFile
    ''' throws, the dialog stays open and the user can try again.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If Not chkParamNoVal() Then Exit Sub
        ' Sets _SaveDirPath, and sets it to an empty string when the user cancels.
        getDefaultPath()
        Try
            '选择好导出目录，获得目录后保存
            If _SaveDirPath = "" Then Exit Sub
            saveFile()
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try

    End Sub
#End Region

#Region "grid event"

    ''' <summary>
    ''' Makes the value cell read-only for multi-line parameters. ShowviewWnd checks this flag and
    ''' then does not overlay its popup editor.
    ''' </summary>
    Private Sub grd_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellClick
        On Error GoTo L0
        Dim rowIdx As Integer = Grid.CurrentCell.RowIndex
        Dim colIdx As Integer = Grid.RealColumnIndex(Grid.CurrentCell.ColumnIndex)
        If rowIdx < 0 Then Exit Sub
        If Grid.RowCount = 0 Then Exit Sub

        ' MultiLine holds a Boolean, so its text is compared with "True", and this comparison
        ' ignores case.
        If colIdx = GridColumn.ParamVal AndAlso Grid.Text(rowIdx, GridColumn.MultiLine) = "True" Then
            Grid.CurrentCell.ReadOnly = True
            Dim val As String = Grid.Text(rowIdx, colIdx)
        End If
        Exit Sub
L0:     ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' 参数取值时设置编辑样式
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub grd_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles Grid.EditingControlShowing
        ' Picks the overlay editor for the value cell from the row's standard type. CodeTree gets
        ' a combo box, and CpxCodeTree or FreeTree gets a popup button. Other rows get a calendar
        ' only when their type name is the localized date text, which initGrd_Param_Val wrote.
        ' Everything else keeps the plain text box.
        On Error GoTo L0
        Dim rowIdx As Integer = Grid.CurrentCell.RowIndex
        Dim colIdx As Integer = Grid.RealColumnIndex(Grid.CurrentCell.ColumnIndex)
        If rowIdx < 0 Then Exit Sub
        If Grid.RowCount = 0 Then Exit Sub
        If colIdx = GridColumn.ParamVal Then
            '与标准有关
            Dim tpStdtype As CESEnum_StdType = Grid.Text(rowIdx, GridColumn.StdType)

            Select Case tpStdtype
                Case CESEnum_StdType.CodeTree
                    showCboWnd(sender, e)
                Case CESEnum_StdType.CpxCodeTree, CESEnum_StdType.FreeTree
                    ShowviewWnd(sender, e)
                Case Else
                    '日期型参数
                    If Grid.Text(rowIdx, GridColumn.ParamTypeName) = DpiScaler.LocalizeText("R21665", "日期") Then
                        showDatePanel(sender, e)
                    End If
            End Select
        End If
        Exit Sub
L0:     ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)

    End Sub

    ''' <summary>
    ''' Counterpart of grd_EditingControlShowing. It picks the same branch by standard type, so the
    ''' overlay that was shown writes its value back to the cell and is removed.
    ''' </summary>
    Private Sub grd_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellEndEdit
        If Grid.CurrentCell Is Nothing Then Exit Sub
        Dim rowIdx As Integer = Grid.CurrentCell.RowIndex
        Dim tpStdtype As CESEnum_StdType = Grid.Text(rowIdx, GridColumn.StdType)
        Select Case tpStdtype
            Case CESEnum_StdType.CodeTree
                grdContent_ComboBoxSelectionChangeCommitted(sender, e)
            Case CESEnum_StdType.CpxCodeTree, CESEnum_StdType.FreeTree
                _grdStdValuestr_ViewClosed()
            Case Else
                If Grid.Text(rowIdx, GridColumn.ParamTypeName) = DpiScaler.LocalizeText("R21665", "日期") Then
                    HideCalendarPanel()
                Else
                    ' Plain rows have no overlay, so the value is only copied to the form's
                    ' DataTextBox.
                    DataTextBox.Text = Grid.Text(rowIdx, GridColumn.ParamVal)
                End If
        End Select
    End Sub

#Region "日期式编辑器"

    Private _grdCalendarEditor As DataGridViewCalendarEditingControl

    ''' <summary>
    ''' Overlays a calendar editor. The host panel is cleared, the calendar is added and brought to
    ''' the front, and the original text box is added back behind it. The current cell text, when
    ''' there is any, is used as the starting date.
    ''' </summary>
    Private Sub showDatePanel(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        Try
            Dim realColIdx As Integer = Grid.RealColumnIndex(Grid.CurrentCell.ColumnIndex)
            Dim grdContent As TextBox = DirectCast(e.Control, TextBox)
            Dim paramValPanel As Panel = grdContent.Parent

            paramValPanel.Controls.Clear()
            paramValPanel.Dock = DockStyle.Fill

            _grdCalendarEditor = New DataGridViewCalendarEditingControl
            paramValPanel.Controls.Add(_grdCalendarEditor)

            _grdCalendarEditor.EditingControlDataGridView = sender
            ' An empty cell leaves the calendar at its own default value.
            If Grid.Text(Grid.CurrentRowIndex, realColIdx) <> "" Then
                _grdCalendarEditor.EditingControlFormattedValue = Grid.Text(Grid.CurrentRowIndex, realColIdx)
            End If
            _grdCalendarEditor.Dock = DockStyle.Fill
            _grdCalendarEditor.BringToFront()

            paramValPanel.Controls.Add(grdContent)
            grdContent.Dock = DockStyle.Fill
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Copies the calendar's formatted text into the current cell and removes the calendar.
    ''' Clearing the field makes a second call do nothing.
    ''' </summary>
    Private Sub HideCalendarPanel()
        Try
            If Not _grdCalendarEditor Is Nothing Then
                Dim realColIdx As Integer = Grid.RealColumnIndex(Grid.CurrentCell.ColumnIndex)
                Grid.Text(Grid.CurrentRowIndex, realColIdx) = CStr(_grdCalendarEditor.EditingControlFormattedValue)
                Dim paramValPanel As Panel = _grdCalendarEditor.Parent
                paramValPanel.Controls.Remove(_grdCalendarEditor)
                _grdCalendarEditor = Nothing
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "标准式编辑器 "
    Private _grdCbx As System.Windows.Forms.DataGridViewComboBoxEditingControl

    ''' <summary>
    ''' 选择标准内容
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub showCboWnd(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        ' Builds a drop-down of the row's standard values over the cell editor, using the same
        ' overlay pattern as the calendar.
        Dim realColIdx As Integer = Grid.RealColumnIndex(Grid.CurrentCell.ColumnIndex)
        Dim grdContent As TextBox = DirectCast(e.Control, TextBox)
        Dim grdPanel As Panel = DirectCast(grdContent.Parent, Panel)

        grdPanel.Controls.Clear()
        grdPanel.Dock = DockStyle.Fill

        ' GetCboList reads the standard id from the row. Any error it raises reaches the On Error
        ' handler of grd_EditingControlShowing.
        Dim cboItems As ArrayList = GetCboList(Grid.CurrentRowIndex, realColIdx - 1)

        _grdCbx = New DataGridViewComboBoxEditingControl
        grdPanel.Controls.Add(_grdCbx)
        ' DropDownList allows only listed values. Setting Text to the cell's current text selects
        ' the matching item.
        _grdCbx.DropDownStyle = ComboBoxStyle.DropDownList
        _grdCbx.EditingControlDataGridView = sender

        _grdCbx.DataSource = cboItems
        _grdCbx.DisplayMember = "text"
        _grdCbx.ValueMember = "item"
        _grdCbx.Text = grdContent.Text

        _grdCbx.Dock = DockStyle.Fill
        _grdCbx.BringToFront()

        grdPanel.Controls.Add(grdContent)
        grdContent.Dock = DockStyle.Fill


        ' Measures every item's text in the combo's font and widens the grid column at index 2 to
        ' the widest one, so long entries are not cut off. The column is never narrowed.
        Dim _drawOpt As Graphics = Me.CreateGraphics
        Dim tmpIdx, maxLen As Integer, tSize As SizeF
        For tmpIdx = 0 To cboItems.Count - 1
            tSize = _drawOpt.MeasureString(CType(cboItems.Item(tmpIdx), CboItem).Text, _grdCbx.Font)
            If maxLen < tSize.Width Then
                maxLen = tSize.Width
            End If
        Next
        If Grid.Columns(2).Width < maxLen Then
            Grid.Columns(2).Width = maxLen
        End If
    End Sub

    ''' <summary>
    ''' Runs the drop-down standard whose id is in the row's StdId column. The first field of each
    ''' returned record becomes one item.
    ''' </summary>
    Private Function GetCboList(ByVal rowIndex As Integer, ByVal colIdx As Integer) As ArrayList
        Dim stdDdown As New ESStdDropdown
        Dim stdDdownRepo As New ESStdDropdownRepo
        Dim rcs As CLDBCommon.IESRecordset
        Dim cboList As ArrayList
        stdDdownRepo.Connect(SessionContext.ConnState, "", "")
        ' A missing standard, or a failed run of it, is raised as an error with the repository's
        ' or the standard's own number and text.
        stdDdown = stdDdownRepo.GetOne(CInt(Grid.Text(rowIndex, GridColumn.StdId)))
        If stdDdown Is Nothing Then Err.Raise(stdDdownRepo.ErrNumber, Description:=stdDdownRepo.ErrDescription)
        rcs = stdDdownRepo.Execute(stdDdown)
        If stdDdown.ErrNumber <> 0 Then Err.Raise(stdDdown.ErrNumber, Description:=stdDdown.ErrDescription)
        cboList = New ArrayList
        ' A single-space item comes first so the user can choose an empty value.
        cboList.Add(New CboItem(" "))

        For tmpIdx As Integer = 0 To rcs.rowCount - 1
            cboList.Add(New CboItem(CStr(rcs.fields(0))))
            rcs.MoveNext()
        Next
        Return cboList
    End Function


    ''' <summary>
    ''' Overlays a popup-button editor for CpxCodeTree and FreeTree rows. Its Popup event opens the
    ''' picker, and its popClear event empties the cell.
    ''' </summary>
    Private Sub ShowviewWnd(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        ' Multi-line parameters are made read-only in grd_CellClick and keep the plain text box.
        If Grid.CurrentCell.ReadOnly = True Then Exit Sub
        Dim realColIdx As Integer = Grid.RealColumnIndex(Grid.CurrentCell.ColumnIndex)
        Dim grdContent As TextBox = DirectCast(e.Control, TextBox)
        Dim grdPanel As Panel = DirectCast(grdContent.Parent, Panel)
        grdPanel.Controls.Clear()
        grdPanel.Dock = DockStyle.Fill

        _grdStdValuestr = New DataGridViewPopButtonEditingControl
        _grdStdValuestr.EditingControlFormattedValue = grdContent.Text
        grdPanel.Controls.Add(_grdStdValuestr)
        _grdStdValuestr.EditingControlDataGridView = sender

        AddHandler _grdStdValuestr.Popup, AddressOf _grdStdValuestr_Popup
        AddHandler _grdStdValuestr.popClear, AddressOf _grdStdValuestr_popClear
        _grdStdValuestr.Dock = DockStyle.Fill
        _grdStdValuestr.BringToFront()
        grdPanel.Controls.Add(grdContent)
        grdContent.Dock = DockStyle.Fill
    End Sub

    Private _grdStdValuestr As DataGridViewPopButtonEditingControl
    ''' <summary>
    ''' Opens the picker for the row's standard and writes the chosen values straight into the grid.
    ''' CpxCodeTree uses a list picker that can fill several rows. FreeTree uses a tree picker that
    ''' fills only this row. When a picker is cancelled, the grid does not change.
    ''' </summary>
    Private Sub _grdStdValuestr_Popup(ByVal sender As Object, ByVal e As BtnPopupEventArgs)
        Try
            Dim grdContentValue As String, strArr1() As String, strArr2() As String, lstFlRowIdx As Integer

            Dim stdType As CESEnum_StdType = Grid.Text(e.RowIndex, GridColumn.StdType)
            Dim STDname As String = Grid.Text(e.RowIndex, GridColumn.StdName)

            Select Case stdType
                Case CESEnum_StdType.CpxCodeTree
                    Dim stdIdx As Integer, rowIdx As Integer
                    Dim cnt As Integer
                    Dim m_valid(,) As String = Nothing
                    Dim strTmp As String = Grid.Text(e.RowIndex, GridColumn.ListFill)

                    ' PopListSelect fills m_valid with the chosen values, one per ListFill entry,
                    ' taking the first column of each row of m_valid.
                    If CMControl.PopListSelect(STDname, m_valid, strTmp) Then    '标准取值模式 选值范围 Val
                        ' With no ListFill, the single chosen value goes into this row.
                        If String.IsNullOrEmpty(strTmp) Then
                            Grid.Text(e.RowIndex, GridColumn.ParamVal) = CStr(m_valid(0, 0))
                        Else
                            strArr1 = Split(strTmp, ",")
                            cnt = UBound(strArr1)
                            For rowIdx = 0 To cnt
                                strArr2 = Split(strArr1(rowIdx), "->")
                                stdIdx = CType(strArr2(1), Integer)
                                ' A parameter row has FldId 0, so targets are looked up by
                                ' ParamId. A field row looks them up by FldId. For example,
                                ' ListFill "a->12,b->15" writes m_valid(0,0) into the row with id
                                ' 12 and m_valid(1,0) into the row with id 15. Ids that have no
                                ' row are skipped.
                                If Grid.Text(e.RowIndex, GridColumn.FldId) = 0 Then
                                    lstFlRowIdx = Grid.FindRow(GridColumn.ParamId, stdIdx, 0)
                                Else
                                    lstFlRowIdx = Grid.FindRow(GridColumn.FldId, stdIdx, 0)
                                End If

                                If lstFlRowIdx > -1 Then
                                    Grid.Text(lstFlRowIdx, GridColumn.ParamVal) = CStr(m_valid(rowIdx, 0))
                                End If
                            Next

                        End If
                        Exit Sub
                        '取值完成
                    End If

                Case CESEnum_StdType.FreeTree
                    grdContentValue = ""
                    ' The picked value comes back in grdContentValue, which is then written into
                    ' this row.
                    If CMControl.PopTreeCore("", STDname, "", 0, vbNullString, Nothing, grdContentValue, True, True, "", False, False, False) Then
                        Grid.Text(e.RowIndex, GridColumn.ParamVal) = grdContentValue
                        Exit Sub
                    End If
            End Select

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, "", True, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Raised by the popup control; the column index is mapped through RealColumnIndex before the
    ''' cell is emptied.
    ''' </summary>
    Private Sub _grdStdValuestr_popClear(ByVal rowIdx As Integer, ByVal colIdx As Integer)
        Grid.Text(rowIdx, Grid.RealColumnIndex(colIdx)) = ""
    End Sub


    ''' <summary>
    ''' Called from grd_CellEndEdit, not wired to any combo event. It writes the combo's text into
    ''' the current cell and removes the combo.
    ''' </summary>
    Private Sub grdContent_ComboBoxSelectionChangeCommitted(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If Not _grdCbx Is Nothing Then
            Dim realColIdx As Integer = Grid.RealColumnIndex(Grid.CurrentCell.ColumnIndex)
            Grid.Text(Grid.CurrentRowIndex, realColIdx) = CType(_grdCbx, ComboBox).Text
            Dim grdPanel As Panel = _grdCbx.Parent
            grdPanel.Controls.Remove(_grdCbx)
            _grdCbx = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Writes the popup control's formatted value into the current cell and removes the control. It
    ''' runs when cell editing ends.
    ''' </summary>
    Private Sub _grdStdValuestr_ViewClosed()
        If Not _grdStdValuestr Is Nothing Then
            Dim realColIdx As Integer = Grid.RealColumnIndex(Grid.CurrentCell.ColumnIndex)
            Grid.Text(Grid.CurrentRowIndex, realColIdx) = CStr(_grdStdValuestr.EditingControlFormattedValue)
            Dim grdPanel As Panel = _grdStdValuestr.Parent
            grdPanel.Controls.Remove(_grdStdValuestr)
            _grdStdValuestr = Nothing
        End If
    End Sub

#End Region

#End Region

#Region "save file"
    ''' <summary>
    ''' 获取导出目录，应该在检查后单首先执行一次 放外面了
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub getDefaultPath()
        ' Opens the folder browser, starting at the last folder used when there is one. Both save
        ' paths call this and then test _SaveDirPath for an empty value.
        Dim UserDir As New ESFolderBrowserDialog

        UserDir.Description = DpiScaler.LocalizeText("R28633", "word文件保存目录")

        If Not String.IsNullOrEmpty(_SaveDirPath) Then
            UserDir.DirectoryPath = _SaveDirPath
        End If
        If UserDir.ShowDialog(Nothing) = DialogResult.OK Then
            ' The trailing separator lets saveFile append the file name directly. An empty path
            ' means the user cancelled, and callers test for that.
            _SaveDirPath = UserDir.DirectoryPath & IO.Path.DirectorySeparatorChar
        Else
            _SaveDirPath = ""
        End If
    End Sub
    ''' <summary>
    ''' Local folder that receives downloaded pictures. getDtVal and getProcColVal set it, and
    ''' saveFile deletes it after a successful save.
    ''' </summary>
    Private _tmpWordDir As String
    ''' <summary>
    ''' 保存文件
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub saveFile()
        ' Builds all the data for the template and writes the file. The nested dictionary maps
        ' "table|style" keys to field names, and each field name to an ArrayList of WordData, one
        ' entry per value.
        If Not _SaveDirPath = "" Then
            ' The chosen folder becomes the default for the next run.
            SettingXmlHelper.SetDftPath(CESEnum_pathType.CreateWordPath, _SaveDirPath)

            Dim result As Integer

            Dim wordData As Dictionary(Of String, Dictionary(Of String, Object)) = New Dictionary(Of String, Dictionary(Of String, Object))

            ' Rule results are gathered first. getProcColVal and getBusColVal skip any field
            ' already present under the same key, so earlier sources win.
            getRuleQryDt(wordData)
            getProcColVal(wordData) '过程列 状况列等
            getBusColVal(wordData)

            '暂时不做命名规则需求，默认全部加时间戳
            Dim rtTmp As CESType_FilterRtTable = New CESType_FilterRtTable
            rtTmp.RtId = _rt.RtId
            Dim rtTableRepo As ESRtTableRepo = New ESRtTableRepo
            rtTableRepo.Connect(SessionContext.ConnState, "", "")
            Dim rtTmpTables As ESRtTables = rtTableRepo.GetAll(rtTmp, True, False, False)

            Dim fileExt As String = ""
            ' Word outputs take the template's own extension, and PDF outputs use "pdf".
            Select Case _rt.ExportFileType
                Case CESEnum_ExportFileType.Doc, CESEnum_ExportFileType.Docx
                    fileExt = _rt.FileExt(False)
                Case CESEnum_ExportFileType.Pdf
                    fileExt = "pdf"
            End Select

            ' The name comes from the Date_SNo naming rule, and the folder path, which already
            ' ends with a separator, is put in front of it.
            Dim _tmpWordDirName As String = _rt.MakeFileName(CESEnum_TmpWordNamingRule.Date_SNo, wordData, "", rtTmpTables) & "." & fileExt
            _tmpWordDirName = _SaveDirPath & _tmpWordDirName
            ' A negative result means failure. -1 and -2 become exceptions with their messages.
            ' Any other negative value raises nothing and also skips the clean-up and the log.
            result = XmlWord.FillDataToWord(_rt, wordData, _tmpWordDirName, SessionContext.ConnState, True)
            If result < 0 Then
                If result = -1 Then
                    Throw New Exception(DpiScaler.LocalizeText("60942", "不支持doc文件模板，请转换成docx再试。"))
                ElseIf result = -2 Then
                    Throw New Exception(DpiScaler.LocalizeText("60943", "当前的Word版本不支持导出Pdf文件。"))
                End If
            Else

                '保存后删除临时pic文件夹
                If FileIO.FileSystem.DirectoryExists(_tmpWordDir) Then
                    FileIO.FileSystem.DeleteDirectory(_tmpWordDir, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                Dim rtLogTmp As ESLogItem = New ESLogItem(DpiScaler.LocalizeText("R61001", "生成Word 文件"), DpiScaler.LocalizeText("R1714", "使用模板") & ":" & _rt.RtName & "," & DpiScaler.LocalizeText("R61001", "生成Word 文件"), CESEnum_AppNo.WordApp, CESEnum_LogType.Operation, "")
                rtLogTmp.RtId = _rt.RtId
                rtLogTmp.RtName = _rt.RtName

                Dim eslog As New ESLogRepo

                eslog.Connect(SessionContext.ConnState, "", "")
                eslog.Add(rtLogTmp, Nothing)

                If _rt.ExportFileType = CESEnum_ExportFileType.Docx OrElse _rt.ExportFileType = CESEnum_ExportFileType.Doc Then
                    ' DefaultButton2 makes No the default choice. Process.Start opens the file
                    ' with the application associated with its type.
                    If (MsgBox(DpiScaler.LocalizeText("R61009", "生成成功，是否立刻打开编辑？"), CType(MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), DpiScaler.LocalizeText("R14")) = MsgBoxResult.Yes) Then
                        System.Diagnostics.Process.Start(_tmpWordDirName)
                    End If
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' 过程列 状况列等
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub getProcColVal(ByRef retData As Dictionary(Of String, Dictionary(Of String, Object)))
        ' Turns the standard-field rows, those with ParamId 0, into WordData. Parameter rows only
        ' feed the rule inputs. A first pass collects the values of picture fields and downloads
        ' them. A second pass stores each row's value, with picture ids replaced by their local
        ' paths.
        If Grid.RowCount = 0 Then Exit Sub
        Dim lstArr As ArrayList
        Dim oneDat As Dictionary(Of String, Object)
        Dim tblStyle As CESEnum_TabStyle
        Dim fld As ESRtFieldWord
        Dim rtbl As ESRtTableWord
        Dim idx As Integer
        Dim tmpWordDt As WordData
        Dim idxStr As String, idxstyle As String
        Dim picIds As String = ""
        Dim tblName As String, paramName As String
        '找到有图片的场合
        For idx = 0 To Grid.RowCount - 1

            ' The ParamId cell text is compared as a number, and parameter rows are skipped.
            If Grid.Text(idx, GridColumn.ParamId) > 0 Then Continue For
            tblName = Grid.Text(idx, GridColumn.TableName)
            paramName = Grid.Text(idx, GridColumn.ParamName)
            rtbl = _rtTables(tblName)
            fld = rtbl.Fields(paramName)
            If fld.BaseType = CESEnum_BaseType.ImgPtr Then
                PubFunc.AppItemToList(Grid.Text(idx, GridColumn.ParamVal), picIds, ",", False)
            End If
        Next
        Dim tmpPath As Dictionary(Of String, String) = Nothing
        ' Pictures are downloaded only when at least one picture field has a value. The result
        ' maps each picture id to its local file path.
        If picIds <> "" Then
            _tmpWordDir = DBHelper.GetKKWkDir(SessionContext.ConnState, "") & "\wordPic"
            tmpPath = _rtRpo.GetPicsToLocal(picIds, _tmpWordDir)
        End If

        For idx = 0 To Grid.RowCount - 1
            If Grid.Text(idx, GridColumn.ParamId) > 0 Then Continue For
            tblName = Grid.Text(idx, GridColumn.TableName)
            paramName = Grid.Text(idx, GridColumn.ParamName)
            rtbl = _rtTables(tblName)
            fld = rtbl.Fields(paramName)

            ' The key is "T", the template table id, "|" and the numeric style. For example, table
            ' id 5 with style value 2 gives "T5|2". getBusColVal builds the same kind of key.
            idxStr = "T" & rtbl.Id
            tblStyle = rtbl.Style

            idxstyle = idxStr & "|" & CInt(tblStyle)
            If retData.ContainsKey(idxstyle) Then
                oneDat = retData.Item(idxstyle)
                ' A field that an earlier source already filled under this key keeps that value.
                If oneDat.ContainsKey(paramName) Then
                    Continue For '已经 取过值了 不可能有多个记录集给一个字段赋值
                End If
            Else
                oneDat = New Dictionary(Of String, Object)
            End If
            lstArr = New ArrayList
            tmpWordDt = New WordData
            tmpWordDt.BaseType = fld.BaseType
            'DbField里读对应的时间格式
            If fld.BaseType = CESEnum_BaseType.TimePtr Then
                tmpWordDt.TimeFmt = getDateFmt(fld.DataType)
            End If
            tmpWordDt.Val = Grid.Text(idx, GridColumn.ParamVal)
            tmpWordDt.DataFormat = fld.DataFormat
            ' A picture id with no downloaded file keeps its raw value.
            If fld.BaseType = CESEnum_BaseType.ImgPtr AndAlso Not tmpPath Is Nothing Then
                If tmpPath.ContainsKey(tmpWordDt.Val) Then
                    tmpWordDt.Val = tmpPath.Item(tmpWordDt.Val)
                End If
            End If
            lstArr.Add(tmpWordDt)
            oneDat.Add(paramName, lstArr)
            If retData.ContainsKey(idxstyle) Then
                retData(idxstyle) = oneDat
            Else
                retData.Add(idxstyle, oneDat)
            End If

        Next

    End Sub

    ''' <summary>
    ''' 数据库取值
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub getBusColVal(ByRef retData As Dictionary(Of String, Dictionary(Of String, Object)))
        '标准类值
        Dim _stdIds As String = ""
        ' Only CodeBook standards are handled here. Their values come from the logged-in user's
        ' details, not from the grid.
        For Each dbCol As ESDBTableWord In _dbTable
            For Each _dbField As ESDBFieldWord In dbCol.Fields
                If _dbField.StdType = CESEnum_StdType.CodeBook Then
                    PubFunc.AppItemToList(CType(_dbField.StdId, String), _stdIds, ",", False)
                End If
            Next
        Next
        ' With no CodeBook fields, nothing is queried.
        If String.IsNullOrEmpty(_stdIds) Then Exit Sub

        Dim fillStdsRepo As New ESFillStdRepo
        fillStdsRepo.Connect(SessionContext.ConnState, "", "")
        Dim fillFlt As New CESType_FilterDropdown
        fillFlt.stdType = CESEnum_StdType.CodeBook
        fillFlt.Ids = _stdIds
        Dim fillStds As ESFillStds = fillStdsRepo.GetAll(fillFlt)
        If fillStds Is Nothing Then Exit Sub

        Dim _curUserInfo As New Dictionary(Of String, Object)
        ' Fills _curUserInfo with the current user's details. Each standard's built-in id is
        ' mapped to a key in it.
        SessionContext.Esm.getUserInfo(_curUserInfo, SessionContext.User.Id, True)

        Dim stdVal As Object, idxStr As String, idxstyle As String
        Dim tblStyle As CESEnum_TabStyle
        Dim oneDat As Dictionary(Of String, Object)
        Dim lstArr As ArrayList
        Dim tmpWordDt As WordData
        Dim rtTabWd As ESRtFieldWord
        For Each _fillStd As StdBase In fillStds
            ' One value per standard, applied below to every database field that uses that
            ' standard.
            stdVal = _curUserInfo(SessionContext.Esm.getUserInfoKey(_fillStd.BuiltInId))
            For Each dbTab As ESDBTableWord In _dbTable
                For Each dbFd As ESDBFieldWord In dbTab.Fields
                    ' Both the key and the data format come from the template table with the same
                    ' name as the database table, and the format is looked up by field id.
                    If dbFd.StdId = _fillStd.Id Then
                        idxStr = "T" & _rtTables.Item(dbTab.Name).Id
                        tblStyle = _rtTables.Item(dbTab.Name).Style

                        idxstyle = idxStr & "|" & CInt(tblStyle)
                        If retData.ContainsKey(idxstyle) Then
                            oneDat = retData.Item(idxstyle)
                            ' Fields filled earlier, by rule results or grid rows, are not
                            ' overwritten.
                            If oneDat.ContainsKey(dbFd.Name) Then
                                Continue For '已经 取过值了 不可能有多个记录集给一个字段赋值
                            End If
                        Else
                            oneDat = New Dictionary(Of String, Object)
                        End If
                        lstArr = New ArrayList
                        tmpWordDt = New WordData
                        tmpWordDt.BaseType = dbFd.BaseType

                        'DbField里读对应的时间格式
                        If dbFd.BaseType = CESEnum_BaseType.TimePtr Then
                            tmpWordDt.TimeFmt = getDateFmt(dbFd.DataType)
                        End If
                        tmpWordDt.Val = stdVal
                        rtTabWd = _rtTables.GetFieldByFldId(dbFd.Id)
                        If Not rtTabWd Is Nothing Then
                            tmpWordDt.DataFormat = rtTabWd.DataFormat
                        End If
                        lstArr.Add(tmpWordDt)
                        oneDat.Add(dbFd.Name, lstArr)
                        If retData.ContainsKey(idxstyle) Then
                            retData(idxstyle) = oneDat
                        Else
                            retData.Add(idxstyle, oneDat)
                        End If
                    End If
                Next
            Next

        Next
    End Sub

    ''' <summary>
    ''' 规则取值
    ''' </summary>
    ''' <param name="retData"></param>
    ''' <remarks></remarks>
    Private Sub getRuleQryDt(ByRef retData As Dictionary(Of String, Dictionary(Of String, Object)))
        ' Runs every query rule of the template through one rule agent and adds each result set to
        ' retData. The agent hands back the rules one at a time through Pop until it is empty. The
        ' Finally block resets the agent even when a rule fails.
        Dim rcs As CLDBCommon.IESRecordset
        Dim cui As cRuleQry = Nothing
        Dim crBr As cRuleAgent = New cRuleAgent
        With crBr
            '取值连接管理器
            .Connect(SessionContext.ConnState, "", "")

            Try
                ' Every rule is queued before the first one is taken, so the order of execution is
                ' the agent's order.
                For Each cui In _cRuleQrys
                    crBr.AppendRuleObj(cui, True)
                Next
                crBr.Pop(cui)
                ' With no rules there is nothing to add. The Finally block still resets the agent.
                If cui Is Nothing Then Exit Sub

                Dim m As String
                Do
                    '输入参数检查并返回结果集
                    m = .getInputVar(cui.RuleSpec, Nothing)
                    ' When the rule declares input variables, their values are joined with the two
                    ' separator constants. Otherwise an empty input string is passed.
                    If Len(m) > 0 Then
                        .InputVarSpiltChar1 = inName
                        .InputVarSpiltChar2 = inVal
                        .InputVar = getInVar(m)
                    Else
                        .InputVar = ""
                    End If
                    ' A nonzero agent error is raised as an error, which ends the loop and goes up
                    ' to saveFile's caller.
                    rcs = .ApplySimple(cui.RuleSpec, 0, 1, "", "", _rtId, "", Nothing, True)
                    If .ErrNumber <> 0 Then
                        Err.Raise(.ErrNumber, Description:=.ErrDescription)
                    End If
                    getDtVal(rcs, retData, cui)
                    ' The next rule is taken only while the agent still has rules queued.
                    If Not .IsEmpty Then
                        crBr.Pop(cui)

                    Else
                        Exit Do
                    End If
                    If .ErrNumber <> 0 Then Exit Do
                Loop
            Catch ex As Exception
                Throw ex
            Finally
                .Reset()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' 规则取出结果数据
    ''' </summary>
    ''' <param name="rcs"></param>
    ''' <param name="retData"></param>
    ''' <param name="cq"></param>
    ''' <remarks></remarks>
    Private Sub getDtVal(ByVal rcs As CLDBCommon.IESRecordset, ByRef retData As Dictionary(Of String, Dictionary(Of String, Object)), ByVal cq As cRuleQry)
        ' Turns one rule's result set into WordData under the rule's destination table. Picture
        ' ids are first replaced by local file paths. An empty result set adds nothing.
        Dim picData As Dictionary(Of String, String) = Nothing
        Dim rowIdx As Integer, colIdx As Integer, colCnt As Integer, rowCnt As Integer
        Dim wrdFileIds As String = ""
        _tmpWordDir = DBHelper.GetKKWkDir(SessionContext.ConnState, "") & "\wordPic"
        colCnt = rcs.fieldCount
        rowCnt = rcs.rowCount
        ' No key is created for a rule that returns no records.
        If rowCnt = 0 Then Exit Sub
        '获取整记录集图片文件ID
        For rowIdx = 0 To rowCnt - 1
            For colIdx = 0 To colCnt - 1
                ' Every string value without an apostrophe is sent as a possible picture id. Only
                ' values found in the returned map are later swapped for local paths, so other
                ' strings pass through unchanged.
                If rcs.fieldType(colIdx) = ESDataTypes.testString AndAlso rcs.fields(colIdx, "").ToString.IndexOf("'") <= -1 Then
                    wrdFileIds = CStr(IIf(wrdFileIds = "", "", wrdFileIds & ",") & rcs.fields(colIdx, ""))
                End If
            Next
            rcs.MoveNext()
        Next
        ' The scan moved past the last record, so the fill methods start again from the first one.
        rcs.MoveFirst()
        '先获取所有图片到 pic文件夹
        If wrdFileIds <> "" Then
            picData = _rtRpo.GetPicsToLocal(wrdFileIds, _tmpWordDir)
        End If
        ' A simple destination table is merged by replacing values. Any other style appends the
        ' records to the values already gathered.
        If cq.FillManner.DestTabStyle = CESEnum_TabStyle.simple Then
            fillTabDtOfOneStyle(rcs, retData, cq.DestTabLocalName, picData)
        Else
            fillTabDtOfMuliStyle(rcs, retData, cq.DestTabLocalName, picData, cq.FillManner.DestTabStyle)
        End If

    End Sub

    ''' <summary>
    ''' 填表 一种样式
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub fillTabDtOfOneStyle(ByVal rcs As CLDBCommon.IESRecordset, ByRef retData As Dictionary(Of String, Dictionary(Of String, Object)), ByVal tableName As String, ByVal picData As Dictionary(Of String, String))
        ' Only columns named "F" plus a number are used. For example, "F12" is looked up as
        ' template field id 12, and columns that do not match a field are skipped. Each field gets
        ' an ArrayList with one WordData per record, stored under the key "tableName|1".
        Dim fldDt As ESDBFieldWord, lstArr As ArrayList, wrddtFromDB As WordData
        Dim oneDat As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        Dim rowIdx As Integer, colIdx As Integer, colCnt As Integer, rowCnt As Integer
        colCnt = rcs.fieldCount
        rowCnt = rcs.rowCount
        Dim rtFld As ESRtFieldWord
        For rowIdx = 0 To rowCnt - 1
            For colIdx = 0 To colCnt - 1
                wrddtFromDB = New WordData
                If rcs.fieldName(colIdx).ToLower.StartsWith("f") Then    '如果 是F001的 则
                    fldDt = _rtTables.GetFieldNameByRtfId(CInt(rcs.fieldName(colIdx).Substring(1)))
                    If fldDt Is Nothing Then Continue For
                    ' The list is created on the first record and reused for the records after it,
                    ' which keeps the records in order within the list.
                    If rowIdx = 0 AndAlso Not oneDat.ContainsKey(fldDt.Name) Then
                        lstArr = New ArrayList
                    Else
                        lstArr = oneDat(fldDt.Name)
                    End If
                    wrddtFromDB.BaseType = fldDt.BaseType
                    'DbField里读对应的时间格式
                    If fldDt.BaseType = CESEnum_BaseType.TimePtr Then
                        wrddtFromDB.TimeFmt = getDateFmt(fldDt.DataType)
                    End If
                    rtFld = _rtTables.GetFieldByRtfId(CInt(rcs.fieldName(colIdx).Substring(1)))
                    If Not rtFld Is Nothing Then
                        wrddtFromDB.DataFormat = rtFld.DataFormat
                    End If
                    ' Picture fields use the local path when the id was downloaded, and otherwise
                    ' keep the raw value.
                    If wrddtFromDB.BaseType = CESEnum_BaseType.ImgPtr AndAlso Not picData Is Nothing AndAlso picData.Count > 0 Then
                        If picData.ContainsKey(CStr(rcs.fields(colIdx, ""))) Then
                            wrddtFromDB.Val = picData.Item(CStr(rcs.fields(colIdx, "")))
                        Else
                            wrddtFromDB.Val = rcs.fields(colIdx, "")
                        End If
                    Else
                        wrddtFromDB.Val = rcs.fields(colIdx, "")
                    End If

                    lstArr.Add(wrddtFromDB)
                    If oneDat.ContainsKey(fldDt.Name) Then
                        oneDat.Item(fldDt.Name) = lstArr
                    Else
                        oneDat.Add(fldDt.Name, lstArr)
                    End If

                End If
            Next
            rcs.MoveNext()
        Next
        ' When the key already exists, a column from this rule replaces the earlier list, so the
        ' last rule to fill a column wins.
        If oneDat.Count > 0 Then
            Dim idxstyle As String
            idxstyle = tableName & "|" & CInt(1)
            If retData.ContainsKey(idxstyle) Then
                Dim tmp As Dictionary(Of String, Object) = retData.Item(idxstyle)
                For Each colname As String In oneDat.Keys
                    If tmp.ContainsKey(colname) Then
                        tmp.Item(colname) = oneDat.Item(colname)
                    Else
                        tmp.Add(colname, oneDat.Item(colname))
                    End If
                Next
            Else
                retData.Add(tableName & "|" & CInt(1), oneDat)
            End If

        End If

    End Sub
    ''' <summary>
    ''' 填表 多种样式
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub fillTabDtOfMuliStyle(ByVal rcs As CLDBCommon.IESRecordset, _
                                         ByRef retData As Dictionary(Of String, Dictionary(Of String, Object)), _
                                         ByVal tableName As String, _
                                         ByVal picData As Dictionary(Of String, String), _
                                          ByVal tabStyle As CESEnum_TabStyle)

        ' Same column mapping as fillTabDtOfOneStyle, but the key ends in the table style. When
        ' the key already exists, this rule's records are appended to the existing lists, not
        ' replacing them. For example, 2 records from one rule and 3 from another give a list of
        ' 5.
        Dim fldDt As ESDBFieldWord, lstArr As ArrayList, wrddtFromDB As WordData
        Dim oneDat As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
        Dim rowIdx As Integer, colIdx As Integer, colCnt As Integer, rowCnt As Integer
        colCnt = rcs.fieldCount
        rowCnt = rcs.rowCount

        Dim rtFld As ESRtFieldWord
        For rowIdx = 0 To rowCnt - 1
            For colIdx = 0 To colCnt - 1
                wrddtFromDB = New WordData
                If rcs.fieldName(colIdx).ToLower.StartsWith("f") Then    '如果 是F001的 则
                    fldDt = _rtTables.GetFieldNameByRtfId(CInt(rcs.fieldName(colIdx).Substring(1)))
                    If fldDt Is Nothing Then Continue For
                    If rowIdx = 0 AndAlso Not oneDat.ContainsKey(fldDt.Name) Then
                        lstArr = New ArrayList
                    Else
                        lstArr = oneDat(fldDt.Name)
                    End If
                    wrddtFromDB.BaseType = fldDt.BaseType
                    'DbField里读对应的时间格式
                    If fldDt.BaseType = CESEnum_BaseType.TimePtr Then
                        wrddtFromDB.TimeFmt = getDateFmt(fldDt.DataType)
                    End If

                    rtFld = _rtTables.GetFieldByRtfId(CInt(rcs.fieldName(colIdx).Substring(1)))
                    If Not rtFld Is Nothing Then
                        wrddtFromDB.DataFormat = rtFld.DataFormat
                    End If
                    If wrddtFromDB.BaseType = CESEnum_BaseType.ImgPtr AndAlso Not picData Is Nothing AndAlso picData.Count > 0 Then
                        If picData.ContainsKey(CStr(rcs.fields(colIdx, ""))) Then
                            wrddtFromDB.Val = picData.Item(CStr(rcs.fields(colIdx, "")))
                        Else
                            wrddtFromDB.Val = rcs.fields(colIdx, "")
                        End If
                    Else
                        wrddtFromDB.Val = rcs.fields(colIdx, "")
                    End If
                    lstArr.Add(wrddtFromDB)

                    If oneDat.ContainsKey(fldDt.Name) Then
                        oneDat.Item(fldDt.Name) = lstArr
                    Else
                        oneDat.Add(fldDt.Name, lstArr)
                    End If

                End If
            Next
            rcs.MoveNext()
        Next
        If oneDat.Count > 0 Then
            Dim idxstyle As String
            idxstyle = tableName & "|" & CInt(tabStyle)
            If Not retData.ContainsKey(idxstyle) Then
                retData.Add(idxstyle, oneDat)
            Else

                Dim tmp As Dictionary(Of String, Object) = retData.Item(idxstyle)
                For Each colname As String In oneDat.Keys
                    If tmp.ContainsKey(colname) Then
                        ' Appends in place to the list already stored in retData, after the
                        ' earlier records.
                        For Each dat As WordData In oneDat.Item(colname)

                            DirectCast(tmp.Item(colname), ArrayList).Add(dat)
                        Next
                    Else
                        tmp.Add(colname, oneDat.Item(colname))
                    End If
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' 获取用户 日期类型数据
    ''' </summary>
    ''' <param name="DomainName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getDateFmt(ByVal DomainName As String) As CESEnum_TimeFmt
        ' Returns the format of the first domain whose name matches. When none matches, the
        ' function ends with no Return and gives the enum's default value.
        For Each tmp As ESDataDomain In _timeFmts
            If tmp.Name = DomainName Then
                Return tmp.TimeFmt
            End If
        Next
    End Function


#End Region

#Region "内部方法"
    ''' <summary>
    ''' 获得查询规则中的自定义变量称及值 用于传入查询规则中 推荐
    ''' </summary>
    ''' <param name="strSource">规则中自定义变量字符串</param>
    ''' <returns>查询语句中的自定义变量</returns>
    ''' <remarks></remarks>
    Private Function getInVar(ByVal strSource As String) As String
        ' Builds the input string for a rule. Each value is written as "name+*#*+value", and the
        ' pairs are appended with the separator "@#$#@". strSource lists entries such as
        ' "A:x,B:y", and only the part before ":" is matched. For example, grid rows A=1 and C=3
        ' give "A+*#*+1".
        Dim tmp As String = ""
        Dim paramsIn() As String = strSource.Split(","c)
        Dim tmpParamName As String
        ' With no grid rows, as on the direct-save path, every caller value is passed and
        ' strSource is not used.
        If Grid.RowCount = 0 Then
            If _wordParam Is Nothing Then Return ""
            For Each tmpParamName In _wordParam.Keys
                PubFunc.AppItemToList(tmpParamName & "+*#*+" & _wordParam.Item(tmpParamName), tmp, "@#$#@", False)
            Next
        Else
            Dim rowIdx As Integer, pIdx As Integer
            For rowIdx = 0 To Grid.RowCount - 1
                For pIdx = 0 To paramsIn.Length - 1
                    tmpParamName = paramsIn(pIdx)
                    ' Each row is added at most once, on its first matching entry.
                    If tmpParamName.Split(":"c)(0) = Grid.Text(rowIdx, GridColumn.ParamName) Then
                        PubFunc.AppItemToList(Grid.Text(rowIdx, GridColumn.ParamName) & "+*#*+" & Grid.Text(rowIdx, GridColumn.ParamVal), tmp, "@#$#@", False)
                        Exit For
                    End If
                Next
            Next
        End If
        getInVar = tmp
    End Function
    ''' <summary>
    ''' 有效参数   _rt.Params 里的
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub validParam()
        ' Collects the names of all input variables of all rules, each name taken before ":", into
        ' the comma list _validParamName.
        Dim cRule As cRuleQry
        Dim cRuleBr As cRuleAgent = New cRuleAgent
        cRuleBr.Connect(SessionContext.ConnState, "", "")
        For i As Integer = 0 To _cRuleQrys.Count - 1
            cRule = _cRuleQrys(i)
            Dim m As String
            '输入参数检查并返回结果集
            m = cRuleBr.getInputVar(cRule.RuleSpec, Nothing)
            If Len(m) > 0 Then
                Dim t() As String = m.Split(","c)
                Dim n As Integer
                For n = 0 To t.Length - 1
                    Dim v As String = t(n)
                    PubFunc.AppItemToList(v.Split(":"c)(0), _validParamName, ",", False)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' 获取值
    ''' </summary>
    ''' <param name="paramName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getInputVal(ByVal paramName As String) As Object
        ' Gives Nothing when there is no dictionary or no value for this name.
        If _wordParam Is Nothing Then Return Nothing
        If Not _wordParam.ContainsKey(paramName) Then Return Nothing
        Return _wordParam.Item(paramName)
    End Function


    ''' <summary>
    ''' Returns True when the user must enter values. That is the case when the caller passed no
    ''' dictionary, or when any name some rule needs is missing or empty. It returns False when no
    ''' rule needs input or every name has a value.
    ''' </summary>
    Private Function chkParam() As Boolean
        If String.IsNullOrEmpty(_validParamName) Then
            Return False
        End If
        If _wordParam Is Nothing Then Return True
        Dim pa As String() = _validParamName.Split(","c)
        Dim p As String

        For Each p In pa
            If Not _wordParam.ContainsKey(p) OrElse String.IsNullOrEmpty(_wordParam.Item(p)) Then
                Return True
            End If
        Next
        Return False
    End Function

#End Region


End Class
End Namespace
