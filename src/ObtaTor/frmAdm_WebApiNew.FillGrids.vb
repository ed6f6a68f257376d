' Builds and fills the form's four field grids: request fields, request headers, query parameters
' and response fields. SetupGridColumns has to run before any fill method, because it loads the
' data-domain list that every type dropdown uses. It also fixes each grid's column order, and the
' SetRow calls in the fill methods pass values in that same order. Each fill method reads the API
' held in _currentApi and writes one row per field. A field whose type is blank is given a default
' domain taken from _cboItems at _cboItemIndex, and filling the response grid also rebuilds the
' response table-name combo. With Option Compare Text, the = comparisons in this file ignore case.
Option Compare Text

Imports System.Web
Imports ClESRule
Imports ClESRule.ESIDCardAPI
Imports EsBarcode
Imports EsHisInterface.IcCard
Imports ESIDCardReader
Imports esprinter3
Imports IDCardReaderAPI
Imports MetroFramework
Imports ControlLibrary
Imports SerialApi
Imports zxing
Imports zxing.common
Imports zxing.qrcode
Imports ESSignPad

Namespace ObtaTor
Partial Public Class frmAdm_WebApiNew
    Inherits BaseDialogForm


    ''' <summary>
    ''' Holds one CboItem per qualifying data domain, with the domain name used as both text and
    ''' value. The same list instance is attached as the type dropdown of all four grids, and the
    ''' fill methods read their fallback type from it.
    ''' </summary>
    Private _cboItems As ArrayList = New ArrayList '平台(字符型)的数据域下拉.
    ''' <summary>
    ''' Set by LoadDataDomains. It becomes the position of a string-based domain when one is added
    ''' while this is still 0, and stays 0 if no string domain qualifies. The fill methods index
    ''' _cboItems with it on every row, so the list needs at least one entry before any grid holding
    ''' fields is filled.
    ''' </summary>
    Private _cboItemIndex As Integer '查找的引用类型，空字符对应的序号.
    ''' <summary>
    ''' Set to True while RequestGrid and ResponseGrid are being filled and back to False
    ''' afterwards. FillHeaderGrid and FillQueryParamGrid leave it untouched.
    ''' </summary>
    Private _isLoading As Object = False

#Region "Private"

    ''' <summary>
    ''' Defines the columns of all four grids and empties their rows. Column positions here are the
    ''' positions that SetRow fills and that ParamGridColumn and ResponseGridColumn name.
    ''' </summary>
    Private Sub SetupGridColumns()
        ' Must come first, because the SetDropDown calls below attach _cboItems and need it
        ' populated.
        LoadDataDomains()

        ' Request body grid, which can hold several tables, so the table-name column is visible
        ' and editable here.
        With Me.RequestGrid
            .ClearCols()
            ' Columns in order: table name, field path, display name, type combo, default value,
            ' then the hidden keys and flags. The fill methods pass their values in this same
            ' order.
            .AddCol(DpiScaler.LocalizeText("85635", "子集"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85636", "参数名"), 360, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85637", "显示名"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85616", "类型"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geComboList, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85617", "默认值"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            ' Zero-width, read-only columns keep each row's tab id, field id, tab type, tab path
            ' and manual flag alongside the visible cells.
            .AddCol("ApiTId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ApiFId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabPath", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("Manual", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Only in this grid is the ignore-quotation column a visible checkbox. The header and
            ' query grids keep the same value in a hidden read-only column at the same position.
            .AddCol(DpiScaler.LocalizeText("R85692", "忽略引号"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCheckBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' Clears any rows left from an earlier fill.
            .RowCount = 0
            ' Makes the type column a combo that draws its choices from the shared _cboItems list.
            .SetDropDown(ParamGridColumn.DataType, _cboItems)

            .ChkMultiSelect = True
        End With

        ' Headers come from one tab only, so the table-name column below is zero-width and
        ' read-only. The rest of the layout matches RequestGrid, which lets the fill code use the
        ' same SetRow argument order.
        With Me.RequestHeadersGrid
            .ClearCols()
            ' Keeps the table name in the row even though it is not shown.
            .AddCol(DpiScaler.LocalizeText("85635", "子集"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("85636", "参数名"), 360, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85637", "显示名"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85616", "类型"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geComboList, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85617", "默认值"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol("ApiTId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ApiFId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabPath", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("Manual", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Same position as the checkbox column in RequestGrid, but hidden and read-only here.
            .AddCol("IgnoreQuotation", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
            .SetDropDown(ParamGridColumn.DataType, _cboItems)

            .ChkMultiSelect = True
        End With

        ' Query parameters also come from one tab, so this layout is identical to
        ' RequestHeadersGrid.
        With Me.RequestQueryGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("85635", "子集"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("85636", "参数名"), 360, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85637", "显示名"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85616", "类型"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geComboList, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85617", "默认值"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol("ApiTId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ApiFId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabPath", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("Manual", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("IgnoreQuotation", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
            .SetDropDown(ParamGridColumn.DataType, _cboItems)

            .ChkMultiSelect = True
        End With

        ' The response layout differs after the type column: it has a success-code pair and a DtId
        ' column, and it has no default-value or ignore-quotation column.
        With Me.ResponseGrid
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("85635", "子集"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85636", "参数名"), 360, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85637", "显示名"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geCustom, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            .AddCol(DpiScaler.LocalizeText("85616", "类型"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geComboList, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, True, 0)
            ' Raw success condition as stored on the field, hidden. The button column next to it
            ' shows a text form of the same value.
            .AddCol("SuccCode", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Button cell whose displayed text FillResponseGrid sets from FilterXmlToText of the
            ' raw success code.
            .AddCol(DpiScaler.LocalizeText("85618", "成功条件"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geButton, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ApiTId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("ApiFId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("TabPath", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Carries the tab's DtId, which only response tabs provide.
            .AddCol("DtId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("Manual", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.geReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.geString, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
            ' Uses ResponseGridColumn, not ParamGridColumn, because the type column's position is
            ' defined for this layout separately.
            .SetDropDown(ResponseGridColumn.DataType, _cboItems)

            .ChkMultiSelect = True
        End With
    End Sub

    ''' <summary>
    ''' 加载数据域下拉.
    ''' </summary>
    Private Sub LoadDataDomains()
        ' If fetching the domains fails, the error is shown and the method returns without adding
        ' anything to _cboItems.
        Try
            _dataDomains = TemplateService.GetDataDomains()
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
            Exit Sub
        End Try

        ' Upper bound for the loop. An empty domain list gives -1, so the loop does not run.
        Dim count As Integer = _dataDomains.Count - 1
        For i = 0 To count
            Dim dom As ESDataDomain = _dataDomains.Item(i)
            ' Identity domains are never offered as a field type.
            If dom.IsIdentity = False Then
                ' Accepts string domains only when their LocType is Other, while integer, float
                ' and enum domains are accepted whatever their LocType. For example, a string
                ' domain with any other LocType is skipped.
                If (dom.BaseType = CESEnum_BaseType.ntString AndAlso dom.LocType = CESEnum_LocType.Other) OrElse (dom.BaseType = CESEnum_BaseType.ntInteger OrElse dom.BaseType = CESEnum_BaseType.ntFloat OrElse dom.BaseType = CESEnum_BaseType.ntEnum) Then
                    _cboItems.Add(New ControlLibrary.CboItem(dom.Name, dom.Name))
                    ' Records a string domain's position as the fallback only while _cboItemIndex
                    ' is still 0.
                    If dom.BaseType = CESEnum_BaseType.ntString AndAlso _cboItemIndex = 0 Then
                        _cboItemIndex = _cboItems.Count - 1
                    End If
                End If
            End If
            dom = Nothing
        Next
    End Sub

    ''' <summary>
    ''' 请求路径显示.
    ''' </summary>
    Private Sub FillRequestGrid()
        ' Empties the grid first, then grows it by one row per field below.
        Me.RequestGrid.RowCount = 0
        _isLoading = True

        Dim i As Integer

        ' Flattens every request tab into one list. Each field becomes a row that repeats its
        ' tab's name, id, type and path; for example, tabs with 2 and 3 fields give rows 0 to 4.
        For Each oTab As ESWebApiTab In _currentApi.RequestTabs
            For Each oFld As ESWebApiFld In oTab.Flds
                Me.RequestGrid.RowCount = Me.RequestGrid.RowCount + 1
                ' IIf evaluates all its arguments, so _cboItems(_cboItemIndex) is read for every
                ' field, not just those with a blank type. A type of "  " trims to "" and shows
                ' the fallback domain, while " Int " shows as "Int". Manual is written as 0 for
                ' every row loaded from the API.
                Me.RequestGrid.SetRow(i, oTab.TabName, oFld.FldPath, oFld.FldName, IIf(Trim(oFld.DataType) = "", CType(_cboItems(_cboItemIndex), ControlLibrary.CboItem).Item, Trim(oFld.DataType)), oFld.DefaultVal, _
                    oTab.ApiTId, oFld.ApiFId, oTab.TabType, oTab.TabPath, 0, oFld.IgnoreQuotation)
                i = i + 1
            Next
        Next

        ' Reset only after every row is written, so the flag covers the whole fill.
        _isLoading = False
    End Sub

    ''' <summary>
    ''' 请求头显示.
    ''' </summary>
    Private Sub FillHeaderGrid()
        ' Headers are one tab. When RequestHeaders is Nothing, the grid simply stays empty.
        Me.RequestHeadersGrid.RowCount = 0
        Dim i As Integer

        If _currentApi.RequestHeaders Is Nothing = False Then
            With _currentApi.RequestHeaders
                For Each oFld As ESWebApiFld In .Flds
                    Me.RequestHeadersGrid.RowCount = Me.RequestHeadersGrid.RowCount + 1
                    ' Same row shape and type fallback as FillRequestGrid, with the tab values
                    ' taken from the single header tab.
                    Me.RequestHeadersGrid.SetRow(i, .TabName, oFld.FldPath, oFld.FldName, IIf(Trim(oFld.DataType) = "", CType(_cboItems(_cboItemIndex), ControlLibrary.CboItem).Item, Trim(oFld.DataType)), oFld.DefaultVal, _
                        .ApiTId, oFld.ApiFId, .TabType, .TabPath, 0, oFld.IgnoreQuotation)
                    i = i + 1
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' 请求参数显示
    ''' </summary>
    Private Sub FillQueryParamGrid()
        ' Mirrors FillHeaderGrid for the query-parameter tab, and also leaves the grid empty when
        ' that tab is Nothing.
        Me.RequestQueryGrid.RowCount = 0
        Dim i As Integer
        If _currentApi.RequestQueryParams Is Nothing = False Then
            With _currentApi.RequestQueryParams
                For Each oFld As ESWebApiFld In .Flds
                    Me.RequestQueryGrid.RowCount = Me.RequestQueryGrid.RowCount + 1
                    Me.RequestQueryGrid.SetRow(i, .TabName, oFld.FldPath, oFld.FldName, IIf(Trim(oFld.DataType) = "", CType(_cboItems(_cboItemIndex), ControlLibrary.CboItem).Item, Trim(oFld.DataType)), oFld.DefaultVal, _
                        .ApiTId, oFld.ApiFId, .TabType, .TabPath, 0, oFld.IgnoreQuotation)
                    i = i + 1
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' 请求响应
    ''' </summary>
    Private Sub FillResponseGrid()
        ' Cleared before the count check, so an API with no response tabs shows an empty grid.
        Me.ResponseGrid.RowCount = 0
        ' The combo is still rebuilt on this path, and with no rows that clears it.
        If _currentApi.ResponseTabs.Count = 0 Then
            LoadSuccessCodeItems()
            Exit Sub
        End If

        _isLoading = True

        Dim i As Integer

        For Each oTab As ESWebApiTab In _currentApi.ResponseTabs
            For Each oFld As ESWebApiFld In oTab.Flds
                Me.ResponseGrid.RowCount = Me.ResponseGrid.RowCount + 1
                ' SuccCode is written twice: raw into the hidden column and as filtered text into
                ' the button column. The trailing 0 is the Manual flag, and DtId comes from the
                ' tab.
                Me.ResponseGrid.SetRow(i, oTab.TabName, oFld.FldPath, oFld.FldName, IIf(Trim(oFld.DataType) = "", CType(_cboItems(_cboItemIndex), ControlLibrary.CboItem).Item, Trim(oFld.DataType)), oFld.SuccCode, FilterXmlToText(oFld.SuccCode), _
                    oTab.ApiTId, oFld.ApiFId, oTab.TabType, oTab.TabPath, oTab.DtId, 0)
                i = i + 1
            Next
        Next

        ' Reset before the combo is rebuilt, because LoadSuccessCodeItems only reads the grid.
        _isLoading = False

        ' 状态应答表
        LoadSuccessCodeItems()
    End Sub

    ''' <summary>
    ''' 请求响应时的状态表.
    ''' </summary>
    Private Sub LoadSuccessCodeItems()
        ' Cleared first so that an empty grid leaves no stale table names.
        Me.RespTabNameCombo.Clear()
        ' With no response rows the combo is left completely empty, without even the blank entry.
        If Me.ResponseGrid.RowCount = 0 Then Exit Sub
        Dim strValue As String = ""

        ' A blank first entry lets no table be selected.
        Me.RespTabNameCombo.AddItem("", "", True)

        '增加可选项
        Dim i = 0
        While i <= Me.ResponseGrid.RowCount - 1
            ' Table names are read from the grid rather than from _currentApi, so rows already in
            ' the grid are what count.
            Dim tabName As String = Me.ResponseGrid.Text(i, ResponseGridColumn.TabName)
            If String.IsNullOrEmpty(tabName) = False Then
                ' strValue builds up the names added so far, joined with commas, and a name
                ' already present is skipped. For example, rows named A, A, B and an empty name
                ' give the entries "", A and B.
                If PubFunc.ItemExists(tabName, strValue, ",") = False Then

                    Me.RespTabNameCombo.AddItem(tabName, tabName, True)
                    PubFunc.AppItemToList(tabName, strValue, ",", False)


                End If
            End If

            i = i + 1
        End While

    End Sub

    ''' <summary>
    ''' Runs when the wizard bar raises cancel. DialogResult is set before Close, so the code that
    ''' opened the form sees Cancel.
    ''' </summary>
    Private Sub CancelDialog() Handles WizardBar.cancel
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region


End Class
End Namespace
