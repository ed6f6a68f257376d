' Dialog that defines fields attached to a template table through an equality join with a source
' database table, and saves them. ShowAndReturn stores the template table and the optional field
' being edited, then shows the form modally. On load, ReLoad builds both grids, fills the table
' list, rebuilds the join rows from the stored XML and checks the fields already attached.
' Choosing a source table refills grdFld, and each pick made in a join popup calls ReFillJoin to
' check existing fields. OK validates the input, serializes the join rows to XML, checks for
' duplicate names and bindings, and replaces the matching attached fields through the repository
' in one update call.
Option Compare Text
Option Explicit On
Namespace ObtaTor
Public Partial Class frmDgn_AttchFldJoin
    Inherits BaseDialogForm
    ''' <summary>
    ''' Cell indices of grdJoin in the order of the AddCol calls in ReLoad, starting at 1. Index 2,
    ''' the read-only "=" column, has no member.
    ''' </summary>
    Private Enum CESEnum_Col
        JoinFldName = 1
        TabName = 3
        FldName = 4
    End Enum

    ''' <summary>
    ''' Cell indices of grdFld: source field name, display name for the new attached field, and the
    ''' template field it binds to.
    ''' </summary>
    Private Enum CESEnum_RealCol
        FldName = 1
        Name = 2
        Bind = 3
    End Enum

    Private rtTable As ESRtTable ' 本模板表
    ''' <summary>
    ''' Attached field being edited, or Nothing when creating. Its Dt and JoinCond identify the
    ''' group of fields that OK replaces.
    ''' </summary>
    Private rtAttchFld As ESAttchField
    ''' <summary>
    ''' Tables available to the logged-in user, loaded by ReloadDBDt. Ids stored in the combo are
    ''' looked up here.
    ''' </summary>
    Private cdDb As ESDBTables
    ''' <summary>
    ''' Selected source table. Its Fields are overwritten with the repository copy each time the
    ''' combo selection changes.
    ''' </summary>
    Private rtCdDb As ESDBTable
    ''' <summary>
    ''' Source table name of the edited field. ReloadDBDt selects the combo item with this name, so
    ''' it stays empty for a new field and nothing is preselected.
    ''' </summary>
    Private strDt As String
    ''' <summary>
    ''' Join XML of the edited field. OK overwrites it with the newly built XML before the attached
    ''' fields are created.
    ''' </summary>
    Private strJoinCond As String

    Public Overloads Function ShowAndReturn(ByVal rtTable As ESRtTable, Optional ByVal rtFld As ESAttchField = Nothing) As DialogResult
        Me.rtTable = rtTable
        Me.rtAttchFld = rtFld
        ' Without an edited field both strings stay empty, and ReLoad keeps its single blank join
        ' row.
        If Not rtFld Is Nothing Then
            strDt = rtFld.Dt
            strJoinCond = rtFld.JoinCond
        End If

        ' The OK handler saves the fields itself, so the caller only receives the dialog result.
        Dim res As DialogResult = Me.ShowDialog()
        If res = DialogResult.OK Then
        End If

        Return res
    End Function

    Private Sub OnMe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call ReLoad()

        Catch ex As Exception
            ' Load failures are reported but do not close the form.
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub ReLoad()
        With grdJoin
            ' The template side of a join row is always this template table. Only the source field
            ' and the template field are chosen, both through popup combos.
            .AddCol(DpiScaler.LocalizeText("R87213", "引用表字段"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Combobox, ControlLibrary.MyGrid.CESEnum_GridColDataType.FreeText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("=", 30, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.FreeText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R87214", "本模板表名"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.FreeText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R87215", "本模板字段名"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Combobox, ControlLibrary.MyGrid.CESEnum_GridColDataType.FreeText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .MultiSelect = True
            ' Starts with one join row that already names this template table. The row is replaced
            ' when a stored join condition exists.
            .RowCount = 1
            .SetRow(0, New Object() {"", "=", rtTable.Name, ""})
        End With

        With grdFld
            .AddCol(DpiScaler.LocalizeText("R87216", "字段名"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.ReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.FreeText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R87217", "显示名"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.SingleCellEdit, ControlLibrary.MyGrid.CESEnum_GridColDataType.FreeText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R87220", "绑定到已有字段"), 150, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.Combobox, ControlLibrary.MyGrid.CESEnum_GridColDataType.FreeText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)

            ' Links the search box to the field grid, then clears it so no earlier filter remains.
            SearchBox.Grid = grdFld
            SearchBox.Reset()
        End With

        ' This must run before the loop that marks attached fields. Selecting the stored table
        ' fills grdFld through the SelectedIndexChanged handler, and that loop reads grdFld's rows
        ' and rtCdDb.Name.
        Call ReloadDBDt()

        Dim joinDoc As System.Xml.XmlDocument
        Dim joinNode As System.Xml.XmlElement
        If Not String.IsNullOrEmpty(strJoinCond) Then
            joinDoc = New Xml.XmlDocument
            ' With no resolver the parser fetches no external resources referenced by the stored
            ' text.
            joinDoc.XmlResolver = Nothing
            joinDoc.LoadXml(strJoinCond)

            grdJoin.RowCount = joinDoc.DocumentElement.ChildNodes.Count
            Dim iRow As Integer = 0
            For Each joinNode In joinDoc.DocumentElement.ChildNodes
                ' Each "join" node stores qualified names. For example left="A.id" right="T.aid"
                ' becomes the row id = T aid. Only the segment after the first dot of "left" is
                ' kept, because the source table comes from the combo.
                grdJoin.SetRow(iRow, New Object() {joinNode.GetAttribute("left").Split(CChar("."))(1), "=", joinNode.GetAttribute("right").Split(CChar("."))(0), joinNode.GetAttribute("right").Split(CChar("."))(1)})
                iRow += 1
            Next
        End If

        Dim bind As Boolean = False
        If Not rtAttchFld Is Nothing Then
            ' Finds attached fields in the same group as the edited one, meaning the same source
            ' table and the same join XML text. It then checks each one's row in grdFld.
            For Each fld In Me.rtTable.AttchFields
                If StrComp(fld.Dt, rtAttchFld.Dt, CompareMethod.Text) = 0 AndAlso
                StrComp(fld.JoinCond, rtAttchFld.JoinCond, CompareMethod.Text) = 0 Then
                    For i As Integer = 0 To grdFld.RowCount - 1
                        Dim sAttchExpr As String = rtCdDb.Name & "." & grdFld.Text(i, CInt(CESEnum_RealCol.FldName))
                        If StrComp(sAttchExpr, fld.AttchExpr, CompareMethod.Text) = 0 Then
                            grdFld.Checked(i) = True
                            ' A custom display name is shown only for unbound fields whose name
                            ' differs from the source field name. A bound field gets its name from
                            ' the template field.
                            If StrComp(fld.Name, grdFld.Text(i, CInt(CESEnum_RealCol.FldName)), CompareMethod.Text) <> 0 AndAlso fld.BindRtfId = 0 Then
                                grdFld.Text(i, CInt(CESEnum_RealCol.Name)) = fld.Name
                            End If
                            If fld.BindRtfId = 0 Then Exit For

                            bind = True
                            grdFld.CellReadonly(i, CInt(CESEnum_RealCol.Name)) = True
                            grdFld.Text(i, CInt(CESEnum_RealCol.Bind)) = rtTable.Fields.ItemById(fld.BindRtfId).Name
                            Exit For
                        End If
                    Next
                End If
            Next
        End If

        chkFldBind.Checked = bind

    End Sub

    Private Sub ReloadDBDt()
        cboDatatables.Clear()
        ' An empty result leaves the combo empty and rtCdDb unset. CheckInput and the popups then
        ' report that no table is selected.
        cdDb = TemplateService.GetTable(SessionContext.ConnState.loginInfo.userId, True, False, False)
        If cdDb.Count = 0 Then Exit Sub

        Dim sel As Integer = -1
        For i As Integer = 0 To cdDb.Count - 1
            ' The table id is the item data and the name is the visible text. Matching strDt
            ' against the name is case-insensitive.
            cboDatatables.AddItem(cdDb.Item(i).Id, cdDb.Item(i).Name, True)
            If StrComp(strDt, cdDb.Item(i).Name, CompareMethod.Text) = 0 Then
                sel = i
                rtCdDb = cdDb.Item(i)
            End If
        Next

        ' Setting the index raises SelectedIndexChanged, which loads the selected table's fields
        ' into grdFld.
        If sel <> -1 Then cboDatatables.SelectedIndex = sel
    End Sub

    Private Sub OnbtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' New rows start like the initial row, with this template table's name prefilled.
            grdJoin.Rows.Add()
            grdJoin.SetRow(grdJoin.RowCount - 1, New Object() {"", "=", rtTable.Name, ""})
        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub OnbtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Try
            Dim row As Integer
            If grdJoin.CheckedRowsCount > 0 Then
                ' Checked rows are removed from the bottom up so the indices still to be visited
                ' do not shift. When rows are checked, the current row is left alone.
                For row = grdJoin.Rows.Count - 1 To 0 Step -1
                    If grdJoin.Checked(row) Then
                        grdJoin.Rows.RemoveAt(row)
                    End If
                Next
                Exit Sub
            End If

            row = grdJoin.CurrentRowIndex
            If row >= 0 Then
                grdJoin.Rows.RemoveAt(row)
            End If

        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ' 确认
    Private Sub OncmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try
            ' CheckInput guarantees a selected table, complete join rows and at least one checked
            ' field before any XML is built.
            If Not CheckInput() Then Exit Sub

            ' The document only creates elements. The root "joins" is never appended to it and is
            ' serialized directly through OuterXml.
            Dim joinDoc = New Xml.XmlDocument
            Dim join = joinDoc.CreateElement("joins")
            ' Produces the same XML shape that ReLoad parses and ReFillJoin builds. Comparisons
            ' elsewhere are on this text, so row order and values must match exactly to count as
            ' the same group.
            For i As Integer = 0 To grdJoin.RowCount - 1
                Dim leq = joinDoc.CreateElement("join")
                leq.SetAttribute("left", rtCdDb.Name & "." & grdJoin.Text(i, CInt(CESEnum_Col.JoinFldName)))
                leq.SetAttribute("op", "=")
                leq.SetAttribute("right", grdJoin.Text(i, CInt(CESEnum_Col.TabName)) & "." & grdJoin.Text(i, CInt(CESEnum_Col.FldName)))
                join.AppendChild(leq)
            Next

            ' Every new attached field receives this string as JoinCond. It also selects which
            ' existing fields are deleted when creating a new group.
            strJoinCond = join.OuterXml

            Dim afs As New List(Of ESAttchField)

            For i As Integer = 0 To grdFld.RowCount - 1
                If grdFld.Checked(i) Then
                    Dim bind As Integer = 0
                    If chkFldBind.Checked Then
                        Dim sBind As String = grdFld.Text(i, CInt(CESEnum_RealCol.Bind))
                        ' The Bind cell holds a template field name, which is resolved to its id.
                        ' Bound fields get an empty Name, and unbound ones get the trimmed display
                        ' name or, if that is blank, the source field name.
                        If Not String.IsNullOrEmpty(sBind) Then bind = rtTable.Fields.Item(grdFld.Text(i, CInt(CESEnum_RealCol.Bind))).Id
                    End If
                    Dim varName As String = ""
                    If bind = 0 Then
                        varName = grdFld.Text(i, CInt(CESEnum_RealCol.Name)).Trim
                        If String.IsNullOrEmpty(varName) Then varName = grdFld.Text(i, CInt(CESEnum_RealCol.FldName))
                    End If

                    ' 创建 ESAttchField 对象
                    afs.Add(New ESAttchField With {.RtId = rtTable.RtId,
                               .AttchType = CESEnum_AttchFldType.JoinCondField,
                               .RttId = rtTable.Id,
                               .Dt = rtCdDb.Name,
                               .JoinCond = strJoinCond,
                               .Name = varName,
                               .BindRtfId = bind,
                               .AttchExpr = rtCdDb.Name & "." & grdFld.Text(i, CInt(CESEnum_RealCol.FldName)),
                               .No = rtTable.Fields.Count + rtTable.AttchFields.Count + i
                            })

                End If
            Next

            ' 找出要替换的原有引用字段
            Dim delFlds As New List(Of ESAttchField)

            ' Names of the attached fields that survive the update. New names must not collide
            ' with them.
            Dim nams As List(Of String) = New List(Of String) ' 其他附加字段的名称

            For Each d In rtTable.AttchFields
                If Not (rtAttchFld Is Nothing) Then
                    ' When editing, the group to replace is found by the edited field's original
                    ' table and join text. If the joins were changed, the old group is still
                    ' removed.
                    If d.AttchType = CESEnum_AttchFldType.JoinCondField AndAlso StrComp(d.Dt, rtAttchFld.Dt, CompareMethod.Text) = 0 AndAlso StrComp(d.JoinCond, rtAttchFld.JoinCond, CompareMethod.Text) = 0 Then
                        delFlds.Add(d)
                    Else
                        nams.Add(d.Name)
                    End If
                Else

                    ' When creating, any existing group with the same table and the identical new
                    ' join XML is replaced, so the save does not duplicate it.
                    If d.AttchType = CESEnum_AttchFldType.JoinCondField AndAlso StrComp(d.Dt, rtCdDb.Name, CompareMethod.Text) = 0 AndAlso _
                        StrComp(d.JoinCond, strJoinCond, CompareMethod.Text) = 0 Then
                        delFlds.Add(d)
                    Else
                        nams.Add(d.Name)
                    End If
                End If
            Next

            For Each f In afs
                ' The count includes f itself, so more than 1 means another new field binds the
                ' same template field. Unbound fields (id 0) are skipped.
                If afs.Where(Function(b) (Not f.BindRtfId = 0) AndAlso b.BindRtfId = f.BindRtfId).Count > 1 Then
                    Call ErrorControl.EchoMsg(DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R87221", "字段 @ 绑定重复，请重新选择。"), rtTable.Fields.ItemById(f.BindRtfId).Name))
                    Exit Sub
                End If

                ' This applies only when f is unbound. Bound entries carry empty names, so they do
                ' not match a non-empty name.
                If afs.Where(Function(b) StrComp(b.Name, f.Name, CompareMethod.Text) = 0 AndAlso f.BindRtfId = 0).Count > 1 Then
                    Call ErrorControl.EchoMsg(DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R87218", "字段名 @ 重复，请重新输入名称。"), f.Name))
                    Exit Sub
                End If

                ' 检查是否与数据表中的字段名重复
                If f.BindRtfId = 0 Then
                    ' A name clash with a template field, a template field alias, or a surviving
                    ' attached field blocks the save. The first failing check leaves the dialog
                    ' open with nothing written.
                    If rtTable.Fields.FindByNameOrAlias(f.Name) Is Nothing = False OrElse nams.Exists(Function(n) StrComp(n, f.Name, CompareMethod.Text) = 0) Then
                        Call ErrorControl.EchoMsg(DpiScaler.FormatPlaceholders(DpiScaler.LocalizeText("R25673", "字段名 @ 在数据表 @ 上已定义成其他字段或者别名，请重新输入名称。"), f.Name, rtTable.Name))
                        Exit Sub
                    End If
                End If
            Next

            Dim attchRepo As ESAttchFieldRepo = New ESAttchFieldRepo
            attchRepo.Connect(SessionContext.ConnState, "", "")

            ' Deletion of the old group and insertion of the new fields are passed together in one
            ' call. On failure the repository's error is shown and the dialog stays open.
            If attchRepo.UpdateFlds(delFlds, afs) = False Then
                Call ErrorControl.EchoError(attchRepo, 0)
                Exit Sub
            End If

            ' After a successful update, GetAll is called with rtTable before the dialog reports
            ' OK.
            attchRepo.GetAll(rtTable)
            Me.DialogResult = DialogResult.OK
            Me.Close()


        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Function CheckInput() As Object
        Dim bo As Boolean = True

        ' No item data means no table has been chosen in the combo.
        bo = (Not cboDatatables.ItemData Is Nothing)
        If bo = False Then
            Call ErrorControl.EchoMsg(DpiScaler.LocalizeText("R87210", "请选择数据表"))
            Return False
        End If

        bo = (grdJoin.RowCount <> 0)
        If bo Then
            For iRow As Integer = 0 To grdJoin.RowCount - 1
                If grdJoin.Text(iRow, CInt(CESEnum_Col.JoinFldName)) = "" OrElse grdJoin.Text(iRow, CInt(CESEnum_Col.FldName)) = "" Then bo = False
            Next

        End If

        If bo = False Then
            Call ErrorControl.EchoMsg(DpiScaler.LocalizeText("R87211", "请设置关联关系"))
            Return False
        End If

        bo = (grdFld.CheckedRowsCount > 0)
        If bo = False Then
            Call ErrorControl.EchoMsg(DpiScaler.LocalizeText("R87212", "请选择字段"))
            Return False
        End If

        Dim value As String = ""
        Dim reason As String = ""
        For i As Integer = 0 To grdFld.RowCount - 1
            If Not grdFld.Checked(i) Then Continue For

            value = grdFld.Text(i, CInt(CESEnum_RealCol.Name)).Trim
            ' A blank display name is accepted, since OK then uses the source field name.
            If String.IsNullOrEmpty(value) Then Continue For

            ' The cleaned name is written back, so OK reads the same value that was validated
            ' here.
            value = NameValidator.StripSpecialChars(value, "")
            grdFld.Text(i, CInt(CESEnum_RealCol.Name)) = value
            reason = ""
            ' An invalid name moves focus to its cell and stops the save. No message is shown
            ' here.
            If Not NameValidator.ValidateObjectName(value, reason) Then
                grdFld.CurrentCell = grdFld.Rows(i).Cells(CInt(CESEnum_RealCol.Name))
                grdFld.Focus()
                Return False
            End If
        Next

        Return True
    End Function

    Private Sub OncmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub OncboDatatables_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDatatables.SelectedIndexChanged
        Dim key As String
        Dim dt As ESDBTable
        Try

            ' Item data is the table id as text. It is resolved against the cached list, and the
            ' fields are then reloaded from the repository.
            key = CStr(cboDatatables.ItemData)
            rtCdDb = cdDb.FindId(CInt(key))
            If Not rtCdDb Is Nothing Then
                Dim tabRepo As New ESDBTableRepo
                tabRepo.Connect(SessionContext.ConnState, "", "")
                dt = tabRepo.GetOne(rtCdDb.Id, True, False, False)
                rtCdDb.Fields = dt.Fields

                Dim fldNames As New List(Of String)
                grdFld.Rows.Clear()

                If rtCdDb.Fields.Count > 0 Then
                    For Each fld In rtCdDb.Fields
                        fldNames.Add(fld.Name)
                        grdFld.Rows.Add()
                        ' Rows are added unchecked with an empty display name, so any checks from
                        ' the previous table are lost.
                        grdFld.SetRow(grdFld.RowCount - 1, False, New Object() {fld.Name, ""})
                    Next
                End If

                For i As Integer = 0 To grdJoin.RowCount - 1
                    ' Join rows whose source field does not exist in the newly chosen table are
                    ' blanked. List.Contains compares case-sensitively, unlike the StrComp text
                    ' comparisons used elsewhere.
                    If Not fldNames.Contains(grdJoin.Text(i, CInt(CESEnum_Col.JoinFldName))) Then
                        grdJoin.Text(i, CInt(CESEnum_Col.JoinFldName)) = ""
                    End If
                Next
            End If

        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub OncmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        Try
            Dim sKey As String = CStr(cboDatatables.ItemData)
            If sKey Is Nothing Then sKey = ""
            Dim bFind As Boolean = False
            Dim bIsVirTabl As Boolean = False
            Dim bIsDSource As Boolean = False
            Dim bIsSQL As Boolean = False
            Dim sSQL As String = ""
            Dim bModify As Boolean = False
            Dim sSel As String = ""
            ' The picker may change sKey to the chosen table id and may report that the table list
            ' changed (bFind). The other flags are outputs not used here.
            Dim bResult As Boolean = CMControl.ShowStdDropDownSelTableDialog(sKey, bIsVirTabl, bIsDSource, bIsSQL, bFind, sSQL, bModify, sSel)
            If bFind Then
                Call ReloadDBDt()
            End If

            If bResult Then
                Dim seled As ESDBTable = cdDb.FindId(CInt(sKey))

                ' Reloads only when the list was not already reloaded and the chosen id is not in
                ' the cached list, for example a table created from the picker.
                If Not (bFind = True OrElse Not seled Is Nothing) Then
                    Call ReloadDBDt()
                End If

                ' Setting the item data selects the table, which refills grdFld through the
                ' selection handler.
                cboDatatables.ItemData = sKey
            End If

        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub grdFld_popClear(ByVal iR As Integer, ByVal iC As Integer) Handles grdJoin.popClear
        Try
            ' Clears the cell whose clear button was pressed in the join grid.
            grdJoin.Text(iR, iC) = ""
        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub grdFld_popup(ByVal sender As Object, ByVal cur As ControlLibrary.BtnPopupEventArgs) Handles grdJoin.popup
        Try
            Dim fldTable As New DataTable
            ' The source field column lists rtCdDb's fields, and the template field column lists
            ' this template table's fields.
            If cur.ColumnIndex = CInt(CESEnum_Col.JoinFldName) Then
                If rtCdDb Is Nothing Then
                    Call ErrorControl.EchoMsg(DpiScaler.LocalizeText("R87210", "请选择数据表"))
                    Return
                End If

                fldTable.Columns.Add(DpiScaler.LocalizeText("R87213", "引用表字段"))
                For Each f In rtCdDb.Fields
                    fldTable.Rows.Add(New Object() {f.Name})
                Next

            ElseIf cur.ColumnIndex = CInt(CESEnum_Col.FldName) Then
                ' 本模板字段
                fldTable.Columns.Add(DpiScaler.LocalizeText("R87215", "本模板字段名"))
                For Each f In rtTable.Fields
                    fldTable.Rows.Add(New Object() {f.Name})
                Next

            End If

            Dim search As New frmPub_SearchGrid
            AddHandler search.OkHandler, Sub(grid As ControlLibrary.MyGrid)
                                             Dim r As Integer = grdJoin.CurrentRowIndex
                                             ' The picked value is read from column 1 of the
                                             ' search grid. ReFillJoin then checks any existing
                                             ' attached fields that share the updated join.
                                             grdJoin.Text(r, cur.ColumnIndex) = grid.Text(grid.CurrentRowIndex, 1)
                                             ReFillJoin()
                                         End Sub
            search.SetHeader(DpiScaler.LocalizeText("R32600", "选择字段"))
            search.ShowAndReturn(fldTable, "", False)


        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ' 字段绑定
    Private Sub OnchkFldBind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFldBind.CheckedChanged
        Try
            ' Skips the change while grdFld has no columns yet, since there is no Bind column to
            ' resize.
            If grdFld.Columns.Count = 0 Then Exit Sub

            ' A width of 0 hides the Bind column without removing its values. OK ignores those
            ' values while the box is unchecked.
            grdFld.SetColumnWidth(CInt(CESEnum_RealCol.Bind), CInt(IIf(chkFldBind.Checked, 150, 0)))

        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub grdJoinFld_popClear(ByVal iR As Integer, ByVal iC As Integer) Handles grdFld.popClear
        Try
            grdFld.Text(iR, iC) = ""
            ' Clearing a cell (typically the binding) makes the display name editable again.
            grdFld.CellReadonly(iR, CInt(CESEnum_RealCol.Name)) = False
        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub grdJoinFld_popup(ByVal sender As Object, ByVal cur As ControlLibrary.BtnPopupEventArgs) Handles grdFld.popup
        Try
            Dim fldTable As New DataTable
            fldTable.Columns.Add(DpiScaler.LocalizeText("R87222", "未创建字段"))

            ' These are the attached expressions this source table would produce, "Table.Field".
            Dim names = (From f In rtCdDb.Fields Select rtCdDb.Name & "." & f.Name).ToList
            ' Collects template fields already bound by attached fields from other sources.
            ' Bindings held by this table's own fields stay selectable.
            Dim grp = (From it In rtTable.AttchFields Where Not names.Contains(it.AttchExpr) And Not it.BindRtfId = 0 Select it.BindRtfId).ToList

            For Each f In rtTable.Fields
                ' Only virtual template fields that are not bound elsewhere can be chosen as
                ' binding targets.
                If f.IsVirtual AndAlso Not grp.Contains(f.Id) Then
                    fldTable.Rows.Add(New Object() {f.Name})
                End If
            Next

            Dim search As New frmPub_SearchGrid

            AddHandler search.OkHandler, Sub(grid As ControlLibrary.MyGrid)
                                             Dim r As Integer = grdFld.CurrentRowIndex
                                             grdFld.Text(r, cur.ColumnIndex) = grid.Text(grid.CurrentRowIndex, 1)
                                             ' Binding a field checks its row and clears and locks
                                             ' its display name, because a bound field takes the
                                             ' template field's name.
                                             If grdFld.Checked(r) = False Then grdFld.Checked(r) = True
                                             grdFld.Text(r, CInt(CESEnum_RealCol.Name)) = ""
                                             grdFld.CellReadonly(r, CInt(CESEnum_RealCol.Name)) = True
                                         End Sub
            search.SetHeader(DpiScaler.LocalizeText("R32600", "选择字段"))
            search.ShowAndReturn(fldTable, "", False)


        Catch ex As Exception
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the join XML from the grid, exactly as OK does. It then checks the grdFld rows of
    ''' attached fields whose table and join text match, so editing joins back into an existing
    ''' group restores its selections.
    ''' </summary>
    Private Sub ReFillJoin()
        Dim bExistsConflict As Boolean = False
        ' Without a selected source table there is no group to match yet.
        If rtCdDb Is Nothing Then Exit Sub

        Dim joinDoci As Xml.XmlDocument = New Xml.XmlDocument
        Dim joini As Xml.XmlElement = joinDoci.CreateElement("joins")

        For iRow As Integer = 0 To grdJoin.RowCount - 1
            Dim joinElement As Xml.XmlElement = joinDoci.CreateElement("join")
            joinElement.SetAttribute("left", rtCdDb.Name & "." & grdJoin.Text(iRow, CInt(CESEnum_Col.JoinFldName)))
            joinElement.SetAttribute("op", "=")
            joinElement.SetAttribute("right", grdJoin.Text(iRow, CInt(CESEnum_Col.TabName)) & "." & grdJoin.Text(iRow, CInt(CESEnum_Col.FldName)))
            joini.AppendChild(joinElement)
        Next

        Dim strJoinCondi As String = joini.OuterXml

        Dim dtName As String = rtCdDb.Name

        For Each rtAttchField In rtTable.AttchFields
            ' Matching is a text compare of the whole XML. The same joins entered in a different
            ' row order therefore do not match.
            If StrComp(rtAttchField.Dt, dtName, CompareMethod.Text) = 0 AndAlso StrComp(rtAttchField.JoinCond, strJoinCondi, CompareMethod.Text) = 0 Then
                For i As Integer = 0 To grdFld.RowCount - 1
                    Dim sAttchExpr As String = rtCdDb.Name & "." & grdFld.Text(i, CInt(CESEnum_RealCol.FldName))
                    If StrComp(sAttchExpr, rtAttchField.AttchExpr, CompareMethod.Text) = 0 Then
                        grdFld.Checked(i) = True
                        ' Unlike ReLoad, the stored name is copied even for bound fields, and the
                        ' Name cell is not locked.
                        If StrComp(rtAttchField.Name, grdFld.Text(i, CInt(CESEnum_RealCol.FldName)), CompareMethod.Text) <> 0 Then
                            grdFld.Text(i, CInt(CESEnum_RealCol.Name)) = rtAttchField.Name
                        End If
                        If rtAttchField.BindRtfId = 0 Then Exit For

                        bExistsConflict = True

                        grdFld.Text(i, CInt(CESEnum_RealCol.Bind)) = rtTable.Fields.ItemById(rtAttchField.BindRtfId).Name
                        Exit For
                    End If
                Next

            End If
        Next

        ' Shows the Bind column when any matched field is bound. It is never unchecked here.
        If bExistsConflict AndAlso Not chkFldBind.Checked Then chkFldBind.Checked = True ' 有绑定字段
    End Sub

End Class
End Namespace
