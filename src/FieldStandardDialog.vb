' Binds a field to a standard in a modal dialog and, for list-type standards, maps the standard's
' list fields onto destination fields supplied by the caller. ShowEditor copies the caller's
' values into the form's fields, shows the form, and writes the values back only on OK. Load
' builds one grid row per destination, then either opens the standard picker when no standard is
' set or fills the grid from the saved mapping. The mapping travels as comma-joined
' "fieldId->destId" pairs, parsed in ReadGridData and rebuilt in GetValueDic. Option Compare Text
' makes string equality in this file case-insensitive.
Option Compare Text

Partial Friend Class FieldStandardDialog

    Private Const TABHEIGHT As Int16 = 570
    Private Const GHOSTHEIGHT As Int16 = 170
    Private Const MAXHEIGHT As Int16 = 700

    Private Const FRM_WIDTH As Int16 = 100
    ''' <summary>
    ''' 前一个控件名称
    ''' </summary>
    Dim m_PreVarName As String
    ''' <summary>
    ''' 前一个标准ID（用于跳过窗体代码）
    ''' </summary>
    Dim m_intPreStdID As Integer
    ''' <summary>
    ''' 前一个标准名字（用于跳过窗体代码）
    ''' </summary>
    Dim m_strPreStdName As String
    ''' <summary>
    ''' 前一个标准类型
    ''' </summary>
    Dim m_ePreStdType As CESEnum_StdType
    ''' <summary>
    ''' Passed in as sXmlAttr and only forwarded to the standard picker.
    ''' </summary>
    Dim m_strPreType As String
    ''' <summary>
    ''' Saved mapping string in "fieldId-&gt;destId,fieldId-&gt;destId" form; it is cleared whenever
    ''' a new standard is picked and rebuilt from the grid on OK.
    ''' </summary>
    Dim m_strResult As String
    ''' <summary>
    ''' Destination ID of the result field itself; ReadGridData uses it to preselect a default when
    ''' no mapping is saved yet.
    ''' </summary>
    Dim m_intResultId As Integer

    ''' <summary>
    ''' Destination ID to display name; InitGrid makes one grid row per entry, so it must be set
    ''' before Load runs.
    ''' </summary>
    Dim m_PreListFld As Dictionary(Of Integer, String)

    ''' <summary>
    ''' Values start at 1 and are used directly as the column argument of the grid's Text accessor.
    ''' </summary>
    Private Enum GridColumn As Integer
        eColListFld = 1 '列表返回字段
        eColEqual = 2 '→
        eColDestName
        eColDestId
    End Enum

    ''' <summary>
    ''' The ByRef arguments are updated only when the dialog closes with OK; on Cancel the caller's
    ''' values stay as they were.
    ''' </summary>
    Public Function ShowEditor(ByVal pre_name As String, ByRef ret_data As Integer, ByRef ret_stdName As String, ByRef ret_stdType As CESEnum_StdType, ByVal sXmlAttr As String, ByVal intRstID As Integer, ByVal hashsList As Dictionary(Of Integer, String), ByRef strResult As String) As DialogResult
        Me.m_PreVarName = pre_name
        Me.m_intPreStdID = ret_data
        Me.m_strPreStdName = ret_stdName
        Me.m_ePreStdType = ret_stdType
        Me.m_strResult = strResult
        Me.m_strPreType = sXmlAttr
        Me.m_intResultId = intRstID
        Me.m_PreListFld = hashsList

        Dim dlgrst As DialogResult = Me.ShowDialog()
        If dlgrst = Windows.Forms.DialogResult.OK Then
            ret_data = Me.m_intPreStdID
            ret_stdName = Me.m_strPreStdName
            ret_stdType = Me.m_ePreStdType
            strResult = Me.m_strResult
        End If
        Return dlgrst
    End Function

    Private Sub SetFormSizeByStdType(ByVal eStdType As CESEnum_StdType)
        Dim shFormHeight As Integer
        Dim b_ShowTab As Boolean
        b_ShowTab = (eStdType = CESEnum_StdType.ective_fldstd_select)
        Me.SSTab1.Visible = b_ShowTab
        ' IIf returns Object, so the product is computed late-bound and then rounded into the
        ' Integer; with DpiScale 1.25 the tab layout gives 570 × 1.25 = 712.5, which is stored as
        ' 712.
        shFormHeight = IIf(b_ShowTab, TABHEIGHT, GHOSTHEIGHT) * DpiScaler.DpiScale
        Me.Height = shFormHeight
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        On Error GoTo err_Renamed
        ' With no standard chosen, OK does nothing and the dialog stays open.
        If Me.m_intPreStdID = 0 Then
            Exit Sub
        End If

        ' Only list-select standards carry a field mapping; any other type returns an empty
        ' mapping.
        If Me.m_ePreStdType = CESEnum_StdType.ective_fldstd_select Then
            Me.m_strResult = Me.GetValueDic()
        Else
            Me.m_strResult = ""
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
exit_Renamed:
        Exit Sub
