' Event handlers for a wizard dialog that defines a web API. Request headers, query and body
' parameters, and response fields sit in grids whose columns are addressed through the enums
' below. Edits in those grids spread data types and group names to other rows. Wizard label clicks
' and tab changes set _currentStep, and the last step builds a plain-text description from all
' grids. Rows added by hand carry Manual = 1; deleting a Manual = 0 row sets _bodyRequired or
' _responseRequired, which the required-flag functions read. Option Compare Text makes string =
' and <> here case-insensitive.
Option Compare Text

Imports ESBase.PubConst
Imports ESBase.PubStruct
Imports ESBase.PubStruct.DB
Imports ESBase.PubStruct.Excel
Imports ESBase.Schema
Imports ESBase
Imports ControlLibrary

Namespace ObtaTor
    Partial Public Class frmAdm_WebApiNew
        Inherits BaseDialogForm

        ''' <summary>
        ''' Wizard sections. ChangeStep and the two tab handlers store one of these in _currentStep,
        ''' and Def is the page with the generated description.
        ''' </summary>
        Private Enum ApiSection
            Base = 0
            Request_Param = 1
            Request_Query = 2
            Request_Headers = 3
            Response_Json = 4
            Response_Param = 5
            Def = 6
        End Enum

        ''' <summary>
        ''' Column indexes for the body, header and query grids. They start at 1 because column 0
        ''' holds the row check box, as the leading False value in OnAddBodyClick's insert shows.
        ''' </summary>
        Private Enum ParamGridColumn
            TabName = 1
            FldPath = 2
            FldName = 3
            DataType = 4
            DefaultVal = 5
            ApiTId = 6
            ApiFId = 7
            TabType = 8
            TabPath = 9
            Manual = 10
            IgnoreQuotation = 11
        End Enum

        ''' <summary>
        ''' Column indexes for the response grid, which adds the success-condition pair: SuccCode
        ''' holds filter XML and SuccCodeDesc holds its readable text.
        ''' </summary>
        Private Enum ResponseGridColumn
            TabName = 1
            FldPath = 2
            FldName = 3
            DataType = 4
            SuccCode = 5
            SuccCodeDesc = 6
            ApiTId = 7
            ApiFId = 8
            TabType = 9
            TabPath = 10
            DtId = 11
            Manual = 12
        End Enum

        ''' <summary>
        ''' A new data type is copied to every other checked row, which gives a bulk edit.
        ''' </summary>
        Private Sub OnBodyGridValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles RequestGrid.CellValueChanged
            If e.ColumnIndex = ParamGridColumn.DataType Then
                Dim ls_content = RequestGrid.Text(e.RowIndex, ParamGridColumn.DataType)
                For i = 0 To RequestGrid.RowCount - 1
                    If RequestGrid.Checked(i) Then
                        If i = e.RowIndex Then
                            '跳过
                        Else
                            RequestGrid.Text(i, ParamGridColumn.DataType) = ls_content
                        End If
                    End If

                    ' After the copy, every row is re-examined, checked or not. Its data type text
                    ' is looked up in _dataDomains. For an ESL base type, IgnoreQuotation is
                    ' forced to False and locked read-only; any other type unlocks it.
                    Dim ld_dataDomain = _dataDomains.Item(RequestGrid.Text(i, ParamGridColumn.DataType))
                    If ld_dataDomain.BaseType = CESEnum_BaseType.ESL Then
                        RequestGrid.Text(i, ParamGridColumn.IgnoreQuotation) = False
                    End If
                    RequestGrid.CellReadonly(i, ParamGridColumn.IgnoreQuotation) = ld_dataDomain.BaseType = CESEnum_BaseType.ESL
                Next

            ElseIf e.ColumnIndex = ParamGridColumn.TabName Then
                ' Renaming a group gives the new TabName to every other row with the same TabPath,
                ' so rows of one group keep one name. For example, if rows 2 and 5 share a TabPath
                ' and row 2 is renamed, row 5 takes the new name too.
                Dim ls_name = RequestGrid.Text(e.RowIndex, ParamGridColumn.TabName)
                Dim ls_key = RequestGrid.Text(e.RowIndex, ParamGridColumn.TabPath)
                For i = 0 To RequestGrid.RowCount - 1
                    If i = e.RowIndex Then
                        '跳过
                    Else
                        If RequestGrid.Text(i, ParamGridColumn.TabPath) = ls_key Then
                            RequestGrid.Text(i, ParamGridColumn.TabName) = ls_name
                        End If
                    End If
                Next
            Else
                ' A path edit marks the body as needing confirmation. _isLoading is set while rows
                ' are inserted by code, so those fills do not set the flag.
                If e.ColumnIndex = ParamGridColumn.FldPath AndAlso Not _isLoading Then
                    _bodyRequired = True
                End If
            End If

        End Sub
        ''' <summary>
        ''' Applies the same bulk data-type copy and group rename as the body grid, without the
        ''' data-domain check. A rename also rebuilds the success-code list.
        ''' </summary>
        Private Sub OnResponseGridValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles ResponseGrid.CellValueChanged
            If e.ColumnIndex = ResponseGridColumn.DataType Then
                Dim ls_content = ResponseGrid.Text(e.RowIndex, ResponseGridColumn.DataType)
                For i = 0 To ResponseGrid.RowCount - 1
                    If ResponseGrid.Checked(i) Then
                        If i = e.RowIndex Then
                            '跳过
                        Else
                            ResponseGrid.Text(i, ResponseGridColumn.DataType) = ls_content
                        End If
                    End If

                Next


            ElseIf e.ColumnIndex = ResponseGridColumn.TabName Then
                Dim ls_name = ResponseGrid.Text(e.RowIndex, ResponseGridColumn.TabName)
                Dim ls_key = ResponseGrid.Text(e.RowIndex, ResponseGridColumn.TabPath)
                For i = 0 To ResponseGrid.RowCount - 1
                    If i = e.RowIndex Then
                        '跳过
                    Else
                        If ResponseGrid.Text(i, ResponseGridColumn.TabPath) = ls_key Then
                            ResponseGrid.Text(i, ResponseGridColumn.TabName) = ls_name
                        End If
                    End If
                Next

                ' ItemData is read before LoadSuccessCodeItems refreshes the list. If a group
                ' filter was selected, the combo is then set to the new name, so the selection
                ' follows the renamed group.
                Dim ls_tabType0 As String = RespTabNameCombo.ItemData  '保存当前值
                LoadSuccessCodeItems()  '刷新list
                If Not String.IsNullOrEmpty(ls_tabType0) Then
                    RespTabNameCombo.Text = ls_name
                End If
            Else
                ' A path edit outside of loading marks the response side as needing confirmation.
                If e.ColumnIndex = ResponseGridColumn.FldPath AndAlso Not _isLoading Then
                    _responseRequired = True
                End If
            End If
        End Sub

        ''' <summary>
        ''' Moving between wizard pages clears _isDirty, so OK stays disabled until the next edit.
        ''' This is skipped while _isBusy, which keeps the dirty state during busy page changes.
        ''' </summary>
        Private Sub OnWizardPageChanged(sender As Object, e As EventArgs) Handles WizardBar.TextChanged
            If _isBusy Then
                Exit Sub
            End If
            _isDirty = False

            UpdateOkButton()
        End Sub

        Private Sub UpdateOkButton()
            ' OK is enabled (1) only when updating is allowed and there are unsaved edits;
            ' otherwise it is disabled (0).
            WizardBar.OkEnable(If(_canUpdate AndAlso _isDirty, 1, 0))
        End Sub

        ''' <summary>
        ''' Maps the clicked wizard label to a section: 0 is base and 3 is the definition. For 1 and
        ''' 2, the open request or response tab decides the section. Any other index leaves
        ''' _currentStep unchanged.
        ''' </summary>
        Private Sub ChangeStep(stepIndex As Integer) Handles WizardBar.labelClick
            Select Case stepIndex
                Case 0
                    _currentStep = ApiSection.Base

                Case 1
                    If RequestTabs.SelectedTab Is RequestParamPage Then
                        _currentStep = ApiSection.Request_Param
                    ElseIf RequestTabs.SelectedTab Is RequestHeadersPage Then
                        _currentStep = ApiSection.Request_Headers
                    Else
                        _currentStep = ApiSection.Request_Query
                    End If

                Case 2
                    If ResponseTabs.SelectedTab Is ResponseJsonPage Then
                        _currentStep = ApiSection.Response_Json
                    Else
                        _currentStep = ApiSection.Response_Param
                    End If
                Case 3
                    _currentStep = ApiSection.Def
                    ' The description is rebuilt each time step 3 is entered, so it matches the
                    ' grids at that moment.
                    BuildDocumentText()
            End Select
        End Sub
        ''' <summary>
        ''' Keeps _currentStep in line with the request tab without a wizard click. Any page other
        ''' than the param and headers pages counts as query.
        ''' </summary>
        Private Sub OnRequestTabChanged(sender As Object, e As EventArgs) Handles RequestTabs.SelectedIndexChanged
            If RequestTabs.SelectedTab Is RequestParamPage Then
                _currentStep = ApiSection.Request_Param
            ElseIf RequestTabs.SelectedTab Is RequestHeadersPage Then
                _currentStep = ApiSection.Request_Headers
            Else
                _currentStep = ApiSection.Request_Query
            End If
        End Sub

        ''' <summary>
        ''' Any response page other than the JSON page counts as the parameter section.
        ''' </summary>
        Private Sub OnResponseTabChanged(sender As Object, e As EventArgs) Handles ResponseTabs.SelectedIndexChanged
            If ResponseTabs.SelectedTab Is ResponseJsonPage Then
                _currentStep = ApiSection.Response_Json
            Else
                _currentStep = ApiSection.Response_Param
            End If
        End Sub

        ''' <summary>
        ''' Appends a body row at the end with TabName and TabPath both urlParam and the data type
        ''' picked by _cboItemIndex. The Manual column is not set here.
        ''' </summary>
        Private Sub AddBodyRow()
            RequestGrid.Rows.Add()
            RequestGrid.SetRow(RequestGrid.RowCount - 1, "urlParam", "param1", "参数名1", CType(_cboItems(_cboItemIndex), CboItem).Item, "", 0, 0, 0, "urlParam")
        End Sub
        ''' <summary>
        ''' Writes name, URL and method first. Headers and Query sections appear only when those
        ''' grids have rows. The Body and return sections are always written, even when empty.
        ''' </summary>
        Private Sub BuildDocumentText()
            Dim ls_tabpath0 = "" '上行记录的值
            Dim lsb1 As New System.Text.StringBuilder

            '接口名称：
            lsb1.Append(DpiScaler.LocalizeText("85640", "接口名称：") & NameBox.Text & vbCrLf)
            '请求地址：
            lsb1.Append(DpiScaler.LocalizeText("85641", "请求地址：") & ApiUrlBox.Text & vbCrLf)
            '请求方法：
            lsb1.Append(DpiScaler.LocalizeText("85642", "请求方法：") & MethodCombo.SelectedItem & vbCrLf)

            Dim i1, i5 As Integer
            Dim ls1, ls2, ls3, ls4 As String
            If RequestHeadersGrid.RowCount > 0 Then
                'Headers:
                lsb1.Append("Headers：" & vbCrLf)
                For i1 = 0 To RequestHeadersGrid.RowCount - 1
                    ls2 = RequestHeadersGrid.Text(i1, ParamGridColumn.FldName)
                    ls3 = RequestHeadersGrid.Text(i1, ParamGridColumn.DataType)

                    lsb1.Append("    " & ls2 & ":" & ls3 & vbCrLf)
                Next
            End If
            If RequestQueryGrid.RowCount > 0 Then
                'Query参数：
                lsb1.Append(DpiScaler.LocalizeText("85679", "Query参数：") & vbCrLf)
                For i1 = 0 To RequestQueryGrid.RowCount - 1
                    ls2 = RequestQueryGrid.Text(i1, ParamGridColumn.FldName)
                    ls3 = RequestQueryGrid.Text(i1, ParamGridColumn.DataType)

                    lsb1.Append("    " & ls2 & ":" & ls3 & vbCrLf)
                Next
            End If

            'Body参数：

            lsb1.Append(DpiScaler.LocalizeText("85680", "Body参数："))
            For i1 = 0 To RequestGrid.RowCount - 1
                ls1 = RequestGrid.Text(i1, ParamGridColumn.TabName)
                ls2 = RequestGrid.Text(i1, ParamGridColumn.FldName)
                ls3 = RequestGrid.Text(i1, ParamGridColumn.DataType)


                ' A group heading is written whenever TabName differs from the previous row's, so
                ' only consecutive rows are merged. For example, TabNames A, A, B, A give headings
                ' A, B, A. A first row with an empty TabName gets no heading.
                If ls1 <> ls_tabpath0 Then
                    lsb1.Append(vbCrLf)

                    lsb1.Append("    " & ls1 & ":" & vbCrLf)
                End If

                lsb1.Append("        " & ls2 & ":" & ls3 & vbCrLf)


                ls_tabpath0 = ls1
            Next
            lsb1.Append(vbCrLf)
            '返回参数：
            lsb1.Append(DpiScaler.LocalizeText("85644", "返回参数："))
            ' Reset so that the first response row starts its own table heading.
            ls_tabpath0 = ""
            For i5 = 0 To ResponseGrid.RowCount - 1
                ls1 = ResponseGrid.Text(i5, ResponseGridColumn.TabName)
                ls2 = ResponseGrid.Text(i5, ResponseGridColumn.FldName)
                ls3 = ResponseGrid.Text(i5, ResponseGridColumn.DataType)
                ls4 = ResponseGrid.Text(i5, ResponseGridColumn.SuccCode)

                If ls1 <> ls_tabpath0 Then
                    lsb1.Append(vbCrLf)
                    lsb1.Append("    " & DpiScaler.LocalizeText("85645", "表名：") & ls1 & vbCrLf)
                    lsb1.Append("    " & DpiScaler.LocalizeText("85646", "字段：") & vbCrLf)
                End If

                ' When a success condition exists, the line gets a comma, the operator-and-value
                ' text from FilterXmlToText and a localized suffix. Rows without SuccCode end
                ' after the data type.
                lsb1.Append("        " & ls2 & ":" & ls3 & IIf(String.IsNullOrEmpty(ls4), "", "," & FilterXmlToText(ls4) & DpiScaler.LocalizeText("85647", "表示成功")) & vbCrLf)

                ls_tabpath0 = ls1
            Next

            DefinitionText.Text = lsb1.ToString

        End Sub

        ''' <summary>
        ''' Clearing the popup cell empties both the XML and its text, so the two never disagree.
        ''' </summary>
        Private Sub ClearSuccessCondition(rowIndex As Integer, columnIndex As Integer) Handles ResponseGrid.popClear

            If columnIndex = ResponseGridColumn.SuccCodeDesc Then
                ResponseGrid.Text(rowIndex, ResponseGridColumn.SuccCode) = ""
                ResponseGrid.Text(rowIndex, ResponseGridColumn.SuccCodeDesc) = ""
            End If
        End Sub

        ''' <summary>
        ''' Opens the filter dialog on the row's current condition XML. On OK, the edited XML goes
        ''' to SuccCode and its readable form to SuccCodeDesc; otherwise the row is unchanged.
        ''' </summary>
        Private Sub OnSuccessConditionClick(sender As Object, e As BtnPopupEventArgs) Handles ResponseGrid.popup
            If e.ColumnIndex = ResponseGridColumn.SuccCodeDesc Then

                Dim ls_str1 = ResponseGrid.Text(e.RowIndex, ResponseGridColumn.SuccCode)
                Dim ld_frm1 As New frmPub_Filter


                If ld_frm1.ShowAndReturn(DpiScaler.LocalizeText("85618", "成功条件"), ls_str1) = DialogResult.OK Then

                    ResponseGrid.Text(e.RowIndex, ResponseGridColumn.SuccCode) = ls_str1
                    ResponseGrid.Text(e.RowIndex, ResponseGridColumn.SuccCodeDesc) = FilterXmlToText(ls_str1)
                End If
            End If
        End Sub

        ''' <summary>
        ''' Turns filter XML into readable text. The root's op attribute (default 1) becomes
        ''' operator text through DataFilterFunc.CompareOpText and is joined directly to the v
        ''' attribute. For example, v="0" gives the operator text followed by 0. Empty or null input
        ''' returns an empty string, and malformed XML makes LoadXml throw.
        ''' </summary>
        Private Function FilterXmlToText(ByVal astr_filterstring As String) As String

            If String.IsNullOrEmpty(astr_filterstring) Then
                Return ""
            End If

            Dim filterDoc As New Xml.XmlDocument
            ' With no resolver set, external resources referenced by the stored XML are not
            ' fetched.
            filterDoc.XmlResolver = Nothing
            filterDoc.LoadXml(astr_filterstring)
            Dim filterRoot = filterDoc.DocumentElement

            Dim al_op = CType(PubFunc.getNodeAttr(filterRoot, "op", "1"), CESEnum_CompOp)
            Dim as_v = PubFunc.getNodeAttr(filterRoot, "v", "")
            Dim as1 = DataFilterFunc.CompareOpText(al_op)

            Return as1 & as_v
        End Function

        ''' <summary>
        ''' For header rows, a data-type change is copied to checked rows, and a path edit is copied
        ''' into the name so both stay equal.
        ''' </summary>
        Private Sub OnHeaderGridValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles RequestHeadersGrid.CellValueChanged
            If e.ColumnIndex = ParamGridColumn.DataType Then
                Dim ls_content = RequestHeadersGrid.Text(e.RowIndex, ParamGridColumn.DataType)
                For i = 0 To RequestHeadersGrid.RowCount - 1
                    If RequestHeadersGrid.Checked(i) Then
                        If i = e.RowIndex Then
                            '跳过
                        Else
                            RequestHeadersGrid.Text(i, ParamGridColumn.DataType) = ls_content
                        End If
                    End If
                Next
            ElseIf e.ColumnIndex = ParamGridColumn.FldPath Then
                RequestHeadersGrid.Text(e.RowIndex, ParamGridColumn.FldName) = RequestHeadersGrid.Text(e.RowIndex, ParamGridColumn.FldPath)
            End If


        End Sub

        Private Sub OnAddHeaderClick(sender As Object, e As EventArgs) Handles AddHeaderRowButton.Click
            RequestHeadersGrid.Rows.Add()
            ' New header rows use headers as both TabName and TabPath, plus the default data type.
            RequestHeadersGrid.SetRow(RequestHeadersGrid.RowCount - 1, "headers", "param1", "参数名1", CType(_cboItems(_cboItemIndex), CboItem).Item, "", 0, 0, 0, "headers")

        End Sub

        Private Sub OnDeleteHeaderClick(sender As Object, e As EventArgs) Handles DeleteHeaderRowButton.Click
            ' Walks from the last index down, so removals do not shift rows that are still to be
            ' visited.
            For i = RequestHeadersGrid.Rows.Count - 1 To 0 Step -1
                If RequestHeadersGrid.Checked(i) Then
                    RequestHeadersGrid.Rows.RemoveAt(i)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Same behavior as the header grid: bulk data-type copy, and the path mirrored into the
        ''' name.
        ''' </summary>
        Private Sub OnQueryGridValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles RequestQueryGrid.CellValueChanged
            If e.ColumnIndex = ParamGridColumn.DataType Then
                Dim ls_content = RequestQueryGrid.Text(e.RowIndex, ParamGridColumn.DataType)
                For i = 0 To RequestQueryGrid.RowCount - 1
                    If RequestQueryGrid.Checked(i) Then
                        If i = e.RowIndex Then
                            '跳过
                        Else
                            RequestQueryGrid.Text(i, ParamGridColumn.DataType) = ls_content
                        End If
                    End If
                Next
            ElseIf e.ColumnIndex = ParamGridColumn.FldPath Then
                RequestQueryGrid.Text(e.RowIndex, ParamGridColumn.FldName) = RequestQueryGrid.Text(e.RowIndex, ParamGridColumn.FldPath)
            End If
        End Sub

        Private Sub OnAddQueryClick(sender As Object, e As EventArgs) Handles AddQueryRowButton.Click
            RequestQueryGrid.Rows.Add()
            ' New query rows use urlParam as both TabName and TabPath.
            RequestQueryGrid.SetRow(RequestQueryGrid.RowCount - 1, "urlParam", "param1", "参数名1", CType(_cboItems(_cboItemIndex), CboItem).Item, "", 0, 0, 0, "urlParam")
        End Sub

        Private Sub OnDeleteQueryClick(sender As Object, e As EventArgs) Handles DeleteQueryRowButton.Click
            ' Removal runs in reverse order for the same index reason as with headers.
            For i = RequestQueryGrid.Rows.Count - 1 To 0 Step -1
                If RequestQueryGrid.Checked(i) Then
                    RequestQueryGrid.Rows.RemoveAt(i)
                End If
            Next
        End Sub


        Private Sub OnApiNameChanged(sender As Object, e As EventArgs) Handles NameBox.TextChanged
            ' Keeps _currentApi.Name in step with the text box on every keystroke.
            _currentApi.Name = NameBox.Text
        End Sub

        Private Sub OnInsertVariableClick(sender As Object, e As EventArgs) Handles AddParamButton.Click
            Dim as1 = ApiUrlBox.Text
            ' The sequence is the number of '{' characters plus one. For example, 'x/{id}/y'
            ' splits into 2 parts, so the name ends in 2. On OK, the generated name in braces is
            ' inserted at the caret.
            Dim ai_seq = as1.Split("{"c).Length

            Dim ast_var = DpiScaler.LocalizeText("85672", "变量") & ai_seq

            Dim ld_frm1 As New FrmPubInput
            If ld_frm1.ShowAndReturn("", "", ast_var, "", False, False) = DialogResult.OK Then

                ApiUrlBox.Text = ApiUrlBox.Text.Insert(ApiUrlBox.SelectionStart, "{" & ast_var & "}")

            End If

        End Sub

        Private Sub OnAddBodyClick(sender As Object, e As EventArgs) Handles AddParamRowButton.Click
            _isLoading = True
            ' Inserts after the current row, or at 0 in an empty grid. The new row takes the
            ' current row's group name only when the grid already has more than one row, and its
            ' last value sets Manual = 1.
            Dim li_seq As Integer = IIf(RequestGrid.RowCount = 0, 0, RequestGrid.CurrentRowIndex + 1)
            RequestGrid.Rows.Insert(li_seq, False, IIf(RequestGrid.RowCount > 1, RequestGrid.Text(RequestGrid.CurrentRowIndex, ParamGridColumn.TabName), ""), "param1", "参数名1", CType(_cboItems(_cboItemIndex), CboItem).Item, "", 0, 0, 0, "", 1)
            RequestGrid.SelectedRow(li_seq)
            _isLoading = False
        End Sub

        ''' <summary>
        ''' Deleting a checked row not added by hand (Manual = 0) makes body confirmation required.
        ''' Reverse order keeps indexes valid.
        ''' </summary>
        Private Sub OnDeleteBodyClick(sender As Object, e As EventArgs) Handles DeleteParamRowButton.Click
            For i = RequestGrid.RowCount - 1 To 0 Step -1
                If RequestGrid.Checked(i) Then

                    If RequestGrid.Text(i, ParamGridColumn.Manual) = 0 Then
                        _bodyRequired = True
                    End If
                    RequestGrid.Rows.RemoveAt(i)
                End If
            Next

        End Sub

        Private Sub OnAddResponseClick(sender As Object, e As EventArgs) Handles AddParamRespRowButton.Click
            _isLoading = True
            ' Same placement as for body rows. The response row also fills both success cells with
            ' empty text and DtId with 0 before Manual = 1.
            Dim li_seq As Integer = IIf(ResponseGrid.RowCount = 0, 0, ResponseGrid.CurrentRowIndex + 1)
            ResponseGrid.Rows.Insert(li_seq, False, IIf(ResponseGrid.RowCount > 1, ResponseGrid.Text(ResponseGrid.CurrentRowIndex, ResponseGridColumn.TabName), ""), "param1", "参数名1", CType(_cboItems(_cboItemIndex), CboItem).Item, "", "", 0, 0, 0, "", 0, 1)
            ResponseGrid.SelectedRow(li_seq)
            _isLoading = False
        End Sub

        Private Sub OnDeleteResponseClick(sender As Object, e As EventArgs) Handles DeleteParamRespRowButton.Click
            For i = ResponseGrid.RowCount - 1 To 0 Step -1
                If ResponseGrid.Checked(i) Then
                    ' Removing a row not added by hand makes response confirmation required.
                    If ResponseGrid.Text(i, ResponseGridColumn.Manual) = 0 Then
                        _responseRequired = True
                    End If
                    ResponseGrid.Rows.RemoveAt(i)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Returns True for the body (argument True) or the response side when its flag is set or
        ''' its grid has a Manual = 1 row; otherwise returns False.
        ''' </summary>
        Private Function GetRequiredFlag(ByVal ab_isBody As Boolean)

            If ab_isBody Then
                If _bodyRequired = True OrElse HasRequiredRow(True) Then
                    '需要确认
                Else
                    Return False
                End If
            Else
                If _responseRequired = True OrElse HasRequiredRow(False) Then
                    '需要确认
                Else
                    Return False
                End If

            End If

            Return True
        End Function

        ''' <summary>
        ''' Writes both sides' confirmation results into the two ByRef arguments in one call. The
        ''' function result itself is always False.
        ''' </summary>
        Private Function CheckRequiredFlags(ByRef ab_isBody As Boolean, ByRef ab_isRp As Boolean) As Boolean

            ab_isBody = _bodyRequired = True OrElse HasRequiredRow(True)
            ab_isRp = _responseRequired = True OrElse HasRequiredRow(False)

            Return False
        End Function

        ''' <summary>
        ''' Stops at the first row with Manual = 1. An empty grid, or one with no hand-added rows,
        ''' gives False.
        ''' </summary>
        Private Function HasRequiredRow(ByVal ab_isBody As Boolean) As Boolean
            If ab_isBody Then
                For i = 0 To RequestGrid.RowCount - 1
                    If RequestGrid.Text(i, ParamGridColumn.Manual) = 1 Then
                        Return True

                    End If
                Next
            Else

                For i = 0 To ResponseGrid.RowCount - 1
                    If ResponseGrid.Text(i, ResponseGridColumn.Manual) = 1 Then
                        Return True

                    End If
                Next
            End If
            Return False
        End Function

        ''' <summary>
        ''' Shows only response rows whose TabName equals the combo's ItemData, compared
        ''' case-insensitively under Option Compare Text. An empty ItemData shows every row, and an
        ''' empty grid is left alone.
        ''' </summary>
        Private Sub OnGroupFilterChanged(sender As Object, e As EventArgs) Handles RespTabNameCombo.SelectedIndexChanged
            If ResponseGrid.RowCount = 0 Then
                Exit Sub
            End If
            Dim ls_tabType0 As String = RespTabNameCombo.ItemData
            For i = 0 To ResponseGrid.RowCount - 1
                If String.IsNullOrEmpty(ls_tabType0) Then
                    ResponseGrid.Rows.Item(i).Visible = True

                Else
                    ResponseGrid.Rows.Item(i).Visible = ResponseGrid.Text(i, ResponseGridColumn.TabName) = ls_tabType0
                End If
            Next
        End Sub


    End Class

End Namespace
