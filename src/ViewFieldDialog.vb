' Edits the field list of an ESDBView in a grid dialog. ShowForView stores the view and opens the
' form modally, the Load handler fills one row per field, and the user adds, deletes, reorders or
' edits rows, choosing expressions through a popup editor or a batch selection form. Each row
' holds an expression, a field name, a hidden original name and a hidden base type. On OK, pCheck
' validates the grid, and only if it passes is a new field collection built in row order and
' assigned to the view. Option Compare Text makes the = string tests in this file ignore case.
Option Compare Text

Imports ObtaTor

Friend Class ViewFieldDialog

    ''' <summary>
    ''' The view is kept in m_ThisView before ShowDialog so the Load, popup and OK handlers can
    ''' reach it; within this code OK is set only after cmdOk has replaced the view's Fields.
    ''' </summary>
    Public Function ShowForView(ByRef v As ESDBView) As DialogResult
        m_ThisView = v
        Dim iResult = MyBase.ShowDialog()
        Return iResult
    End Function
    Private m_ThisView As ESDBView
    ''' <summary>
    ''' Grid column indexes, starting at 1 and following the order of the four AddCol calls in
    ''' pLoadData; the literal 1, 2 and 4 in the batch code are these same Exp, Fld and BaseType
    ''' columns.
    ''' </summary>
    Private Enum GridColumn
        Exp = 1
        Fld = 2
        OldName = 3
        BaseType = 4
    End Enum
    '上移、下移 按钮的Enable
    Private Sub pReSetBtnEnable(ByVal pRow As Integer)
        ' With zero or one row neither move is possible, so both buttons are off; otherwise the
        ' first row can only go down, the last only up, and any other value, including -1 for no
        ' current row, enables both. Example: 3 rows and pRow=2 give Up on, Down off.
        If Me.grd.RowCount <= 1 Then
            Me.cmdUp.Enabled = False
            Me.cmdDown.Enabled = False
            Exit Sub
        End If
        If pRow = 0 Then
            Me.cmdUp.Enabled = False
            Me.cmdDown.Enabled = True
        ElseIf pRow = Me.grd.RowCount - 1 Then
            Me.cmdUp.Enabled = True
            Me.cmdDown.Enabled = False
        Else
            Me.cmdUp.Enabled = True
            Me.cmdDown.Enabled = True
        End If
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        ' The new empty row is appended at the end, and the buttons are set as if it were the
        ' current row.
        Me.grd.RowCount = Me.grd.RowCount + 1
        pReSetBtnEnable(Me.grd.RowCount - 1)
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub cmdDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDel.Click

        If Me.grd.RowCount = 0 Then Exit Sub
        ' Walks from the last row to the first so removing a checked row does not shift the
        ' indexes of rows not yet visited.
        For k = Me.grd.RowCount - 1 To 0 Step -1
            If Me.grd.Checked(k) Then
                Me.grd.Rows.RemoveAt(k)
            End If
        Next
        pReSetBtnEnable(Me.grd.CurrentRowIndex)
    End Sub
    Private Sub cmdUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUp.Click
        ' -1 is passed as the row argument, then the button state is recomputed from the grid's
        ' current row.
        Me.grd.UpRow(-1)
        pReSetBtnEnable(Me.grd.CurrentRowIndex)
    End Sub
    Private Sub cmdDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDown.Click
        Me.grd.DownRow(-1)
        pReSetBtnEnable(Me.grd.CurrentRowIndex)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click

        '检查通过才保存
        If Not pCheck() Then Exit Sub
        Dim rowCount As Integer
        Dim iField As ESDBField
        Dim iFields As New ESDBFields
        On Error GoTo err

        '真实字段名，必须存在，以定义的那个字段为主
        rowCount = Me.grd.RowCount
        ' Rows become fields in grid order, so No records each row's position.
        For i = 0 To rowCount - 1
            ' An empty hidden old name marks a row added in this dialog: it reuses the view's
            ' field of the same name if there is one, else a new field. Loaded rows carry their
            ' original name here, so a renamed row still updates its own field object. pCheck has
            ' already rejected a name equal to another row's old name, which keeps two rows from
            ' resolving to the same field.
            If Me.grd.Text(i, GridColumn.OldName) = "" Then
                iField = m_ThisView.Fields.Item(Me.grd.Text(i, GridColumn.Fld))
                If iField Is Nothing Then
                    iField = New ESDBField
                End If
            Else
                iField = m_ThisView.Fields.Item(Me.grd.Text(i, GridColumn.OldName))
            End If
            With iField
                ' The stored name has special characters removed, and RealName is kept equal to
                ' it.
                .Name = NameValidator.StripSpecialChars(Me.grd.Text(i, GridColumn.Fld), "")
                .RealName = .Name
                .Expr = Me.grd.Text(i, GridColumn.Exp)
                .BaseType = Me.grd.Text(i, GridColumn.BaseType)
                .No = i
            End With
            iFields.Add(iField)
        Next
        ' The collection is replaced wholesale, so fields whose rows were deleted are dropped. An
        ' error before this point goes to err, is shown, and leaves Fields unassigned with the
        ' dialog still open.
        m_ThisView.Fields = iFields
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
Finish:
        iFields = Nothing
        iField = Nothing
        Exit Sub
err:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume Finish
    End Sub

#Region "对话框载入"
    Private Sub ViewFieldDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        On Error GoTo err
        pLoadData()
        pReSetBtnEnable(Me.grd.CurrentRowIndex)
        Exit Sub
err:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    '装载数据
    Private Sub pLoadData()
        Dim iOrder As Object
        With Me.grd
            ' Columns are cleared and rebuilt on every load; the old-name and base-type columns
            ' are read-only with width 0, so they stay hidden while holding data for cmdOk and
            ' pCheck.
            .RowCount = 0
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R37026", "表达式"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.BtnPopup, ControlLibrary.MyGrid.CESEnum_GridColDataType.S_String,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R37027", "字段名"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.S_String, ControlLibrary.MyGrid.CESEnum_GridColDataType.S_String,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("oldName", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.S_ReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.S_String,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("baseType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.S_ReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.S_String,
                    DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        End With
        Dim iCount As Integer
        iCount = m_ThisView.Fields.Count
        ' A view with no fields leaves the grid empty.
        If iCount = 0 Then Exit Sub

        Me.grd.RowCount = iCount
        For iOrder = 0 To iCount - 1
            With m_ThisView.Fields.Item(iOrder)
                ' The name goes into both the field-name and old-name columns; the old name is the
                ' key cmdOk uses to find the field after the user renames the row.
                Me.grd.SetRow(iOrder, False, .expr, .Name, .Name, CInt(.BaseType))
            End With
        Next
    End Sub
#End Region

#Region "效验网格"
    Private Function pCheck() As Boolean
        pCheck = False
        Dim errmsg As String
        Dim bExistsICName As Boolean
        On Error GoTo err
        '检查不能空
        If Me.grd.RowCount = 0 Then Err.Raise(37028, , DpiScaler.LocalizeText("R37028"))

        bExistsICName = False
        Dim errDupIC As String = ""
        ' All rows are first reset to the normal color so marks from an earlier failed check are
        ' cleared.
        Me.grd.SetRowColor(0, Me.grd.RowCount - 1, ControlLibrary.MyGrid.CESEnum_GrdColor.Ok)
        For i = 0 To Me.grd.RowCount - 1
            If Me.grd.Text(i, GridColumn.Exp) = "" Or Me.grd.Text(i, GridColumn.Fld) = "" Then
                Err.Raise(37029, , DpiScaler.LocalizeText("R37029"))
            End If

            ' Expressions longer than 4000 characters are refused with a message naming the field,
            ' the limit and the text.
            Dim nMaxLen As Integer = 4000
            If Me.grd.Text(i, GridColumn.Exp).Length() > nMaxLen Then
                Err.Raise(-1, , DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("54965", "字段 @ 的限定长度是 @, 赋值内容 @ 超长。"),
                                                             New Object() {Me.grd.Text(i, GridColumn.Fld), nMaxLen, Me.grd.Text(i, GridColumn.Exp)}))
            End If
            ' 相同定义的字段
            For j = i + 1 To Me.grd.RowCount - 1
                ' Each row's name is compared, ignoring case, with the names and old names of the
                ' rows after it. Matches are colored as errors and collected so all duplicates
                ' appear in one message after the loop; for names A, b, a only the third row is
                ' flagged. An empty old name never matches, because row i's name is already
                ' required to be non-empty.
                If (Me.grd.Text(i, GridColumn.Fld).ToLower = Me.grd.Text(j, GridColumn.Fld).ToLower) _
                    OrElse (Me.grd.Text(i, GridColumn.Fld).ToLower = Me.grd.Text(j, GridColumn.OldName).ToLower) Then
                    bExistsICName = True
                    PubFunc.AppItemToList(Me.grd.Text(j, GridColumn.Fld), errDupIC, ",", False)
                    Me.grd.SetRowColor(j, 0, ControlLibrary.MyGrid.CESEnum_GrdColor.Err)
                End If
            Next
            ' An invalid name selects its row and stops the check at once, before any duplicate
            ' message.
            If Not NameValidator.ValidateObjectName(Me.grd.Text(i, GridColumn.Fld), errmsg) Then
                Me.grd.SelectedRow(i)
                Err.Raise(-1, , errmsg)
            End If
        Next
        If bExistsICName Then
            Err.Raise(37040, , DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R37040"), New Object() {errDupIC}))
        End If
        pCheck = True
Finish:
        Exit Function
err:
        pCheck = False
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume Finish
    End Function
#End Region

    ''' <summary>
    ''' Passes the given row to DownRow, then refreshes the button state.
    ''' </summary>
    Private Sub pDelFld(ByVal pRow As Integer)
        Me.grd.DownRow(pRow)
        pReSetBtnEnable(Me.grd.CurrentRowIndex)
    End Sub
    Private Sub pClearGrid(ByVal pRow As Integer, ByVal pCol As Integer) Handles grd.popClear
        ' Empties the cell whose clear action was used.
        Me.grd.Text(pRow, pCol) = ""
    End Sub
    Private Sub grd_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles grd.SelectionChanged
        pReSetBtnEnable(Me.grd.CurrentRowIndex)
    End Sub
    Private Sub grd_popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles grd.popup

        Dim pDataType As Enum_ExpDataType = Enum_ExpDataType.SmallText
        Dim pExp As String
        Dim pIsAtom As Boolean
        ' The current cell text is edited in the expression editor, which is given the view's base
        ' tables and SmallText as the default type.
        pExp = Me.grd.Text(e.RowIndex, e.ColumnIndex)
        Dim iExp As New frmDgn_Exp
        If iExp.ShowAndReturn(pExp, pIsAtom, pDataType, Enum_esExpUseFor.Enum_FormulaField, Enum_ExpDataType.SmallText, m_ThisView.BaseTables,
                              "", "", False, 0, "", "", "", "", False) _
                 = Windows.Forms.DialogResult.OK Then
            Me.grd.Text(e.RowIndex, e.ColumnIndex) = pExp
            ' The type chosen in the editor is stored as an integer in the hidden BaseType column,
            ' which cmdOk copies to the field.
            Me.grd.Text(e.RowIndex, GridColumn.BaseType) = CInt(pDataType)
            If pIsAtom Then
                Dim sa() As String
                ' For an atomic expression the text after the first dot becomes the field name:
                ' Orders.Amount gives Amount, while text without a dot leaves the name unchanged.
                sa = Split(pExp, ".")
                If UBound(sa) > 0 Then
                    Me.grd.Text(e.RowIndex, GridColumn.Fld) = sa(1)
                End If
            End If

        End If
    End Sub

    Private Sub btnBatchSetting_Click(sender As Object, e As EventArgs) Handles BatchButton.Click

        Dim iFrm As New frmDgn_SelectViewFld()
        ' Before the selection form shows its grid, selectView_afterGridLoad ticks the entries
        ' already present here.
        AddHandler iFrm.AfterGridLoad, AddressOf selectView_afterGridLoad
        Dim fldStr = ""
        Dim existFld As String = ""
        ' Existing expressions from column 1 (Exp) are collected as a comma list so picks already
        ' in the grid are skipped.
        For i = 0 To grd.RowCount - 1
            PubFunc.AppItemToList(grd.Text(i, 1), existFld, ",", False)
        Next
        If iFrm.ShowAndReturn(Me.m_ThisView.BaseTables, Enum_ExpDataType.SmallText, fldStr) = DialogResult.OK Then
            If String.IsNullOrEmpty(fldStr) Then
                Return
            End If
            Dim fldArray As String() = fldStr.Split(","c)

            For i = 0 To fldArray.Length - 1
                ' Each picked item has the form expression@type; for Orders.Amount@3 the new row
                ' gets expression Orders.Amount, base type 3 and field name Amount.
                Dim singleFld As String() = fldArray(i).Split("@"c)
                If PubFunc.ItemExists(singleFld(0), existFld, ",") Then
                    Continue For
                End If
                grd.RowCount = grd.RowCount + 1 '当前只能加最后一条
                grd.Text(grd.RowCount - 1, 1) = singleFld(0)
                grd.Text(grd.RowCount - 1, 4) = singleFld(1)
                grd.Text(grd.RowCount - 1, 2) = singleFld(0).Split("."c)(1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs when the selection form has loaded its grid: each row there whose column 3 equals an
    ''' expression already in this dialog's grid is checked.
    ''' </summary>
    Private Sub selectView_afterGridLoad(ByVal grid As ControlLibrary.MyGrid)
        Dim selectedStr As String = ""
        For i = 0 To grd.RowCount - 1
            PubFunc.AppItemToList(grd.Text(i, 1), selectedStr, ",", False)
        Next
        ' With no rows in this dialog there is nothing to tick.
        If String.IsNullOrEmpty(selectedStr) Then
            Return
        End If
        For i = 0 To grid.RowCount - 1
            If PubFunc.ItemExists(grid.Text(i, 3), selectedStr, ",") Then
                grid.Checked(i) = True
            End If
        Next
    End Sub
End Class