err_Renamed:
        Call ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, "save", True, 0)
        Resume exit_Renamed
    End Sub

    Private Sub cmdSelStd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelStd.Click
        On Error GoTo err_Renamed

        ' When the picker reports failure, the form keeps its current standard and grid.
        Dim bRet As Boolean = ObtaTor.CMControl.ShowRtFieldInputDialog(m_intPreStdID, Me.m_strPreStdName, Me.m_ePreStdType, Me.m_strPreType, "", Nothing)
        If Not bRet Then
            '未获取到有效的标准
            Return
        End If

        Me.txtStdName.Text = Me.m_strPreStdName
        ' The old mapping is dropped before the grid is refilled, so ReadGridData falls back to
        ' the default preselection for the new standard.
        Me.m_strResult = ""
        Me.SetFormSizeByStdType(Me.m_ePreStdType)
        Me.ReFreshGridListData()
exit_Renamed:
        Return

err_Renamed:
        Call ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        ' After a failure here, OK stays disabled for the rest of the dialog's life.
        Me.cmdOk.Enabled = False
        Resume exit_Renamed
    End Sub

    Private Sub ReFreshGridListData()
        If Me.m_ePreStdType <> CESEnum_StdType.ective_fldstd_select Then
            Exit Sub
        End If
        Call ReadGridData()
    End Sub

    Private Sub mcl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_Renamed
        ' The grid rows must exist before initform, because ReadGridData only sets values on rows
        ' that are already there.
        InitGrid()

        Call initform()
        Return

