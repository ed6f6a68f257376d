' Edits one Web API definition in a modal dialog: a name, a class, a URL and sample request and
' response JSON, which the record object parses into data structures (tabs) and their fields for
' the user to name and type. ShowAndReturn resolves the class path and opens the form, Load fills
' the grids from a stored record, and each side of SSTab1 moves from a JSON text page to a grid
' page through GoNextStep. Grid edits reach the in-memory record only when GridMapData flushes
' them, which happens on tab-row changes, page switches and OK, keyed by the shared m_CurApiPath.
' The m_Ini flag silences grid and text events while code repopulates controls, and OK saves
' through the repository only after ValidateInput passes.
Option Compare Text

Imports ControlLibrary

Namespace ExcelUI
''' <summary>
''' Modal editor that keeps one ESWebApi in memory and writes it back through ESWebApiRepo.
''' </summary>
Public Class frmAdm_WebApi
    Inherits BaseDialogForm

    ' Tab 列
    Const Col_TabPath = 3

    ' 字段列
    Const Col_FldName = 2
    ''' <summary>
    ''' Column 3 of both field grids holds the field path, which GridMapData uses as the key to find
    ''' the field object inside the record's tab.
    ''' </summary>
    Const Col_FldPath = 3
    Const Col_DataType = 4
    ''' <summary>
    ''' The request field grid has its default value at column 5 and no column 6, so Col_SuccCode
    ''' and Col_IsShow only describe grdResponseFld.
    ''' </summary>
    Const Col_SuccCode = 5
    Const Col_IsShow = 6

    ''' <summary>
    ''' Name of the API being edited; empty means a new record. Load uses it to choose between new
    ''' and edit, OK uses it to choose Add or Update, and after a save it holds the saved name that
    ''' ShowAndReturn hands back.
    ''' </summary>
    Private sSelName As String
    ''' <summary>
    ''' In-memory record that JSON parsing rebuilds and that every grid reads from and writes back
    ''' into; Load replaces this empty instance when an existing API is opened.
    ''' </summary>
    Private m_OneRecord As New ESWebApi
    Private m_LstBL As New ESWebApiRepo
    ''' <summary>
    ''' Class id from the caller, possibly changed by the class picker, and stored on the record at
    ''' OK.
    ''' </summary>
    Private hSelClassId As Integer
    Private sSetClassPath As String
    ''' <summary>
    ''' Set when the class picker reports that it added something; ShowAndReturn returns it through
    ''' addNew whether or not the dialog ends with OK.
    ''' </summary>
    Private hAddNew As Boolean = False
    ''' <summary>
    ''' Written by the file dialog thread and read only after Join; empty means the dialog was
    ''' cancelled.
    ''' </summary>
    Private m_OpenFilePath As String
    ''' <summary>
    ''' True while code fills controls, so change handlers ignore the events those fills raise.
    ''' </summary>
    Private m_Ini As Boolean

    ''' <summary>
    ''' Ready flags for each side: true while the JSON text matches what was last parsed. Typing
    ''' clears the flag, GoNextStep sets it after parsing, and OK is enabled only when both are
    ''' true. They start true because a loaded record's grids already match its stored text.
    ''' </summary>
    Private m_RequestDataRo As Boolean = True
    Private m_ResponseDataRo As Boolean = True

    ''' <summary>
    ''' Path of the tab whose fields are shown in the field grid of the active side. GridMapData
    ''' uses it to pick the target tab, so it must move to a new path only after the old field grid
    ''' content has been flushed.
    ''' </summary>
    Private m_CurApiPath As String

    ''' <summary>
    ''' Data domains from the template service; GridMapData looks up an entry by the type name shown
    ''' in a field's data type cell.
    ''' </summary>
    Private m_DataDomainLst As New ESDataDomains
    Private m_DropDwCboDataTypeLst As New ArrayList ' ArrayList中的值是 CboItem
    ''' <summary>
    ''' Index into m_DropDwCboDataTypeLst of the type shown for fields that have no data type yet.
    ''' </summary>
    Private m_DropDwCboDateTypeIdx As Integer = 0

    ''' <summary>
    ''' Entry point for callers. A nonzero classId is resolved to its full class path for display,
    ''' zero leaves the class blank. name receives the saved name only when the dialog returns OK,
    ''' while addNew is written on every exit.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef name As String, classId As Integer, Optional ByRef addNew As Boolean = False) As DialogResult
        sSelName = name
        hSelClassId = classId
        If hSelClassId <> 0 Then
            ' The class record is read only to show its full path; the id itself is what gets
            ' saved.
            Dim oRepo As New ESWebApiClassRepo
            Dim objOneRecord As New ESWebApiClassItem
            oRepo.Connect(SessionContext.ConnState, "", "")

            objOneRecord = oRepo.GetOne(hSelClassId)

            sSetClassPath = objOneRecord.FullName
        Else
            sSetClassPath = ""
        End If

        StdClassTextBox.Text = sSetClassPath

        ' Blocks until the form closes; Load runs inside this call, after sSelName and the class
        ' path have been set above.
        Me.ShowDialog()
        Dim nResult = Me.DialogResult
        If nResult = DialogResult.OK Then
            name = sSelName
        End If

        addNew = hAddNew
        Return nResult
    End Function

    ''' <summary>
    ''' Runs during ShowDialog. For an existing API it reads the record by its trimmed name, copies
    ''' the scalar properties into the controls and binds both tab grids without re-parsing, since
    ''' the record already holds its tabs. A failure is reported and leaves the form open with
    ''' whatever was filled.
    ''' </summary>
    Private Sub frmAdm_WebApi_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Setting the JSON boxes below raises TextChanged; with m_Ini set those handlers return
        ' early, so the ready flags stay true and OK stays enabled.
        m_Ini = True
        Try
            m_LstBL.Connect(SessionContext.ConnState, "", "")

            IniGrid()

            If sSelName = "" Then  ' New Form

            Else
                txtName.Text = sSelName

                m_OneRecord = m_LstBL.GetOne(Trim(sSelName))

                With m_OneRecord
                    txtApiUrl.Text = .ApiUrl
                    RequestRichBox.Text = .RequestData
                    ResponseRichBox.Text = .ResponseData
                    chkOtherCanUpd.Checked = .OtherCanDesign
                    chkDataSource.Checked = .IsDataSource
                    ' Marking the API as a data source is possible only when the response
                    ' structure has a SimpleTab; GoNextStep re-applies this rule after each
                    ' response parse.
                    chkDataSource.Enabled = Not (.ResponseTabs.SimpleTab Is Nothing)
                End With

                RequestBindTabGridData(False)
                ResBindTabGridData(False)
            End If

        Catch ex As Exception
            Call EchoError(ex, -1, "", 0)
        End Try

        m_Ini = False

    End Sub

    ''' <summary>
    ''' Builds the columns of the four grids. Zero-width columns carry ids, tab type and DtId that
    ''' later code reads by position, so the order of the AddCol calls fixes the indexes used
    ''' elsewhere, such as Col_TabPath = 3 and the type column 4.
    ''' </summary>
    Private Sub IniGrid()
        ' The data type list must be filled before SetDropDown attaches it to the field grids
        ' below.
        IniDataTypeCboData()

        With grdRequestTab
            .ClearCols()

            .AddCol("ApiTId", 0, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85614", "名称"), 120, MyGrid.CESEnum_GridColEditStyle.Edit, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85615", "路径"), 360, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("TabType", 0, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85616", "类型"), 100, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
        End With

        With grdRequestFld
            .ClearCols()

            .AddCol("ApiFId", 0, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85614", "名称"), 120, MyGrid.CESEnum_GridColEditStyle.Edit, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85615", "路径"), 240, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85616", "类型"), 100, MyGrid.CESEnum_GridColEditStyle.Cbo, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85617", "默认值"), 100, MyGrid.CESEnum_GridColEditStyle.Edit, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0

            .SetDropDown(Col_DataType, m_DropDwCboDataTypeLst)
            ' Check boxes on field rows let grdRequestFld_CellValueChanged copy one row's data
            ' type to every checked row.
            .ChkMultiSelect = True
        End With

        With grdResponseTab
            .ClearCols()

            .AddCol("ApiTId", 0, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85614", "名称"), 120, MyGrid.CESEnum_GridColEditStyle.Edit, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85615", "路径"), 360, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("TabType", 0, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85616", "类型"), 100, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol("DtId", 0, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
        End With

        With grdResponseFld
            .ClearCols()

            .AddCol("ApiFId", 0, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85614", "名称"), 120, MyGrid.CESEnum_GridColEditStyle.Edit, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85615", "路径"), 200, MyGrid.CESEnum_GridColEditStyle.Txt, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85616", "类型"), 100, MyGrid.CESEnum_GridColEditStyle.Cbo, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85618", "成功返回码"), 100, MyGrid.CESEnum_GridColEditStyle.Edit, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .AddCol(DpiScaler.LocalizeText("85619", "是否展示项"), 0, MyGrid.CESEnum_GridColEditStyle.Chk, MyGrid.CESEnum_GridColDataType.Str,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0

            .SetDropDown(Col_DataType, m_DropDwCboDataTypeLst)
            .ChkMultiSelect = True
        End With

        ' Starts the currently selected side on its JSON text page.
        ChangeActivePage(1)
    End Sub

    ''' <summary>
    ''' Fills the data type drop-down from the data domains. Identity domains are skipped. Because
    ''' AndAlso binds tighter than OrElse, the test keeps Text domains only when their location is
    ''' Core and keeps Number and Bool domains at any location. On a service failure the error is
    ''' shown and the list stays empty.
    ''' </summary>
    Private Sub IniDataTypeCboData()
        Try
            m_DataDomainLst = TemplateService.GetDataDomains()
        Catch ex As Exception
            Call EchoError(ex, -1, "", 0)
            Return
        End Try

        For i As Integer = 0 To m_DataDomainLst.Count - 1
            Dim oDt As ESDataDomain = m_DataDomainLst.Item(i)
            If Not oDt.IsIdentity Then
                If oDt.BaseType = CESEnum_BaseType.Text AndAlso oDt.LocType = CESEnum_LocType.Core _
                OrElse (oDt.BaseType = CESEnum_BaseType.Number OrElse oDt.BaseType = CESEnum_BaseType.Bool) Then

                    m_DropDwCboDataTypeLst.Add(New CboItem(oDt.Name, oDt.Name))

                    ' Once set to a nonzero index it no longer changes, so for kept entries
                    ' Number, Bool, Text, Text the default becomes index 2.
                    If oDt.BaseType = CESEnum_BaseType.Text AndAlso m_DropDwCboDateTypeIdx = 0 Then
                        m_DropDwCboDateTypeIdx = m_DropDwCboDataTypeLst.Count - 1
                    End If
                End If
            End If
            oDt = Nothing
        Next
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the form and the in-memory record, shows the first problem found and returns False.
    ''' It reads m_OneRecord, so grid edits must be flushed by ResTabChkFlds and GridMapData before
    ''' it runs, as btnOK_Click does.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        Dim bExistsSuccCode As Boolean

        If PubFunc.ClearSpecChar(txtName.Text) = "" Then
            Call EchoError(-1, DpiScaler.LocalizeText("85620", "请输入WebApi名称"), "", True, 0)
            Return False
        End If

        If String.IsNullOrEmpty(txtApiUrl.Text) Then
            Call EchoError(-1, DpiScaler.LocalizeText("85621", "请输入请求地址"), "", True, 0)
            Return False
        End If

        If String.IsNullOrEmpty(RequestRichBox.Text) Then
            Call EchoError(-1, DpiScaler.LocalizeText("85622", "请输入请求数据格式"), "", True, 0)
            Return False
        End If

        ' This counts the rows of the field grid currently on screen, not the fields held by the
        ' record.
        If grdRequestFld.RowCount = 0 Then
            Call EchoError(-1, DpiScaler.LocalizeText("85623", "请求数据格式不包含任何字段，请确认请求数据格式是否正确"), "", True, 0)
            Return False
        End If

        Dim sFldNames, sTabNames As String

        ' The dot test reads the raw text, before ClearSpecChar is applied at save time.
        If txtName.Text.Contains(".") Then
            Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85624", "WebApi名称中不能包含 @"), New Object() {"."}), "", True, 0)
            Return False
        End If

        ' sTabNames is not reset between the request and response loops, so a tab name must be
        ' unique across both sides; a request tab and a response tab both named Data fail in the
        ' response loop.
        sTabNames = ""
        '检查名称和默认值
        For Each oTab As ESWebApiTab In m_OneRecord.RequestTabs
            If String.IsNullOrEmpty(oTab.TabName) Then
                Call EchoError(-1, DpiScaler.LocalizeText("85625", "请输入数据结构名称"), "", True, 0)
                Return False
            End If

            If oTab.TabName.Length > 50 Then
                Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {oTab.TabName, 50}), "", True, 0)
                Return False
            End If

            If PubFunc.ItemExists(oTab.TabName, sTabNames, ",") Then
                Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {oTab.TabName}), "", True, 0)
                Return False
            End If
            PubFunc.AppItemToList(oTab.TabName, sTabNames, ",", False)

            ' Field names only need to be unique inside one tab, so the list restarts for each
            ' tab.
            sFldNames = ""

            For Each oFld As ESWebApiFld In oTab.Flds
                If String.IsNullOrEmpty(oFld.FldName) Then
                    Call EchoError(-1, DpiScaler.LocalizeText("85625", "请输入数据结构名称"), "", True, 0)
                    Return False
                End If

                If oFld.FldName.Length > 50 Then
                    Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {oFld.FldName, 50}), "", True, 0)
                    Return False
                End If

                If PubFunc.ItemExists(oFld.FldName, sFldNames, ",") Then
                    Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {oFld.FldName}), "", True, 0)
                    Return False
                End If
                PubFunc.AppItemToList(oFld.FldName, sFldNames, ",", False)

                ' Default values are length-checked only for request fields; response fields carry
                ' a success code instead.
                If oFld.DefaultVal.Length > 200 Then
                    Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85628", "默认值 @ 的长度不能大于 @"), New Object() {oFld.DefaultVal, 200}), "", True, 0)
                    Return False
                End If
            Next
        Next

        sFldNames = ""
        '检查名称和成功返回码
        For Each oTab As ESWebApiTab In m_OneRecord.ResponseTabs
            If String.IsNullOrEmpty(oTab.TabName) Then
                Call EchoError(-1, DpiScaler.LocalizeText("85625", "请输入数据结构名称"), "", True, 0)
                Return False
            End If

            If oTab.TabName.Length > 50 Then
                Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {oTab.TabName, 50}), "", True, 0)
                Return False
            End If

            If PubFunc.ItemExists(oTab.TabName, sTabNames, ",") Then
                Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {oTab.TabName}), "", True, 0)
                Return False
            End If
            PubFunc.AppItemToList(oTab.TabName, sTabNames, ",", False)

            sFldNames = ""
            For Each oFld As ESWebApiFld In oTab.Flds
                If String.IsNullOrEmpty(oFld.FldName) Then
                    Call EchoError(-1, DpiScaler.LocalizeText("85625", "请输入数据结构名称"), "", True, 0)
                    Return False
                End If

                If oFld.FldName.Length > 50 Then
                    Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {oFld.FldName, 50}), "", True, 0)
                    Return False
                End If

                If PubFunc.ItemExists(oFld.FldName, sFldNames, ",") Then
                    Call EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {oFld.FldName}), "", True, 0)
                    Return False
                End If
                PubFunc.AppItemToList(oFld.FldName, sFldNames, ",", False)

                ' bExistsSuccCode spans all response tabs, so at most one response field in the
                ' whole response may carry a success code; the second non-empty code found fails.
                If bExistsSuccCode AndAlso Not String.IsNullOrEmpty(oFld.SuccCode) Then
                    Call EchoError(-1, DpiScaler.LocalizeText("85629", "只能有一个字段设置成功返回码"), "", True, 0)
                    Return False
                End If
                If Not String.IsNullOrEmpty(oFld.SuccCode) Then
                    bExistsSuccCode = True
                End If
            Next
        Next

        ' Whenever a response tab exists, exactly one success code is therefore required; an API
        ' with no response tabs skips this.
        If m_OneRecord.ResponseTabs.Count > 0 AndAlso Not bExistsSuccCode Then
            Call EchoError(-1, DpiScaler.LocalizeText("85630", "请设置成功返回码"), "", True, 0)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Saves the record in a fixed order: tab names and DtId go back to the record, the visible
    ''' field grid is flushed to the tab at m_CurApiPath, validation runs against the updated
    ''' record, the repository checks uniqueness, and finally Add or Update is chosen by whether the
    ''' form opened with a name.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim sMsg As String

        Try
            ResTabChkFlds()

            ' Refreshes m_CurApiPath from the current row of the visible side so GridMapData
            ' targets the tab whose fields are on screen; the other side is flushed by
            ' SSTab1_SelectedIndexChanged when the user leaves it.
            If SelectedResRequest() Then
                If grdRequestTab.RowCount > 0 Then m_CurApiPath = grdRequestTab.Text(grdRequestTab.CurrentRowIndex, Col_TabPath)
            ElseIf grdResponseTab.RowCount > 0 Then
                m_CurApiPath = grdResponseTab.Text(grdResponseTab.CurrentRowIndex, Col_TabPath)
            End If
            GridMapData(CBool(SelectedResRequest()))

            If Not ValidateInput() Then Return

            sMsg = ""

            With m_OneRecord
                .Name = PubFunc.ClearSpecChar(txtName.Text)
                .ClassId = hSelClassId
                .ApiUrl = txtApiUrl.Text
                .OtherCanDesign = chkOtherCanUpd.Checked
                ' Stored as 1 only when the box is both checked and enabled, that is, when the
                ' response has a SimpleTab.
                .IsDataSource = If(chkDataSource.Checked AndAlso chkDataSource.Enabled, 1, 0)
            End With

            If Not m_LstBL.CheckUnique(m_OneRecord, sMsg) Then
                Call EchoError(-1, sMsg, "", True, 0)
                Return
            End If

            If sSelName = "" Then
                If Not m_LstBL.Add(m_OneRecord, False) Then
                    Call EchoError(m_LstBL.ErrInfo, 0)
                    Return
                End If
            Else
                If Not m_LstBL.Update(m_OneRecord) Then
                    Call EchoError(m_LstBL.ErrInfo, 0)
                    Return
                End If
            End If

            ' ShowAndReturn returns this cleaned name, which differs from the typed text whenever
            ' ClearSpecChar removed characters.
            sSelName = m_OneRecord.Name
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Call EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Both file buttons share one routine; which JSON box receives the file depends on the
    ''' selected page of SSTab1, not on the button pressed.
    ''' </summary>
    Private Sub btnFileRequest_Click(sender As Object, e As EventArgs) Handles btnFileRequest.Click
        OpenFileSelct()
    End Sub

    Private Sub btnFileResponse_Click(sender As Object, e As EventArgs) Handles btnFileResponse.Click
        OpenFileSelct()
    End Sub

    ''' <summary>
    ''' Shows the file dialog on a separate single-threaded apartment thread, which the common
    ''' dialog needs, and blocks on Join until it closes, so m_OpenFilePath is set before it is read
    ''' below. A non-empty path then loads the file into the JSON box of the visible side.
    ''' </summary>
    Private Sub OpenFileSelct()
        Dim oOpenFileThrd As New System.Threading.Thread(AddressOf OpenFileMyThread)

        oOpenFileThrd.SetApartmentState(Threading.ApartmentState.STA)

        oOpenFileThrd.Start()
        oOpenFileThrd.Join()

        If m_OpenFilePath <> "" Then MakeJson()
    End Sub

    Private Sub OpenFileMyThread()
        Dim openDialog As New OpenFileDialog
        openDialog.Filter = "(*.txt)|*.txt"
        openDialog.CheckFileExists = True
        If openDialog.ShowDialog() = DialogResult.OK Then
            m_OpenFilePath = openDialog.FileName
        Else
            m_OpenFilePath = ""
        End If

    End Sub

    ''' <summary>
    ''' Reads the whole text file into the request or response box. Setting the text raises
    ''' TextChanged, which clears that side's ready flag and disables OK until GoNextStep parses the
    ''' new JSON. The reader is closed in Finally even when reading fails.
    ''' </summary>
    Private Sub MakeJson()
        Dim oFileStreamTer As IO.StreamReader = Nothing
        Try
            oFileStreamTer = IO.File.OpenText(m_OpenFilePath)
            Dim sFileContens As String
            sFileContens = oFileStreamTer.ReadToEnd
            If SelectedResRequest() Then
                RequestRichBox.Text = sFileContens
            Else
                ResponseRichBox.Text = sFileContens
            End If
        Catch ex As Exception
            Call EchoError(ex, -1, "", 0)
        Finally
            Try
                If oFileStreamTer IsNot Nothing Then oFileStreamTer.Close()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' True when the request page (index 0) is selected; the result is a boxed Boolean, so callers
    ''' use it directly in If or pass it through CBool.
    ''' </summary>
    Private Function SelectedResRequest() As Object
        Return SSTab1.SelectedIndex = 0
    End Function

    ''' <summary>
    ''' Switches only the side currently selected in SSTab1: page 1 shows the JSON text panel with
    ''' Prev disabled, page 2 shows the tab and field grids with Next disabled. Any other value
    ''' changes nothing.
    ''' </summary>
    Private Sub ChangeActivePage(iPgIndex As Integer)
        If SelectedResRequest() Then
            If iPgIndex = 1 Then
                pnlRequestTab.Visible = False
                pnlRequestData.Visible = True

                btnRequestPrev.Enabled = False
                btnRequestNext.Enabled = True
            ElseIf iPgIndex = 2 Then
                pnlRequestTab.Visible = True
                pnlRequestData.Visible = False

                btnRequestPrev.Enabled = True
                btnRequestNext.Enabled = False
            End If
        Else
            If iPgIndex = 1 Then
                pnlResponseTab.Visible = False
                pnlResponseData.Visible = True

                btnResponsePrev.Enabled = False
                btnResponseNext.Enabled = True
            ElseIf iPgIndex = 2 Then
                pnlResponseTab.Visible = True
                pnlResponseData.Visible = False

                btnResponsePrev.Enabled = True
                btnResponseNext.Enabled = False
            End If
        End If
    End Sub

#Region "请求的Tab和字段Grid"

    ''' <summary>
    ''' Column positions of grdRequestTab, matching the order of its AddCol calls and the index 3
    ''' used for the tab path.
    ''' </summary>
    Private Enum RequestTabColumn
        ApiTId = 1
        TabName = 2
        TabPath = 3
        TabType = 4
        TabTypeName = 5
    End Enum

    ''' <summary>
    ''' Column positions of grdRequestFld; position 5 holds the default value where the response
    ''' grid holds the success code.
    ''' </summary>
    Private Enum RequestFieldColumn
        ApiFId = 1
        FldName = 2
        FldPath = 3
        DataType = 4
        DefaultVal = 5
    End Enum

    ''' <summary>
    ''' Returns to the JSON text without re-parsing; edits already in the grids and record are kept.
    ''' </summary>
    Private Sub btnRequestPrev_Click(sender As Object, e As EventArgs) Handles btnRequestPrev.Click
        ChangeActivePage(1)
    End Sub

    ''' <summary>
    ''' Parses the request JSON if it changed, then shows the grids.
    ''' </summary>
    Private Sub btnRequestNext_Click(sender As Object, e As EventArgs) Handles btnRequestNext.Click
        GoNextStep()
    End Sub

#End Region

#Region "返回Tab和字段Grid"

    ''' <summary>
    ''' Column positions of grdResponseTab; TabType at 4 is what grdResponseTab_SelectionChanged
    ''' tests and DtId at 6 is what ResTabChkFlds reads back.
    ''' </summary>
    Private Enum ResponseTabColumn
        ApiTId = 1
        TabName = 2
        TabPath = 3
        TabType = 4
        TabTypeName = 5
        DtId = 6
    End Enum

    ''' <summary>
    ''' Column positions of grdResponseFld, matching the Col_ constants at the top of the class.
    ''' </summary>
    Private Enum ResponseFieldColumn
        ApiFId = 1
        FldName = 2
        FldPath = 3
        DataType = 4
        SuccCode = 5
        IsShow = 6
    End Enum

    ''' <summary>
    ''' Returns to the response JSON text without re-parsing.
    ''' </summary>
    Private Sub btnResponsePrev_Click(sender As Object, e As EventArgs) Handles btnResponsePrev.Click
        ChangeActivePage(1)
    End Sub

    ''' <summary>
    ''' Parses the response JSON if it changed, then shows the grids.
    ''' </summary>
    Private Sub btnResponseNext_Click(sender As Object, e As EventArgs) Handles btnResponseNext.Click
        GoNextStep()
    End Sub

