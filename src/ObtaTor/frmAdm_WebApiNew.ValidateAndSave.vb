' Validates and saves the wizard that edits a WebApi definition held in _currentApi. The Next and
' Previous handlers check only the section named by _currentStep before they move. The OK handler
' SaveWebApi runs RefreshTabsFromGrids, then ValidateInput for every section, then
' BuildFieldsFromGrids, then CheckUnique and finally Add or Update on _webApiRepo.
' BuildFieldsFromGrids needs RefreshTabsFromGrids to run first, because it finds request and
' response tabs by the TabPath cells that refresh rewrites. Option Compare Text makes every = and
' <> on strings here ignore case, but List.Contains and Dictionary.ContainsKey still compare with
' case.
Option Compare Text

Imports CommonModule
Imports ESBasic
Imports ESBasic.Helper
Imports ESWebModuleObjs
Imports ES_Cable_Model.WebApi
Imports ESBasic.ObjectManagement
Imports ESBasic.Constant
Imports ESBasic.Security
Imports System.Text.RegularExpressions

Namespace ObtaTor
Partial Public Class frmAdm_WebApiNew
    Inherits BaseDialogForm


    ''' <summary>
    ''' Set False by OnParseRequestDataClick before parsed request text is applied, and set True
    ''' again only by ApplyDataText's request branch, so it stays False if that apply fails.
    ''' </summary>
    Private _canUpdate As Boolean = True
    ''' <summary>
    ''' Starts True and is set True again whenever response data is applied through ApplyDataText.
    ''' </summary>
    Private _isDirty As Boolean = True
    ''' <summary>
    ''' Holds the ApiSection value of the wizard page being edited, as an integer. It picks which
    ''' section ValidateInput checks and which transition the Next and Previous handlers take.
    ''' </summary>
    Private _currentStep As Integer


    ''' <summary>
    ''' The default of -1 means "all sections". Any other value checks one section, and a value with
    ''' no block below, such as Response_Json or Def, returns True with no checks. Each failure
    ''' shows one localized message and returns False at once, so only the first problem is
    ''' reported.
    ''' </summary>
    Private Function ValidateInput(Optional [step] As frmAdm_WebApiNew.ApiSection = CType(-1, frmAdm_WebApiNew.ApiSection)) As Boolean

        If [step] = CType(-1, frmAdm_WebApiNew.ApiSection) OrElse [step] = frmAdm_WebApiNew.ApiSection.Base Then
            ' The name is judged after ClearSpecChar, so a name made only of characters that
            ' ClearSpecChar removes counts as empty.
            If PubFunc.ClearSpecChar(NameBox.Text) = "" Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85620", "请输入WebApi名称"), "", True, 0)
                Return False
            End If

            ' Only null or zero length is rejected here, so a URL of spaces passes this check.
            If String.IsNullOrEmpty(ApiUrlBox.Text) Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85621", "请输入请求地址"), "", True, 0)
                Return False
            End If

            ' Matches brace-wrapped word placeholders. m.Value includes the braces, so the 100
            ' limit counts them too: "{abc}" has length 5.
            Dim pattern As String = "{\w+}"
            Dim pathRegex As Regex = New Regex(pattern)
            Dim matchCol As MatchCollection = pathRegex.Matches(ApiUrlBox.Text)
            If matchCol.Count > 0 Then
                For Each m As Match In matchCol
                    If m.Value.Length > 100 Then
                        ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85671", "Path变量 @ 的长度不能大于 @"), New Object() {m.Value, 100}), "", True, 0)
                        Return False
                    End If
                Next
            End If

            ' The dot test runs on the raw text, not on the cleaned name used for saving.
            If (NameBox.Text.Contains(".")) Then
                ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85624", "WebApi名称中不能包含 @"), New Object() {"."}), "", True, 0)
                Return False
            End If
        End If

        ' Maps each subset name to the tab path first seen for it. A name may repeat only with the
        ' same path: ("Order","/a") twice passes, but a later ("Order","/b") fails.
        Dim flds As New Dictionary(Of String, String)
        ' Keys are tabPath & fldName, so the same display name is allowed under different tab
        ' paths but not twice under one path.
        Dim fldNamesForRequestParams As New List(Of String)
        Dim fldNameForRequestParamAlias As New List(Of String)
        If ([step] = CType(-1, frmAdm_WebApiNew.ApiSection) OrElse [step] = frmAdm_WebApiNew.ApiSection.Request_Param) Then
            For i As Integer = 0 To RequestGrid.RowCount - 1
                Dim tabName As String = RequestGrid.Text(i, ParamGridColumn.TabName)
                Dim tabPath As String = RequestGrid.Text(i, ParamGridColumn.TabPath)
                Dim fldName As String = RequestGrid.Text(i, ParamGridColumn.FldName)
                Dim fldAlias As String = RequestGrid.Text(i, ParamGridColumn.FldPath)
                Dim defaultVal As String = RequestGrid.Text(i, ParamGridColumn.DefaultVal)

                If String.IsNullOrEmpty(tabName) Then
                    ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85638", "请输入子集名称"), "", True, 0)
                    Return False
                End If

                If tabName.Length > 200 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {tabName, 200}), "", True, 0)
                    Return False
                End If

                ' ContainsKey is case-sensitive, while <> follows Option Compare Text, so paths
                ' that differ only in case count as the same path here.
                If flds.ContainsKey(tabName) AndAlso flds.Item(tabName) <> tabPath Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {tabName}), "", True, 0)
                    Return False
                End If

                If Not flds.ContainsKey(tabName) Then
                    flds.Add(tabName, tabPath)
                End If

                If String.IsNullOrEmpty(fldName) Then
                    ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85639", "请输入参数显示名"), "", True, 0)
                    Return False
                End If

                If fldName.Length > 100 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {fldName, 100}), "", True, 0)
                    Return False
                End If
                ' List.Contains compares with case, so "Id" and "id" under one path both pass.
                If fldNamesForRequestParams.Contains(tabPath & fldName) Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {fldName}), "", True, 0)
                    Return False
                End If
                fldNamesForRequestParams.Add(tabPath & fldName)

                ' The alias is the FldPath column, and it must also be unique within its tab path.
                If fldNameForRequestParamAlias.Contains(tabPath & fldAlias) Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {fldAlias}), "", True, 0)
                    Return False
                End If
                fldNameForRequestParamAlias.Add(tabPath & fldAlias)

                If defaultVal.Length > 200 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85628", "默认值 @ 的长度不能大于 @"), New Object() {defaultVal, 200}), "", True, 0)
                    Return False
                End If
            Next

        End If

        ' The lists are reset so header rows are checked for duplicates only against each other,
        ' not against request parameters.
        fldNamesForRequestParams = New List(Of String)
        fldNameForRequestParamAlias = New List(Of String)
        ' Header rows get no subset-name checks; BuildFieldsFromGrids puts them all in one
        ' "headers" tab.
        If ([step] = CType(-1, frmAdm_WebApiNew.ApiSection) OrElse [step] = frmAdm_WebApiNew.ApiSection.Request_Headers) Then
            For i As Integer = 0 To RequestHeadersGrid.RowCount - 1
                Dim tabName As String = RequestHeadersGrid.Text(i, ParamGridColumn.TabName)
                Dim tabPath As String = RequestHeadersGrid.Text(i, ParamGridColumn.TabPath)
                Dim fldName As String = RequestHeadersGrid.Text(i, ParamGridColumn.FldName)
                Dim fldAlias As String = RequestHeadersGrid.Text(i, ParamGridColumn.FldPath)
                Dim defaultVal As String = RequestHeadersGrid.Text(i, ParamGridColumn.DefaultVal)

                If String.IsNullOrEmpty(fldName) Then
                    ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85639", "请输入参数显示名"), "", True, 0)
                    Return False
                End If

                If fldName.Length > 100 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {fldName, 100}), "", True, 0)
                    Return False
                End If
                If fldNamesForRequestParams.Contains(tabPath & fldName) Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {fldName}), "", True, 0)
                    Return False
                End If
                fldNamesForRequestParams.Add(tabPath & fldName)

                If fldNameForRequestParamAlias.Contains(tabPath & fldAlias) Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {fldAlias}), "", True, 0)
                    Return False
                End If
                fldNameForRequestParamAlias.Add(tabPath & fldAlias)

                If defaultVal.Length > 200 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85628", "默认值 @ 的长度不能大于 @"), New Object() {defaultVal, 200}), "", True, 0)
                    Return False
                End If
            Next
        End If

        ' The lists are reset again so query rows are checked only among themselves.
        fldNamesForRequestParams = New List(Of String)
        fldNameForRequestParamAlias = New List(Of String)
        If ([step] = CType(-1, frmAdm_WebApiNew.ApiSection) OrElse [step] = frmAdm_WebApiNew.ApiSection.Request_Query) Then
            For i As Integer = 0 To RequestQueryGrid.RowCount - 1
                Dim tabName As String = RequestQueryGrid.Text(i, ParamGridColumn.TabName)
                Dim tabPath As String = RequestQueryGrid.Text(i, ParamGridColumn.TabPath)
                Dim fldName As String = RequestQueryGrid.Text(i, ParamGridColumn.FldName)
                Dim fldAlias As String = RequestQueryGrid.Text(i, ParamGridColumn.FldPath)
                Dim defaultVal As String = RequestQueryGrid.Text(i, ParamGridColumn.DefaultVal)

                If String.IsNullOrEmpty(fldName) Then
                    ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85639", "请输入参数显示名"), "", True, 0)
                    Return False
                End If

                If fldName.Length > 100 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {fldName, 100}), "", True, 0)
                    Return False
                End If
                If fldNamesForRequestParams.Contains(tabPath & fldName) Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {fldName}), "", True, 0)
                    Return False
                End If
                fldNamesForRequestParams.Add(tabPath & fldName)

                If fldNameForRequestParamAlias.Contains(tabPath & fldAlias) Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {fldAlias}), "", True, 0)
                    Return False
                End If
                fldNameForRequestParamAlias.Add(tabPath & fldAlias)

                If defaultVal.Length > 200 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85628", "默认值 @ 的长度不能大于 @"), New Object() {defaultVal, 200}), "", True, 0)
                    Return False
                End If
            Next
        End If

        ' A fresh subset map and name list for the response grid; response rows get no
        ' alias-uniqueness check.
        flds = New Dictionary(Of String, String)
        Dim fldNames As New List(Of String)
        ' Besides the name rules, the response section requires exactly one row with a success
        ' condition whenever the grid has rows.
        If ([step] = CType(-1, frmAdm_WebApiNew.ApiSection) OrElse [step] = frmAdm_WebApiNew.ApiSection.Response_Param) Then
            Dim hasSucceCodeFld As Boolean = False
            For i As Integer = 0 To ResponseGrid.RowCount - 1
                Dim tabName As String = ResponseGrid.Text(i, ResponseGridColumn.TabName)
                Dim tabPath As String = ResponseGrid.Text(i, ResponseGridColumn.TabPath)
                Dim fldName As String = ResponseGrid.Text(i, ResponseGridColumn.FldName)
                Dim fldAlias As String = ResponseGrid.Text(i, ResponseGridColumn.FldPath)
                Dim succeCode As String = ResponseGrid.Text(i, ResponseGridColumn.SuccCode)

                If String.IsNullOrEmpty(tabName) Then
                    ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85638", "请输入子集名称"), "", True, 0)
                    Return False
                End If

                If tabName.Length > 200 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {tabName, 200}), "", True, 0)
                    Return False
                End If

                If flds.ContainsKey(tabName) AndAlso flds.Item(tabName) <> tabPath Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {tabName}), "", True, 0)
                    Return False
                End If

                If Not flds.ContainsKey(tabName) Then
                    flds.Add(tabName, tabPath)
                End If

                If String.IsNullOrEmpty(fldName) Then
                    ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85639", "请输入参数显示名"), "", True, 0)
                    Return False
                End If

                If fldName.Length > 100 Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85626", "名称 @ 的长度不能大于 @"), New Object() {fldName, 100}), "", True, 0)
                    Return False
                End If
                If fldNames.Contains(tabPath & fldName) Then
                    ErrorControl.EchoError(-1, DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("85627", "名称 @ 重复"), New Object() {fldName}), "", True, 0)
                    Return False
                End If
                fldNames.Add(tabPath & fldName)

                ' Example: rows 1 and 3 both have a SuccCode, so the flag set by row 1 makes row 3
                ' fail.
                If hasSucceCodeFld AndAlso Not String.IsNullOrEmpty(succeCode) Then
                    ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85629", "只能有一个字段设置成功条件"), "", True, 0)
                    Return False
                End If
                If Not String.IsNullOrEmpty(succeCode) Then
                    hasSucceCodeFld = True
                End If
            Next
            ' An empty response grid passes without any success condition.
            If ResponseGrid.RowCount > 0 AndAlso Not hasSucceCodeFld Then
                ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85630", "请设置成功条件"), "", True, 0)
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Runs when the wizard's OK is pressed. Any failing step shows its message and returns,
    ''' leaving the dialog open; only a full save sets DialogResult.OK and closes.
    ''' </summary>
    Private Sub SaveWebApi() Handles WizardBar.ok
        Try
            ' Refresh comes first so the TabPath cells match the tabs that ValidateInput and
            ' BuildFieldsFromGrids rely on.
            Me.RefreshTabsFromGrids()

            If Not Me.ValidateInput() Then
                Return
            End If

            ' Grid values are copied into _currentApi only after every section has passed
            ' validation.
            Me.BuildFieldsFromGrids()

            Dim msg As String = ""
            ' IsDataSource is True only when the check box is both checked and enabled.
            ' ApplyDataText enables it only when the response produced tabs.
            With _currentApi
                .Name = PubFunc.ClearSpecChar(Me.NameBox.Text)
                .ClassId = _classId
                .ApiUrl = Me.ApiUrlBox.Text
                .Method = Me.MethodCombo.SelectedItem
                .OtherCanDesign = Me.OtherCanUpdateCheck.Checked
                .IsDataSource = (Me.DataSourceCheck.Checked AndAlso Me.DataSourceCheck.Enabled)

            End With

            ' CheckUnique fills msg with the reason when it rejects the definition.
            If Not _webApiRepo.CheckUnique(_currentApi, msg) Then
                ErrorControl.EchoError(-1, msg, "", True, 0)
                Return
            End If

            ' An empty _originalName marks a new API, which is added; otherwise the existing one
            ' is updated.
            If _originalName = "" Then
                If Not Me._webApiRepo.Add(_currentApi, False) Then
                    ErrorControl.EchoError(_webApiRepo.ErrInfo, 0)
                    Return
                End If
            Else
                If Not Me._webApiRepo.Update(_currentApi) Then
                    ErrorControl.EchoError(_webApiRepo.ErrInfo, 0)
                    Return
                End If
            End If

            ' The saved name becomes _originalName, so a later save updates rather than adds.
            _originalName = Me._currentApi.Name
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            ' Any exception from the steps above is shown as a message instead of propagating, and
            ' the dialog stays open.
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' CheckRequiredFlags sets the two flags that say whether the request or response data source
    ''' changed. For each changed side, the grid's FldPath values go to RefreshJson, and if it
    ''' succeeds each row's TabPath and TabType are rewritten from the tab that owns that field
    ''' path, and Manual is reset to 0.
    ''' </summary>
    Private Sub RefreshTabsFromGrids()
        Dim isRequestDataSourceModified As Boolean
        Dim isResponseDataSourceModified As Boolean
        Me.CheckRequiredFlags(isRequestDataSourceModified, isResponseDataSourceModified)
        If isRequestDataSourceModified OrElse isResponseDataSourceModified Then
            Dim lst As New List(Of String)
            If (isRequestDataSourceModified) Then
                For i As Integer = 0 To Me.RequestGrid.RowCount - 1
                    lst.Add(Me.RequestGrid.Text(i, ParamGridColumn.FldPath))
                Next
                ' The second argument picks the side: True for request, False for response.
                If Me._currentApi.RefreshJson(lst, True) Then
                    If (isRequestDataSourceModified) Then
                        For i As Integer = 0 To Me.RequestGrid.RowCount - 1
                            ' The tab is looked up by the row's field path, not by its old
                            ' TabPath, because the old TabPath may no longer exist after the
                            ' refresh.
                            Dim tab As ESWebApiTab = Me._currentApi.RequestTabs.GetTabByFldPath(Me.RequestGrid.Text(i, ParamGridColumn.FldPath))
                            Me.RequestGrid.Text(i, ParamGridColumn.TabPath) = tab.TabPath
                            Me.RequestGrid.Text(i, ParamGridColumn.TabType) = CInt(tab.TabType)
                            Me.RequestGrid.Text(i, ParamGridColumn.Manual) = 0
                        Next
                    End If
                End If
            End If
            ' A new list so the response refresh gets only response field paths.
            lst = New List(Of String)
            If (isResponseDataSourceModified) Then
                For i As Integer = 0 To Me.ResponseGrid.RowCount - 1
                    lst.Add(Me.ResponseGrid.Text(i, ResponseGridColumn.FldPath))
                Next
                If Me._currentApi.RefreshJson(lst, False) Then
                    If (isResponseDataSourceModified) Then
                        For i As Integer = 0 To Me.ResponseGrid.RowCount - 1
                            Dim tab As ESWebApiTab = Me._currentApi.ResponseTabs.GetTabByFldPath(Me.ResponseGrid.Text(i, ResponseGridColumn.FldPath))
                            Me.ResponseGrid.Text(i, ResponseGridColumn.TabPath) = tab.TabPath
                            Me.ResponseGrid.Text(i, ResponseGridColumn.TabType) = CInt(tab.TabType)
                            Me.ResponseGrid.Text(i, ResponseGridColumn.Manual) = 0
                        Next
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Request parameter rows and response rows update tabs and fields that already exist, found by
    ''' path. Headers, query and path parameters are rebuilt: their field lists are cleared and
    ''' filled again in grid or URL order, and old field objects are reused when they match.
    ''' </summary>
    Private Sub BuildFieldsFromGrids()
        '更新参数数据
        Dim tab As ESWebApiTab
        Dim fld As ESWebApiFld
        fld = Nothing
        Dim dataType As ESDataDomain
        Dim proRowCount As Integer = Me.RequestGrid.RowCount
        If proRowCount > 0 Then
            For i As Integer = 0 To proRowCount - 1
                ' The tab and field are looked up by the grid's TabPath and FldPath, so those
                ' cells must name items already in RequestTabs.
                tab = Me._currentApi.RequestTabs.GetTabByPath(Me.RequestGrid.Text(i, ParamGridColumn.TabPath))
                tab.TabName = PubFunc.ClearSpecChar(Me.RequestGrid.Text(i, ParamGridColumn.TabName))
                fld = tab.Flds.GetFldByPath(Me.RequestGrid.Text(i, ParamGridColumn.FldPath))
                ' The DataType cell is the key into _dataDomains, and the domain supplies
                ' BaseType, InnerType and length.
                dataType = Me._dataDomains.Item(Me.RequestGrid.Text(i, ParamGridColumn.DataType))
                fld.DataType = Me.RequestGrid.Text(i, ParamGridColumn.DataType)
                fld.BaseType = dataType.BaseType
                fld.InnerType = dataType.InnerType
                fld.L = dataType.DataLen
                fld.DefaultVal = Me.RequestGrid.Text(i, ParamGridColumn.DefaultVal)
                fld.FldName = PubFunc.ClearSpecChar(Me.RequestGrid.Text(i, ParamGridColumn.FldName))

                ' The cell text must convert with CBool, for example "True" or "1".
                fld.IgnoreQuotation = CBool(Me.RequestGrid.Text(i, ParamGridColumn.IgnoreQuotation))

            Next
        End If

        ' Header fields live in one tab that is created on first use.
        proRowCount = Me.RequestHeadersGrid.RowCount
        If proRowCount > 0 Then
            ' The old fields are copied before Clear so rows can reuse the matching objects and
            ' the values they already hold.
            Dim oldFlds() As ESWebApiFld = Nothing
            If Me._currentApi.RequestHeaders Is Nothing Then
                tab = New ESWebApiTab("headers", CESEnum_WebApiTabType.Params)
                tab.IsRequest = True
                tab.TabName = "headers"
                Me._currentApi.RequestHeaders = tab
            Else
                tab = Me._currentApi.RequestHeaders
                oldFlds = tab.Flds.ToArray()
                tab.Flds.Clear()
            End If

            For i As Integer = 0 To proRowCount - 1
                fld = Nothing
                If Not oldFlds Is Nothing Then
                    For Each oldFld As ESWebApiFld In oldFlds
                        ' The match is by FldPath with text comparison, so a path that differs
                        ' only in case reuses the old field.
                        If oldFld.FldPath = Me.RequestHeadersGrid.Text(i, ParamGridColumn.FldPath) Then
                            fld = oldFld
                            Exit For
                        End If
                    Next
                End If
                If fld Is Nothing Then
                    fld = New ESWebApiFld(Me.RequestHeadersGrid.Text(i, ParamGridColumn.FldPath))
                End If
                ' ApiFId and ApiTId are always taken from the grid, even for a reused field, and
                ' each cell must convert with CInt.
                fld.ApiFId = CInt(Me.RequestHeadersGrid.Text(i, ParamGridColumn.ApiFId))
                fld.ApiTId = CInt(Me.RequestHeadersGrid.Text(i, ParamGridColumn.ApiTId))
                ' The field is added before its type values are set; the tab holds the same
                ' object, so the later assignments still apply.
                tab.Flds.Add(fld)

                dataType = Me._dataDomains.Item(Me.RequestHeadersGrid.Text(i, ParamGridColumn.DataType))
                fld.DataType = Me.RequestHeadersGrid.Text(i, ParamGridColumn.DataType)
                fld.BaseType = dataType.BaseType
                fld.InnerType = dataType.InnerType
                fld.L = dataType.DataLen
                fld.DefaultVal = Me.RequestHeadersGrid.Text(i, ParamGridColumn.DefaultVal)
                fld.FldName = PubFunc.ClearSpecChar(Me.RequestHeadersGrid.Text(i, ParamGridColumn.FldName))
            Next
        Else
            ' With no header rows, the headers tab is removed from the API entirely.
            Me._currentApi.RequestHeaders = Nothing
        End If

        ' Query parameters follow the same rebuild as headers, in a tab named "urlParam".
        proRowCount = Me.RequestQueryGrid.RowCount
        If proRowCount > 0 Then
            Dim oldFlds() As ESWebApiFld = Nothing
            If Me._currentApi.RequestQueryParams Is Nothing Then
                tab = New ESWebApiTab("urlParam", CESEnum_WebApiTabType.Params)
                tab.IsRequest = True
                tab.TabName = "urlParam"
                Me._currentApi.RequestQueryParams = tab
            Else
                tab = Me._currentApi.RequestQueryParams
                oldFlds = tab.Flds.ToArray()
                tab.Flds.Clear()
            End If

            For i As Integer = 0 To proRowCount - 1
                fld = Nothing
                If Not oldFlds Is Nothing Then
                    For Each oldFld As ESWebApiFld In oldFlds
                        If oldFld.FldPath = Me.RequestQueryGrid.Text(i, ParamGridColumn.FldPath) Then
                            fld = oldFld
                            Exit For
                        End If
                    Next
                End If
                If fld Is Nothing Then
                    fld = New ESWebApiFld(Me.RequestQueryGrid.Text(i, ParamGridColumn.FldPath))
                End If
                fld.ApiFId = CInt(Me.RequestQueryGrid.Text(i, ParamGridColumn.ApiFId))
                fld.ApiTId = CInt(Me.RequestQueryGrid.Text(i, ParamGridColumn.ApiTId))
                tab.Flds.Add(fld)

                dataType = Me._dataDomains.Item(Me.RequestQueryGrid.Text(i, ParamGridColumn.DataType))
                fld.DataType = Me.RequestQueryGrid.Text(i, ParamGridColumn.DataType)
                fld.BaseType = dataType.BaseType
                fld.InnerType = dataType.InnerType
                fld.L = dataType.DataLen
                fld.DefaultVal = Me.RequestQueryGrid.Text(i, ParamGridColumn.DefaultVal)
                fld.FldName = PubFunc.ClearSpecChar(Me.RequestQueryGrid.Text(i, ParamGridColumn.FldName))
            Next
        Else
            Me._currentApi.RequestQueryParams = Nothing
        End If


        ' Path parameters come from the URL, not from a grid. "/orders/{id}/items/{no}" gives
        ' fields named "{id}" and "{no}", braces included, and a repeated placeholder gives one
        ' entry per occurrence.
        Dim pathRegex As Regex = New Regex("{\w+}")
        Dim matchCol As MatchCollection = pathRegex.Matches(Me.ApiUrlBox.Text)
        If matchCol.Count > 0 Then
            Dim oldFlds() As ESWebApiFld = Nothing
            If Me._currentApi.PathParams Is Nothing Then
                tab = New ESWebApiTab("pathParam", CESEnum_WebApiTabType.Params)
                tab.IsRequest = True
                tab.TabName = "pathParam"
                Me._currentApi.PathParams = tab
            Else
                tab = Me._currentApi.PathParams
                oldFlds = tab.Flds.ToArray()
                tab.Flds.Clear()
            End If

            For Each m As Match In matchCol
                fld = Nothing
                If Not oldFlds Is Nothing Then
                    For Each oldFld As ESWebApiFld In oldFlds
                        ' The match is by FldName, which holds the brace-wrapped placeholder set
                        ' below.
                        If oldFld.FldName = m.Value Then
                            fld = oldFld
                            Exit For
                        End If
                    Next
                End If
                If fld Is Nothing Then
                    fld = New ESWebApiFld(m.Value)
                End If

                tab.Flds.Add(fld)

                ' Every path parameter takes the domain whose inner type is nvarchar(100), and
                ' BaseType is forced to String rather than taken from that domain.
                dataType = Me._dataDomains.GetByInnerType("nvarchar(100)")
                fld.DataType = dataType.Name
                fld.BaseType = CESEnum_BaseType.String
                fld.InnerType = dataType.InnerType
                fld.L = dataType.DataLen
                fld.FldName = m.Value
            Next
        Else
            ' A URL with no placeholders removes the path-parameter tab.
            Me._currentApi.PathParams = Nothing
        End If

        '更新返回数据
        proRowCount = Me.ResponseGrid.RowCount
        ' Response rows update existing tabs and fields like request rows do, and also copy the
        ' tab's DtId and the field's success condition.
        If proRowCount > 0 Then
            For i As Integer = 0 To proRowCount - 1

                ' Each row sets its tab's TabName and DtId, so when several rows share a tab, the
                ' last row's values win.
                tab = Me._currentApi.ResponseTabs.GetTabByPath(Me.ResponseGrid.Text(i, ResponseGridColumn.TabPath))
                tab.TabName = PubFunc.ClearSpecChar(Me.ResponseGrid.Text(i, ResponseGridColumn.TabName))
                tab.DtId = CInt(Me.ResponseGrid.Text(i, ResponseGridColumn.DtId))
                fld = tab.Flds.GetFldByPath(Me.ResponseGrid.Text(i, ResponseGridColumn.FldPath))
                dataType = Me._dataDomains.Item(Me.ResponseGrid.Text(i, ResponseGridColumn.DataType))
                fld.DataType = Me.ResponseGrid.Text(i, ResponseGridColumn.DataType)
                fld.BaseType = dataType.BaseType
                fld.InnerType = dataType.InnerType
                fld.L = dataType.DataLen
                fld.FldName = PubFunc.ClearSpecChar(Me.ResponseGrid.Text(i, ResponseGridColumn.FldName))
                fld.SuccCode = Me.ResponseGrid.Text(i, ResponseGridColumn.SuccCode)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The current section must pass validation even when moving backward. From Base there is no
    ''' case, so nothing moves.
    ''' </summary>
    Private Sub GoToPreviousStep() Handles WizardBar.preClick
        If Not Me.ValidateInput(_currentStep) Then
            Return
        End If

        Select Case _currentStep
            Case ApiSection.Request_Param
                Me.WizardBar.PreTab()
                _currentStep = ApiSection.Base
            Case ApiSection.Request_Query
                Me.RequestTabs.SelectedTab = Me.RequestParamPage
                _currentStep = ApiSection.Request_Param
            Case ApiSection.Request_Headers
                Me.RequestTabs.SelectedTab = Me.RequestQueryPage '请求参数
                _currentStep = ApiSection.Request_Query
            Case ApiSection.Response_Json
                Me.WizardBar.PreTab()
                ' After returning to the request page, the step follows whichever request sub-tab
                ' is selected, so it matches the page the user sees.
                If Me.RequestTabs.SelectedTab Is Me.RequestParamPage Then
                    _currentStep = ApiSection.Request_Param
                ElseIf Me.RequestTabs.SelectedTab Is Me.RequestHeadersPage Then
                    _currentStep = ApiSection.Request_Headers
                Else
                    _currentStep = ApiSection.Request_Query
                End If
            Case ApiSection.Response_Param
                Me.ResponseTabs.SelectedTab = Me.ResponseJsonPage '响应数据格式
                _currentStep = ApiSection.Response_Json
            Case ApiSection.Def
                Me.WizardBar.PreTab()
                ' The same rule on the response page: the selected sub-tab decides between
                ' Response_Json and Response_Param.
                If Me.ResponseTabs.SelectedTab Is Me.ResponseJsonPage Then
                    _currentStep = ApiSection.Response_Json
                Else
                    _currentStep = ApiSection.Response_Param '响应数据解析
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Leaving the request-parameter or response-parameter page first refreshes tab paths, so
    ''' validation sees the current data source.
    ''' </summary>
    Private Sub GoToNextStep() Handles WizardBar.nextClick
        If (_currentStep = ApiSection.Request_Param OrElse _currentStep = ApiSection.Response_Param) Then
            Me.RefreshTabsFromGrids()
        End If
        If Not Me.ValidateInput(_currentStep) Then
            Return
        End If

        With Me
            Select Case _currentStep
                Case ApiSection.Base
                    ' Moving from Base to the request page sets the step from whichever request
                    ' sub-tab is already selected.
                    Me.WizardBar.NextTab()
                    If Me.RequestTabs.SelectedTab Is Me.RequestParamPage Then
                        _currentStep = ApiSection.Request_Param
                    ElseIf Me.RequestTabs.SelectedTab Is Me.RequestHeadersPage Then
                        _currentStep = ApiSection.Request_Headers
                    Else
                        _currentStep = ApiSection.Request_Query
                    End If
                Case ApiSection.Request_Param
                    _currentStep = ApiSection.Request_Query
                    Me.RequestTabs.SelectedTab = .RequestQueryPage
                Case ApiSection.Request_Query
                    _currentStep = ApiSection.Request_Headers
                    Me.RequestTabs.SelectedTab = .RequestHeadersPage
                Case ApiSection.Request_Headers
                    ' From headers the wizard moves to the response page, and the selected
                    ' response sub-tab decides the step.
                    Me.WizardBar.NextTab()
                    If Me.ResponseTabs.SelectedTab Is Me.ResponseJsonPage Then
                        _currentStep = ApiSection.Response_Json
                    Else
                        _currentStep = ApiSection.Response_Param
                    End If
                Case ApiSection.Response_Json
                    _currentStep = ApiSection.Response_Param
                    Me.ResponseTabs.SelectedTab = .ResponseParamPage
                ' The last data step moves to Def and builds the document text from the finished
                ' definition.
                Case ApiSection.Response_Param
                    Me.WizardBar.NextTab()
                    _currentStep = ApiSection.Def
                    Me.BuildDocumentText()
            End Select

            ' Runs after every move that passed validation, including when no case matched, such
            ' as on Def.
            Me.UpdateOkButton()
        End With
    End Sub

    ''' <summary>
    ''' Opens the parse dialog with the current request data; on OK, the text held in jsonValueText
    ''' is applied as request data.
    ''' </summary>
    Private Sub OnParseRequestDataClick(sender As System.Object, e As System.EventArgs) Handles ParseRequestButton.Click
        Dim jsonValueText As String = Me._currentApi.RequestData
        Dim dlg As New ExcelUI.frmAdm_WebApiParse
        Dim res As System.Windows.Forms.DialogResult = dlg.ShowAndReturn(jsonValueText)
        If res = Windows.Forms.DialogResult.OK Then
            ' _canUpdate is cleared before applying. Only a successful ApplyDataText sets it back,
            ' and only then is the OK button refreshed.
            Me._canUpdate = False
            If Me.ApplyDataText(True, jsonValueText) Then
                Me.UpdateOkButton()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the response text box and, on success, advances through GoToNextStep, which
    ''' validates the current step first.
    ''' </summary>
    Private Sub OnConfirmResponseDataClick(sender As System.Object, e As System.EventArgs) Handles ParseResponseButton.Click
        If Not Me.ApplyDataText(False, Me.ResponseText.Text) Then
            Return
        End If
        Me.UpdateOkButton()
        Me.GoToNextStep()
    End Sub

    ''' <summary>
    ''' A non-empty cleaned name is required before any parsing. The JSON is walked again only when
    ''' the text differs from the stored data or GetRequiredFlag asks for it; otherwise the grids
    ''' keep their rows. A parse failure shows _currentApi.ErrInfo and returns False.
    ''' </summary>
    Private Function ApplyDataText(isRequestData As Boolean, jsonValueText As String) As Boolean
        If PubFunc.ClearSpecChar(NameBox.Text) = "" Then
            ErrorControl.EchoError(-1, DpiScaler.LocalizeText("85620", "请输入WebApi名称"), "", True, 0)
            Return False
        End If

        If isRequestData Then
            ' Under Option Compare Text, text that differs from RequestData only in case counts as
            ' unchanged and is not parsed again.
            If jsonValueText <> Me._currentApi.RequestData OrElse Me.GetRequiredFlag(isRequestData) Then
                If Me._currentApi.JsonValueTraverse(jsonValueText, True) Then
                    Me.FillRequestGrid()
                Else
                    ErrorControl.EchoError(_currentApi.ErrInfo, 0)
                    Return False
                End If
            End If
            Me._canUpdate = True
        Else
            If jsonValueText <> Me._currentApi.ResponseData OrElse Me.GetRequiredFlag(isRequestData) Then
                ' The response branch parses ResponseText.Text directly; its only shown caller
                ' passes that same text as jsonValueText.
                If Me._currentApi.JsonValueTraverse(Me.ResponseText.Text, False) Then
                    Me.FillResponseGrid()
                Else
                    ErrorControl.EchoError(_currentApi.ErrInfo, 0)
                    Return False
                End If
            End If

            Me._isDirty = True
            ' Data-source use is possible only when the response produced at least one tab; when
            ' it is disabled the box is also unchecked, so SaveWebApi stores False.
            Me.DataSourceCheck.Enabled = Me._currentApi.ResponseTabs.Count > 0
            If Not Me.DataSourceCheck.Enabled Then
                Me.DataSourceCheck.Checked = False
            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' When the class dialog returns True, the box shows _className. A True isModified sets
    ''' _addNewFlag whether or not a class was chosen.
    ''' </summary>
    Private Sub OnSelectClassClick(sender As System.Object, e As System.EventArgs) Handles SelectClassButton.Click
        Dim isModified As Boolean = False
        If CMControl.ShowSelectWebApiDialog(Me._classId, Me._className, "", True, isModified) Then
            Me.StdClassBox.Text = Me._className
        End If
        If isModified Then
            Me._addNewFlag = True
        End If
    End Sub

End Class
End Namespace