err_Renamed:
        ' A failed load leaves the form open but with OK disabled.
        Me.cmdOk.Enabled = False
        Call ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    Private Sub initform()

        Me.txtFld.Text = Me.m_PreVarName
        Me.txtStdName.Text = m_strPreStdName

        Me.SetFormSizeByStdType(Me.m_ePreStdType)
        Call LoadOneListStdFld()
    End Sub

    Private Sub LoadOneListStdFld()
        ' With no standard yet, the picker opens at once during Load.
        If Me.m_ePreStdType = CESEnum_StdType.ective_fldstd_none Then
            Call cmdSelStd_Click(Me.cmdSelStd, New System.EventArgs())
            Exit Sub
        End If
        If Me.m_ePreStdType = CESEnum_StdType.ective_fldstd_select Then
            Call ReadGridData()
        End If
    End Sub

    Private Sub InitGrid()
        Dim intRow As Integer = 0
        Dim intCnt As Integer
        Dim intC As Integer
        With Me.grdList
            .ClearCols()
            ' The first column holds the chosen list field as a dropdown; its items are set later
            ' by ReadGridData.
            .AddCol(DpiScaler.LocalizeText("R25652", "列表返回字段"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.lstCheck, ControlLibrary.MyGrid.CESEnum_GridColDataType.EST_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '列表返回字段
            .AddCol("", 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.EST_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R58821", "填充目标"), 100, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.EST_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '目标
            ' Zero-width column that carries the destination ID, which is the value written on the
            ' right of "->" in the mapping.
            .AddCol("DestId", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Edit, ControlLibrary.MyGrid.CESEnum_GridColDataType.EST_String, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            .RowCount = 0
            intCnt = Me.m_PreListFld.Count
            .RowCount = intCnt

            For Each intC In Me.m_PreListFld.Keys
                ' Each row starts with no field chosen, an arrow, the destination name and its ID.
                .SetRow(intRow, "", "-->", Me.m_PreListFld(intC), intC)
                intRow = intRow + 1
            Next
        End With
    End Sub

    '获取表格中值的字典
    Private Function GetValueDic() As String
        Dim sret As String = ""
        Dim shRCnt As Integer
        Dim shI As Integer
        Dim stdlist As ESStdList
        Dim sFldids As String = ""

        shRCnt = Me.grdList.RowCount
        If shRCnt <> 0 Then

            stdlist = GetListStdItm()
            For shI = 0 To shRCnt - 1
                ' An empty cell and "0" both mean no field is returned for this destination; "0"
                ' is the blank first item of the dropdown.
                If Me.grdList.Text(shI, GridColumn.eColListFld) = "0" Then Continue For '非返回列
                If Me.grdList.Text(shI, GridColumn.eColListFld) = "" Then Continue For '非返回列
                ' A field ID that the current standard no longer reports is left out of the
                ' result.
                If IsNothing(stdlist.ListFld(Me.grdList.Text(shI, GridColumn.eColListFld))) Then Continue For
                If Len(sFldids) > 0 Then sFldids = sFldids + ","
                sFldids = sFldids + Me.grdList.Text(shI, GridColumn.eColListFld)
                ' Example: rows choosing field 5 for destination 12 and field 7 for destination 30
                ' give "5->12,7->30".
                sFldids = sFldids + "->" + Me.grdList.Text(shI, GridColumn.eColDestId)

            Next shI
            sret = sFldids

        End If
        Return sret
    End Function

    '读取标准库
    Private Sub ReadGridData()
        Dim shI As Integer

        Dim shFldIdTmp As Integer = 0
        Dim shLstFldCnt As Integer
        Dim stdlist As ESStdList
        ' The leading "0:" item is the blank choice, so with fields 5 "Code" and 7 "Name" the
        ' dropdown string becomes "0:,5:Code,7:Name".
        Dim sRetTypeFld As String = "0:"
        stdlist = Me.GetListStdItm
        shLstFldCnt = stdlist.CountListFld
        Dim strReturnTFld As String = ""
        Dim typListFld As CESType_ListFld

        For shI = 0 To shLstFldCnt - 1
            typListFld = stdlist.ListFld(shI)
            sRetTypeFld = sRetTypeFld & "," & CStr(stdlist.ListFld(shI).FldId) & ":" & stdlist.ListFld(shI).DispName

            ' If several fields are marked as return text, the last one in the list wins.
            If typListFld.IsReturnText Then
                shFldIdTmp = typListFld.FldId
                strReturnTFld = CStr(typListFld.FldId) + "->" + CStr(m_intResultId)
            End If

            typListFld = Nothing
        Next

        With Me.grdList
            .SetDropDown(1, TemplateTokens.ParseComboItems(sRetTypeFld))

            Dim strHashsTmp As New Dictionary(Of String, String)
            Dim strListFld() As String
            If Len(Me.m_strResult) > 0 Then
                strListFld = Split(Me.m_strResult, ",")
                For shI = 0 To UBound(strListFld)
                    ' The dictionary is keyed by destination ID with the field ID as value. Each
                    ' entry must contain "->", and a repeated destination ID makes Add throw.
                    strHashsTmp.Add(Split(strListFld(shI), "->")(1), Split(strListFld(shI), "->")(0))
                Next
            End If

            For shI = 0 To .RowCount - 1
                ' Every selection is reset first, so rows that are absent from the mapping end up
                ' blank.
                .Value(shI, 1) = 0
            Next shI

            If Len(Me.m_strResult) = 0 Then
                '若字段还没有配置，就选择与之名字相同的返回值样式设置
                For shI = 0 To .RowCount - 1
                    ' Only the row whose destination is the result field gets the return-text
                    ' field. The early exit skips AutoResizeColumns.
                    If .Text(shI, GridColumn.eColDestId) = m_intResultId Then
                        .Value(shI, 1) = CLng(shFldIdTmp)
                        Exit Sub
                    End If
                Next shI
            Else
                Dim shCount As Integer = 0
                '先填充表内已有数据
                For shI = 0 To .RowCount - 1

                    ' Rows whose destination is not in the saved mapping keep the blank choice.
                    If Not strHashsTmp.ContainsKey(.Text(shI, GridColumn.eColDestId)) Then Continue For
                    If Not IsNothing(stdlist.ListFld(strHashsTmp(.Text(shI, GridColumn.eColDestId)))) Then
                        .Value(shI, 1) = CLng(strHashsTmp(.Text(shI, GridColumn.eColDestId)))
                    End If
                    shCount = shCount + 1
                    ' Stops once as many matching rows have been seen as the mapping has entries,
                    ' which also skips AutoResizeColumns.
                    If shCount = strHashsTmp.Count Then
                        Exit Sub
                    End If

                Next

            End If
            .AutoResizeColumns()

        End With

    End Sub

    Private Function GetListStdItm() As ESStdList
        Dim rep As ESStdListRepo = New ESStdListRepo()

        Dim listStd As ESStdList
        ' The Integer ID is converted to the dictionary's String key, so each standard is read
        ' from the repository at most once per dialog instance.
        If m_StdListHash.ContainsKey(m_intPreStdID) Then
            listStd = m_StdListHash(m_intPreStdID)
        Else
            listStd = New ESStdList
            rep.Connect(SessionContext.ConnState, "", "")
            listStd = rep.GetOne(m_intPreStdID)
            If listStd Is Nothing Then
                ' Raising here passes the repository's error to the caller's error handler, and a
                ' failed read is never cached.
                Err.Raise(rep.ErrNumber, , rep.ErrDescription)
            End If
            m_StdListHash.Add(m_intPreStdID, listStd)
        End If
        GetListStdItm = listStd
    End Function

    '记录标准，表内数据源快速匹配功能用时已获取过的标准值
    Dim m_StdListHash As New Dictionary(Of String, ESStdList)

    Private Sub btnMatch_Click(sender As System.Object, e As System.EventArgs) Handles MatchButton.Click
        Dim stdLst As ESStdList
        Try
            stdLst = GetListStdItm()
        Catch ex As Exception
            Call ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
            Return
        End Try
        ' Only rows with no field chosen are filled; choices made earlier are never overwritten.
        For i As Integer = 0 To Me.grdList.Rows.Count - 1
            If Me.grdList.Text(i, GridColumn.eColListFld) = "" _
                OrElse Me.grdList.Text(i, GridColumn.eColListFld) = "0" Then

                For j As Integer = 0 To stdLst.CountListFld - 1
                    ' Matching is by display name against the destination name, case-insensitive
                    ' under Option Compare Text. If several fields match, the last one is the one
                    ' committed.
                    If stdLst.ListFld(j).DispName = Me.grdList.Text(i, GridColumn.eColDestName) Then

                        Me.grdList.CurrentCell = Me.grdList.Rows(i).Cells(0)
                        Me.grdList.BeginEdit(False)
                        Dim cb As DataGridViewComboBoxEditingControl = CType(Me.grdList.EditingControl, DataGridViewComboBoxEditingControl)
                        ' The +1 skips the blank "0:" item at the top of the dropdown.
                        cb.SelectedIndex = j + 1
                        Me.grdList.CommitEdit(DataGridViewDataErrorContexts.CurrentCellChange)
                    End If
                Next
            End If

        Next
    End Sub

    Private Sub grdList_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdList.KeyDown
        If e.KeyCode = Keys.Delete Then
            For i As Integer = 0 To Me.grdList.SelectedRows.Count - 1
                ' Clearing the cell to empty makes GetValueDic leave that destination out of the
                ' mapping.
                Me.grdList.Text(Me.grdList.SelectedRows(i).Index, GridColumn.eColListFld) = ""
            Next
        End If
    End Sub
End Class