#End Region

    ''' <summary>
    ''' Flushes the side being left: selecting index 1 writes the request field grid back, selecting
    ''' index 0 writes the response grid. m_CurApiPath is expected to still hold the tab path last
    ''' set on the side being left.
    ''' </summary>
    Private Sub SSTab1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SSTab1.SelectedIndexChanged
        If m_Ini Then Return
        GridMapData(SSTab1.SelectedIndex = 1)
    End Sub

    ''' <summary>
    ''' Order matters: the field grid still shows the previously selected tab, so GridMapData writes
    ''' it back under the old m_CurApiPath before the fields of the new row are bound and
    ''' m_CurApiPath moves to the new path. Errors are swallowed so a bad row does not break
    ''' selection.
    ''' </summary>
    Private Sub grdRequestTab_SelectionChanged(sender As Object, e As EventArgs) Handles grdRequestTab.SelectionChanged
        Try
            If m_Ini Then Exit Sub
            If grdRequestTab.RowCount = 0 Then Exit Sub
            GridMapData(True)
            RequestBindFldGridData()

            m_CurApiPath = grdRequestTab.Text(grdRequestTab.CurrentRowIndex, Col_TabPath)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same flush-then-bind order as the request side. Afterwards the success code column is shown
    ''' only when the selected tab's type column (index 4) holds 0, so success codes can be entered
    ''' only for fields of such tabs.
    ''' </summary>
    Private Sub grdResponseTab_SelectionChanged(sender As Object, e As EventArgs) Handles grdResponseTab.SelectionChanged
        Try
            If m_Ini Then Exit Sub
            If grdResponseTab.RowCount = 0 Then Exit Sub
            GridMapData(False)
            ResBindFldGridData()

            m_CurApiPath = grdResponseTab.Text(grdResponseTab.CurrentRowIndex, Col_TabPath)
            If grdResponseTab.Text(grdResponseTab.CurrentRowIndex, 4) = 0 Then
                grdResponseFld.Columns(grdResponseFld.RealColumnIndex(Col_SuccCode)).Visible = True
            Else
                grdResponseFld.Columns(grdResponseFld.RealColumnIndex(Col_SuccCode)).Visible = False
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The class picker updates hSelClassId and sSetClassPath by reference; the text box is
    ''' refreshed only when it returns True, while an add reported through bAdd is remembered for
    ''' ShowAndReturn either way.
    ''' </summary>
    Private Sub btnSelectBaseClass_Click(sender As Object, e As EventArgs) Handles SelectClassButton.Click
        Dim bAdd As Boolean = False
        '选择类
        If CMControl.ShowSelectWebApiDialog(hSelClassId, sSetClassPath, "", True, bAdd) Then StdClassTextBox.Text = sSetClassPath
        If bAdd Then
            hAddNew = True
        End If
    End Sub

    ''' <summary>
    ''' Bulk edit: a new data type in one row is copied to every other checked row, so checking rows
    ''' 0, 2 and 3 and changing row 2 sets rows 0 and 3 to the same type. Only the grid changes; the
    ''' record is updated when GridMapData next flushes.
    ''' </summary>
    Private Sub grdRequestFld_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdRequestFld.CellValueChanged
        If e.ColumnIndex = Col_DataType Then
            Dim sCboIndx As String = grdRequestFld.Text(e.RowIndex, Col_DataType)
            For i = 0 To grdRequestFld.RowCount - 1
                If grdRequestFld.Checked(i) AndAlso Not i = e.RowIndex Then
                    grdRequestFld.Text(i, Col_DataType) = sCboIndx
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same bulk copy of the data type for the response field grid.
    ''' </summary>
    Private Sub grdResponseFld_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grdResponseFld.CellValueChanged
        If e.ColumnIndex = Col_DataType Then
            Dim sCboIndx As String = grdResponseFld.Text(e.RowIndex, Col_DataType)
            For i = 0 To grdResponseFld.RowCount - 1
                If grdResponseFld.Checked(i) AndAlso Not i = e.RowIndex Then
                    grdResponseFld.Text(i, Col_DataType) = sCboIndx
                End If
            Next
        End If
    End Sub

    ' 请求json改动
    Private Sub RequestRichBox_TextChanged(sender As Object, e As EventArgs) Handles RequestRichBox.TextChanged
        ' Edits while loading are ignored; a real edit means the request tabs no longer match the
        ' text, so OK is blocked until Next re-parses.
        If m_Ini Then Return
        m_RequestDataRo = False
        ChkJuMp()
    End Sub

    ' 返回json改动
    Private Sub ResponseRichBox_TextChanged(sender As Object, e As EventArgs) Handles ResponseRichBox.TextChanged
        ' A real edit leaves the response tabs out of date, so OK is blocked until Next re-parses
        ' the response.
        If m_Ini Then Return
        m_ResponseDataRo = False
        ChkJuMp()
    End Sub

    ''' <summary>
    ''' OK requires both sides to have been parsed after their last edit.
    ''' </summary>
    Private Sub ChkJuMp()
        btnOK.Enabled = m_RequestDataRo AndAlso m_ResponseDataRo
    End Sub

    ''' <summary>
    ''' Moves the selected side from JSON text to grids. The name is required and copied to the
    ''' record first. JSON is parsed only when the text differs from what the record stored, so
    ''' returning to the grids without edits keeps earlier field settings; a parse failure shows the
    ''' record's error and stays on the text page.
    ''' </summary>
    Private Sub GoNextStep()
        If PubFunc.ClearSpecChar(txtName.Text) = "" Then
            Call EchoError(-1, DpiScaler.LocalizeText("85620", "请输入WebApi名称"), "", True, 0)
            Return
        End If

        m_OneRecord.Name = PubFunc.ClearSpecChar(txtName.Text)

        If SelectedResRequest() Then  ' 请求
            If String.IsNullOrEmpty(RequestRichBox.Text) Then
                Call EchoError(-1, DpiScaler.LocalizeText("85622", "请输入请求数据格式"), "", True, 0)
                Return
            End If

            '先判断JSON是否有改动,再处理
            If RequestRichBox.Text <> m_OneRecord.RequestData Then
                If Not m_OneRecord.JsonValueTraverse(RequestRichBox.Text, True) Then
                    Call EchoError(m_OneRecord.ErrInfo, 0)
                    Return
                End If
                RequestBindTabGridData(True)
            End If

            m_RequestDataRo = True
        Else
            ' Option Compare Text makes this comparison ignore case, so a change that only alters
            ' letter case does not trigger a re-parse; the same holds for the request check above.
            If ResponseRichBox.Text <> m_OneRecord.ResponseData Then
                If Not m_OneRecord.JsonValueTraverse(ResponseRichBox.Text, False) Then
                    Call EchoError(m_OneRecord.ErrInfo, 0)
                    Return
                End If
                ResBindTabGridData(True)
            End If

            m_ResponseDataRo = True
            ' A response without a SimpleTab cannot be a data source, so the box is also cleared
            ' to keep an earlier check from being saved.
            chkDataSource.Enabled = Not (m_OneRecord.ResponseTabs.SimpleTab Is Nothing)
            If Not chkDataSource.Enabled Then
                chkDataSource.Checked = False
            End If
        End If

        ChkJuMp()

        ChangeActivePage(2)
    End Sub

    ''' <summary>
    ''' Refills grdRequestTab from the record with events suppressed. With bChange True, after a
    ''' fresh parse, each tab row is selected in turn, its fields are bound and GridMapData writes
    ''' them straight back, so fields get a data type even in tabs the user never opens. With three
    ''' tabs, each is visited once before row 0 is selected and shown.
    ''' </summary>
    Private Sub RequestBindTabGridData(Optional ByVal bChange As Boolean = False)
        m_Ini = True

        grdRequestTab.RowCount = 0

        ' With no tabs both grids are cleared and m_Ini is reset here, because this early return
        ' skips the normal exit below.
        If m_OneRecord.RequestTabs.Count = 0 Then
            grdRequestFld.RowCount = 0
            m_Ini = False
            Return

        Else
            grdRequestTab.RowCount = m_OneRecord.RequestTabs.Count

            ' iw starts at 0 as VB initializes locals and advances once per tab, so grid rows
            ' follow collection order.
            Dim iw As Integer
            For Each oTab As ESWebApiTab In m_OneRecord.RequestTabs
                grdRequestTab.SetRow(iw, oTab.ApiTId, oTab.TabName, oTab.TabPath, CInt(oTab.TabType), oTab.TabTypeName)

                If bChange Then ' 有结构改动
                    grdRequestTab.SelectedRow(iw)
                    m_CurApiPath = grdRequestTab.Text(iw, 3)
                    RequestBindFldGridData()
                    GridMapData(True)
                End If
                iw += 1
            Next
        End If

        ' Row 0 becomes current and its path the active one, so the field grid and later flushes
        ' start from the first tab.
        grdRequestTab.SelectedRow(0)
        m_CurApiPath = grdRequestTab.Text(0, 3)

        RequestBindFldGridData()

        m_Ini = False
    End Sub

    '设置绑定fld的grid
    Private Sub RequestBindFldGridData()
        ' Shows the fields of the tab in the current row of grdRequestTab, found by its path. Each
        ' row starts unchecked, and a blank data type is shown as the default entry from
        ' m_DropDwCboDataTypeLst. Errors are swallowed, which can leave the grid partly filled.
        Try
            grdRequestFld.RowCount = 0

            If m_OneRecord.RequestTabs.Count = 0 Then
                Return
            End If

            If grdRequestTab.RowCount = 0 Then Exit Sub

            Dim oTab As ESWebApiTab = m_OneRecord.RequestTabs.GetTabByPath(grdRequestTab.Text(grdRequestTab.CurrentRowIndex, Col_TabPath))
            If oTab Is Nothing Then
                Return
            End If

            grdRequestFld.RowCount = oTab.Flds.Count

            Dim i As Integer

            For Each oFld As ESWebApiFld In oTab.Flds
                grdRequestFld.SetRow(i, False, oFld.ApiFId, oFld.FldName, oFld.FldPath,
                                    IIf(Trim(oFld.DataType) = "", CType(m_DropDwCboDataTypeLst(m_DropDwCboDateTypeIdx), CboItem).Item, Trim(oFld.DataType)), oFld.DefaultVal)
                i += 1
            Next
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Response counterpart of RequestBindTabGridData that also carries each tab's DtId into the
    ''' last column; with bChange True every tab is visited so its fields receive types before row 0
    ''' is shown.
    ''' </summary>
    Private Sub ResBindTabGridData(Optional ByVal bChange As Boolean = False)
        m_Ini = True

        grdResponseTab.RowCount = 0

        If m_OneRecord.ResponseTabs.Count = 0 Then
            grdResponseFld.RowCount = 0
            m_Ini = False
            Return
        Else
            grdResponseTab.RowCount = m_OneRecord.ResponseTabs.Count

            Dim i As Integer

            For Each oTab As ESWebApiTab In m_OneRecord.ResponseTabs
                grdResponseTab.SetRow(i, oTab.ApiTId, oTab.TabName, oTab.TabPath, CInt(oTab.TabType),
                                      oTab.TabTypeName, oTab.DtId)

                If bChange Then ' 有结构改动
                    grdResponseTab.SelectedRow(i)

                    m_CurApiPath = grdResponseTab.Text(i, 3)
                    ResBindFldGridData()
                    GridMapData(False)
                End If

                i += 1
            Next
        End If

        grdResponseTab.SelectedRow(0)
        m_CurApiPath = grdResponseTab.Text(0, 3)

        ResBindFldGridData()

        m_Ini = False
    End Sub

    ''' <summary>
    ''' Shows the fields of the current response tab, including the success code and the IsShow
    ''' check value, using the same default type rule as the request grid.
    ''' </summary>
    Private Sub ResBindFldGridData()
        Try
            grdResponseFld.RowCount = 0

            If m_OneRecord.ResponseTabs.Count = 0 Then Return
            If grdResponseTab.RowCount = 0 Then Return

            Dim oTab As ESWebApiTab = m_OneRecord.ResponseTabs.GetTabByPath(grdResponseTab.Text(grdResponseTab.CurrentRowIndex, Col_TabPath))
            If oTab Is Nothing Then
                Return
            End If

            grdResponseFld.RowCount = oTab.Flds.Count

            Dim i As Integer

            For Each oFld As ESWebApiFld In oTab.Flds
                grdResponseFld.SetRow(i, False, oFld.ApiFId, oFld.FldName, oFld.FldPath,
                                      IIf(Trim(oFld.DataType) = "", CType(m_DropDwCboDataTypeLst(m_DropDwCboDateTypeIdx), CboItem).Item, Trim(oFld.DataType)), oFld.SuccCode, oFld.IsShow)
                i += 1
            Next
        Catch
        End Try
    End Sub

    '把当前字段Grid的值写回数据结构
    Private Sub GridMapData(ByVal br As Boolean)
        ' Writes the visible field grid back into the tab at m_CurApiPath; br True means the
        ' request side. Each row's field is found by its path in column 3 and its domain by the
        ' type name in column 4, whose base type, inner type and length are copied onto the field
        ' together with the name and either the default value or the success code and IsShow. Any
        ' exception ends the loop silently, leaving later rows unwritten.
        Try
            ' Without a current path there is no target tab, as before any tab grid has been
            ' bound.
            If String.IsNullOrEmpty(m_CurApiPath) Then Return

            Dim oNewDomain As ESDataDomain
            Dim oNewFld As ESWebApiFld
            Dim oNewTab As ESWebApiTab

            If br Then
                If grdRequestTab.RowCount = 0 Then Return
                If m_OneRecord.RequestTabs.Count = 0 Then Return

                oNewTab = m_OneRecord.RequestTabs.GetTabByPath(m_CurApiPath)
                If oNewTab Is Nothing Then Return

                For i As Integer = 0 To grdRequestFld.RowCount - 1
                    oNewFld = oNewTab.Flds.GetFldByPath(grdRequestFld.Text(i, 3))
                    oNewDomain = m_DataDomainLst.Item(grdRequestFld.Text(i, Col_DataType))

                    oNewFld.DataType = grdRequestFld.Text(i, 4)
                    oNewFld.BaseType = oNewDomain.BaseType
                    oNewFld.InnerType = oNewDomain.InnerType
                    oNewFld.L = oNewDomain.DataLen

                    oNewFld.DefaultVal = grdRequestFld.Text(i, 5)

                    ' Names are cleaned with ClearSpecChar as they are stored, so ValidateInput
                    ' checks the cleaned value.
                    oNewFld.FldName = PubFunc.ClearSpecChar(grdRequestFld.Text(i, 2))
                Next
            Else
                If grdResponseTab.RowCount = 0 Then Return
                If m_OneRecord.ResponseTabs.Count = 0 Then Return

                oNewTab = m_OneRecord.ResponseTabs.GetTabByPath(m_CurApiPath)
                If oNewTab Is Nothing Then Return

                For i As Integer = 0 To grdResponseFld.RowCount - 1
                    oNewFld = oNewTab.Flds.GetFldByPath(grdResponseFld.Text(i, Col_FldPath))
                    oNewDomain = m_DataDomainLst.Item(grdResponseFld.Text(i, Col_DataType))

                    oNewFld.DataType = grdResponseFld.Text(i, Col_DataType)
                    oNewFld.BaseType = oNewDomain.BaseType
                    oNewFld.InnerType = oNewDomain.InnerType
                    oNewFld.L = oNewDomain.DataLen

                    oNewFld.IsShow = CBool(grdResponseFld.Text(i, Col_IsShow))

                    oNewFld.FldName = PubFunc.ClearSpecChar(grdResponseFld.Text(i, Col_FldName))
                    oNewFld.SuccCode = grdResponseFld.Text(i, Col_SuccCode)
                Next
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Copies the edited tab names, cleaned by ClearSpecChar, for every row of both tab grids, and
    ''' each response tab's DtId from column 6, back into the record. It expects every grid path to
    ''' exist in the record; a missing one raises an exception that btnOK_Click catches and reports.
    ''' </summary>
    Private Sub ResTabChkFlds()
        Dim iRows As Integer = grdRequestTab.RowCount
        Dim oTab As ESWebApiTab

        If iRows > 0 Then
            For i As Integer = 0 To iRows - 1
                oTab = m_OneRecord.RequestTabs.GetTabByPath(grdRequestTab.Text(i, 3))
                oTab.TabName = PubFunc.ClearSpecChar(grdRequestTab.Text(i, 2))
            Next
        End If

        iRows = grdResponseTab.RowCount
        If iRows > 0 Then
            For j As Integer = 0 To iRows - 1
                oTab = m_OneRecord.ResponseTabs.GetTabByPath(grdResponseTab.Text(j, 3))
                oTab.TabName = PubFunc.ClearSpecChar(grdResponseTab.Text(j, 2))
                oTab.DtId = CInt(grdResponseTab.Text(j, 6))
            Next
        End If
    End Sub
End Class
End Namespace
