' Edits one database view in one of three modes chosen in cboDirectSql: simple (base tables, join,
' filter and field list), union (a filter per table plus a grid that maps each result column to an
' expression per table), or direct SQL, which is offered only when SessionContext.Home.DirectSql
' is set. ShowEditor seeds the id, name and class and opens the form modally. The Load handler
' then fetches the stored view and fills the controls, and the button handlers edit the shared
' m_View object and redraw a coloured description. OK validates, copies the controls into m_View
' and saves it through FieldStore, while Save As writes a copy under a new name through
' m_ViewRepo.CopyNew. In the union grid grdFields, each table cell's Tag holds a UnionDefineFld,
' and the column at Columns.Count - 2 holds the result name. Option Compare Text makes every =, <>
' and InStr string comparison here case-insensitive.
Option Compare Text

Imports ESBasic.Classes.ESObjects

Friend Class ViewDefineForm

    ''' <summary>
    ''' Zero means a new view, and Load branches on it. After a successful OK it takes m_View.Id and
    ''' is handed back through ShowEditor's ByRef argument.
    ''' </summary>
    Private m_ViewId As Integer
    Private m_ViewName As String
    ''' <summary>
    ''' Working copy that every handler mutates. For an existing view, Load replaces it with the
    ''' repository's object, and both OK and Save As write it out.
    ''' </summary>
    Private m_View As ESDBView = New ESDBView
    Private m_ViewRepo As ESDBViewRepo = New ESDBViewRepo
    ''' <summary>
    ''' Text pieces rendered by RefreshDescription: base tables, the join conditions flattened from
    ''' the JoinCond XML, the filter expression, and "name=expr" field lines joined by CRLF.
    ''' ValidateInput requires m_FieldsDesc to be non-empty in simple mode.
    ''' </summary>
    Private m_BaseTables As String
    Private m_JoinDesc As String
    Private m_FilterDesc As String
    Private m_FieldsDesc As String
    ''' <summary>
    ''' Makes the mode-change handler render the description only the first time it runs; later
    ''' renders come from the edit handlers.
    ''' </summary>
    Private m_DescLoaded As Boolean
    Private m_ClassId As Integer
    Private m_ClassName As String
    ''' <summary>
    ''' Latches True once the class picker reports a change. ShowEditor returns it whatever the
    ''' dialog result.
    ''' </summary>
    Private m_ClassChanged As Boolean = False
    ''' <summary>
    ''' Set only at the end of Load, so the warning in NotAddRelCheck_CheckedChanged does not fire
    ''' while Load restores the checkbox.
    ''' </summary>
    Private m_Loaded As Boolean = False
    ''' <summary>
    ''' Connected and configured at the end of Load. AfterPopPaste uses it to verify pasted
    ''' union-cell expressions.
    ''' </summary>
    Private m_ExpWrapper As cExpressionWrapper = New cExpressionWrapper
    ''' <summary>
    ''' Table metadata cache keyed by table name. It stays Nothing until LoadTables first runs, and
    ''' AfterPopPaste and FillSameNameFields look up table fields in it.
    ''' </summary>
    Private m_Tables As ESDBTables

    ''' <summary>
    ''' Modal entry point. viewId and viewName are written back only when the result is OK, and
    ''' classChanged is written back always. canSave only enables cmdOK. A non-zero classId is
    ''' resolved to its full name for display; with classId 0 the class box is empty.
    ''' </summary>
    Public Function ShowEditor(ByRef viewId As Integer, ByRef viewName As String, Optional ByVal canSave As Boolean = True, Optional ByVal classId As Integer = 0, Optional ByRef classChanged As Boolean = False) As DialogResult
        m_ViewId = viewId
        m_ViewName = viewName
        cmdOK.Enabled = canSave
        m_ClassId = classId
        Dim result As DialogResult
        If m_ClassId <> 0 Then
            Dim classRepo As New ESViewClassRepo
            Dim classItem As New ESViewClassItem
            classRepo.Connect(SessionContext.ConnState, "", "")
            classItem = classRepo.GetOne(m_ClassId)
            m_ClassName = classItem.FullName
        Else
            m_ClassName = ""
        End If
        ClassTextBox.Text = m_ClassName
        ' ShowDialog raises Load, which reads m_ViewId, so the fields above must be assigned
        ' before this call.
        result = Me.ShowDialog()
        If result = DialogResult.OK Then
            viewId = m_ViewId
            viewName = m_ViewName
        End If
        classChanged = m_ClassChanged
        Return result
    End Function

    ''' <summary>
    ''' The index equals the CESEnum_ViewDefineType value: cmdOK casts SelectedIndex to that enum,
    ''' and Load sets SelectedIndex from it. Exactly one of P0, UnionTab or P1 is attached to Stab
    ''' for indices 0, 1 and 2.
    ''' </summary>
    Private Sub cboDirectSql_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboDirectSql.SelectedIndexChanged
        If cboDirectSql.SelectedIndex = 0 Then
            P0.Parent = Stab
            UnionTab.Parent = Nothing
            P1.Parent = Nothing
        ElseIf cboDirectSql.SelectedIndex = 1 Then
            P0.Parent = Nothing
            UnionTab.Parent = Stab
            P1.Parent = Nothing
        ElseIf cboDirectSql.SelectedIndex = 2 Then
            P0.Parent = Nothing
            UnionTab.Parent = Nothing
            P1.Parent = Stab
        End If
        ' P2 and RemarkTab are detached and re-attached so that they are added to Stab after the
        ' mode-specific page, which keeps them after it in Stab's order.
        P2.Parent = Nothing
        P2.Parent = Stab
        RemarkTab.Parent = Nothing
        RemarkTab.Parent = Stab
        ' Selects the first page, the one attached above for the mode. The description is rendered
        ' on the first change only; Load's setting of SelectedIndex counts as that change.
        Stab.SelectedIndex = 0
        If Stab.SelectedIndex = 0 And Not m_DescLoaded Then
            RefreshDescription()
            m_DescLoaded = True
        End If
        ' Distinct applies to simple mode only. cmdOK stores IsDistinct only while this checkbox
        ' is enabled.
        DistinctCheck.Enabled = (cboDirectSql.SelectedIndex = 0)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Errors, including the raised 37033 for a missing table list, jump to L1, which shows them
    ''' and exits. The editor is asked for a boolean view filter over m_View.BaseTables. Whatever
    ''' filter holds after the call goes into both m_FilterDesc and m_View.Filter, and then the
    ''' description is redrawn.
    ''' </summary>
    Private Sub cmdFilter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFilter.Click
        On Error GoTo L1
        If m_View.BaseTables = "" Then
            Err.Raise(37033, , DpiScaler.LocalizeText("R37033", "来源数据表不能为空。"))
        End If
        Dim filter As String = m_View.Filter
        Dim isField As Boolean = False
        Dim dataType As Enum_ExpDataType = Enum_ExpDataType.Bool
        RuleFormulaHelper.ShowExpressionEditor(filter, isField, dataType, Enum_esExpUseFor.ViewFilter, Enum_ExpDataType.Bool, m_View.BaseTables, "", "", False, 0, "", "")
        m_FilterDesc = filter
        m_View.Filter = filter
        RefreshDescription()
L0:
        Exit Sub
L1:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' The field dialog receives m_View itself. After OK, the field list is read back from
    ''' m_View.Fields. If BuildFieldsDesc returns False (no fields, or an error), the description is
    ''' not redrawn.
    ''' </summary>
    Private Sub cmdFlds_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdFlds.Click
        On Error GoTo L1
        If m_View.BaseTables = "" Then
            Err.Raise(37033, , DpiScaler.LocalizeText("R37033", "来源数据表不能为空。"))
        End If
        Dim fieldDialog As New ViewFieldDialog
        If fieldDialog.ShowForView(m_View) = DialogResult.OK Then
            If Not BuildFieldsDesc() Then
                Exit Sub
            End If
            RefreshDescription()
        End If
L0:
        fieldDialog = Nothing
        Exit Sub
L1:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Rebuilds m_FieldsDesc from m_View.Fields, one "name=expr" line per field in list order. For
    ''' example, fields A (T.X) and B (T.Y) give "A=T.X" CRLF "B=T.Y". It returns False and leaves
    ''' m_FieldsDesc empty when there are no fields; it also returns False after showing any error.
    ''' </summary>
    Private Function BuildFieldsDesc() As Boolean
        On Error GoTo L1
        BuildFieldsDesc = False
        m_FieldsDesc = ""
        Dim i As Integer
        Dim count As Integer = m_View.Fields.Count
        If count = 0 Then
            Exit Function
        End If
        For i = 0 To count - 1
            Dim fld As ESDBField = m_View.Fields.Item(i)
            If m_FieldsDesc = "" Then
                m_FieldsDesc = fld.Name & "=" & fld.Expr
            Else
                Me.m_FieldsDesc = m_FieldsDesc & vbCrLf & fld.Name & "=" & fld.Expr
            End If
            fld = Nothing
        Next
        BuildFieldsDesc = True
L0:
        Exit Function
L1:
        BuildFieldsDesc = False
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Function

    ''' <summary>
    ''' Validation runs before On Error is armed. ValidateInput shows its own messages, and a False
    ''' result just leaves the dialog open. The controls are then copied into m_View according to
    ''' mode. Simple mode keeps the description text and clears SelectStmt. Union mode rebuilds
    ''' UnionDefine, BaseTables and Fields from the grids. Direct SQL keeps only the SQL text and
    ''' blanks the table-based parts.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        If Not ValidateInput() Then
            Exit Sub
        End If
        On Error GoTo L1
        Dim i As Integer
        Dim store As FieldStore
        Dim designers As String
        With m_View
            .DefineType = CType(cboDirectSql.SelectedIndex, CESEnum_ViewDefineType)
            .Remark = RemarkBox.Text
            If .DefineType = CESEnum_ViewDefineType.Simple Then
                .Description = txtDesc.Text
                .SelectStmt = ""
            ElseIf .DefineType = CESEnum_ViewDefineType.Union Then
                SaveUnionDefine()
            Else
                .SelectStmt = txtSql.Text
                .BaseTables = ""
                .Description = ""
                .Filter = ""
                .JoinCond = ""
            End If
            .Name = txtName.Text
            .ClassId = m_ClassId
            ' The designer list always starts with the current user's id, followed by the id in
            ' column 2 of each checked row whose name column is non-empty. For example, user 5
            ' with rows 8 and 12 checked gives "5,8,12". LoadDesigners leaves the current user out
            ' of the grid, so that id is not repeated.
            designers = CStr(SessionContext.ConnState.loginInfo.userId)
            For i = 0 To grdAcl.RowCount - 1
                If grdAcl.Text(i, 1) <> "" Then
                    If grdAcl.Checked(i) Then
                        designers = designers & "," & grdAcl.Text(i, 2)
                    End If
                End If
            Next
            .AuthDesigners = designers
            ' Union mode has its own pair of null and distinct checkboxes, separate from the
            ' simple-mode pair.
            If .DefineType = CESEnum_ViewDefineType.Union Then
                .UseIsNull = chkUseIsNull2.Checked
                .IsDistinct = UnionDistinctCheck.Checked
            Else
                .UseIsNull = chkUseIsNull.Checked
                .IsDistinct = DistinctCheck.Enabled AndAlso DistinctCheck.Checked
            End If
            .NotAddRcIdRel = NotAddRelCheck.Checked
        End With
        store = New FieldStore
        store.Connect(SessionContext.ConnState, "", "")
        ' A failed save raises the store's own error number and text. The handler shows it, and
        ' the dialog stays open with the id and name unchanged.
        If Not store.SaveView(m_View) Then
            Err.Raise(store.ErrNumber, , store.ErrDescription)
        End If
        ' The id is read from m_View after SaveView, and the name from the text box that
        ' ValidateInput already normalised.
        m_ViewId = m_View.Id
        m_ViewName = txtName.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
L0:
        Exit Sub
L1:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Rebuilds the union definition from the two grids. Each grdFilter row gives a table name
    ''' (column 1) and filter (column 2). That table's fields are the Tags of its same-named
    ''' grdFields column, one per grid row in row order, so every table gets exactly RowCount
    ''' entries. A cell without a Tag contributes Nothing.
    ''' </summary>
    Private Sub SaveUnionDefine()
        Dim i As Integer = 0
        Dim colIndex As Integer
        Dim fld As ESDBField
        Dim fields As ESDBFields
        Dim fieldKey As String
        Dim tableNames As String = ""
        Dim define As New UnionDefine
        Dim defineFld As UnionDefineFld
        Dim defineTab As UnionDefineTab
        Dim j As Integer
        For i = 0 To grdFilter.RowCount - 1
            defineTab = New UnionDefineTab
            defineTab.Name = grdFilter.Text(i, 1)
            defineTab.Filter = grdFilter.Text(i, 2)
            colIndex = grdFields.Columns(defineTab.Name).Index
            For j = 0 To grdFields.RowCount - 1
                defineFld = CType(grdFields.Rows(j).Cells(colIndex).Tag, UnionDefineFld)
                defineTab.Flds.Add(defineFld)
            Next
            define.Tables.Add(defineTab)
            ' Collects the table names, in grid order, into a comma-separated list that becomes
            ' BaseTables.
            ObtaTor.PubFunc.AppItemToList(defineTab.Name, tableNames, ",", False)
        Next
        m_View.UnionDefine = define
        m_View.BaseTables = tableNames
        fields = New ESDBFields
        fieldKey = ""
        For i = 0 To grdFields.RowCount - 1
            If grdFields.Rows(i).Cells(NameColumnIndex()).Tag Is Nothing Then
                fieldKey = ""
            Else
                fieldKey = grdFields.Rows(i).Cells(NameColumnIndex()).Tag.ToString()
            End If
            If fieldKey = "" Then
                fld = New ESDBField
            Else
                fld = m_View.Fields.Item(fieldKey)
            End If
            With fld
                ' Name and RealName both come from the name-column text stripped of special
                ' characters. The base type is read late-bound from the column-1 cell Tag, the
                ' first table's UnionDefineFld, and No is the row index, so row 2 gets No = 2.
                .Name = NameValidator.StripSpecialChars(grdFields.Text(i, NameColumnIndex()), "")
                .RealName = .Name
                .BaseType = CType(CInt(grdFields.Rows(i).Cells(1).Tag.BaseType), CESEnum_BaseType)
                .No = i
            End With
            fields.Add(fld)
        Next
        m_View.Fields = fields
    End Sub

    ''' <summary>
    ''' Each check raises an error that L1 shows and turns into False. Validation also rewrites
    ''' txtName with special characters removed. The name must be non-empty and a valid table name.
    ''' It must not already exist unless it equals m_View.Name; under Option Compare Text a change
    ''' of letter case alone skips the existence check.
    ''' </summary>
    Private Function ValidateInput() As Boolean
        On Error GoTo L1
        Dim errMsg As String
        ValidateInput = False
        txtName.Text = NameValidator.StripSpecialChars(txtName.Text, "")
        If txtName.Text = "" Then
            Err.Raise(37017, , DpiScaler.LocalizeText("R37017", "请输入视图名称"))
        End If
        errMsg = ""
        If Not NameValidator.ValidateTableName(txtName.Text, errMsg) Then
            txtName.Focus()
            Err.Raise(-1, , errMsg)
        End If
        Dim cellText As String, usedNames As String
        Dim row As Integer, col As Integer
        If m_View.Name <> txtName.Text Then
            If TemplateService.ViewNameExists(txtName.Text) Then
                txtName.Focus()
                ' Message R37036 is formatted with the entered name.
                Err.Raise(-1, , ObtaTor.ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R37036"), New Object() {txtName.Text}))
            End If
        End If
        ' Simple mode needs at least one field (a non-empty m_FieldsDesc) and a non-empty
        ' description.
        If cboDirectSql.SelectedIndex = 0 And m_FieldsDesc = "" Then
            Err.Raise(37031, , DpiScaler.LocalizeText("R37031"))
        End If
        If cboDirectSql.SelectedIndex = 0 Then
            If txtDesc.Text = "" Then
                Err.Raise(37018, , DpiScaler.LocalizeText("R37018"))
            End If
        ElseIf cboDirectSql.SelectedIndex = 1 Then
            If String.IsNullOrEmpty(DataSourceTextBox.Text) Then
                DataSourceTextBox.Focus()
                Err.Raise(-1, , DpiScaler.LocalizeText("R37042", "请选择数据源"))
            End If
            If grdFields.RowCount = 0 Then
                Err.Raise(-1, , DpiScaler.LocalizeText("R37043", "请添加结果数据"))
            End If
            usedNames = ""
            ' Every cell in columns 1 through the name column must be non-empty once CR/LF is
            ' turned into spaces and the text trimmed. For example, with two tables, a blank at
            ' (row 0, column 2) focuses that cell and reports a missing expression, and a blank at
            ' column 3, the name column, reports a missing result name.
            For row = 0 To grdFields.RowCount - 1
                For col = 1 To NameColumnIndex()
                    cellText = grdFields.Text(row, col)
                    cellText = Trim(Replace(cellText, vbCrLf, " "))
                    If String.IsNullOrEmpty(cellText) Then
                        grdFields.CurrentCell = grdFields.Rows(row).Cells(col)
                        grdFields.Focus()
                        If col = NameColumnIndex() Then
                            Err.Raise(-1, , DpiScaler.LocalizeText("R37044", "请填写结果集名称"))
                        Else
                            Err.Raise(-1, , DpiScaler.LocalizeText("R37045", "请添加表达式"))
                        End If
                    ElseIf col = NameColumnIndex() Then
                        ' usedNames accumulates the result names of earlier rows. A repeat raises
                        ' the duplicate message with the name substituted, and a name that fails
                        ' ValidateObjectName raises that validator's message.
                        If ObtaTor.PubFunc.ItemExists(cellText, usedNames, ",") Then
                            grdFields.CurrentCell = grdFields.Rows(row).Cells(col)
                            grdFields.Focus()
                            Err.Raise(-1, , ObtaTor.ErrorControl.GetErrMsg(DpiScaler.LocalizeText("37046", "结果集名称 @ 重复，请重新输入"), New Object() {cellText}))
                        End If
                        errMsg = ""
                        If Not NameValidator.ValidateObjectName(cellText, errMsg) Then
                            grdFields.CurrentCell = grdFields.Rows(row).Cells(col)
                            grdFields.Focus()
                            Err.Raise(-1, , errMsg)
                        End If
                        ObtaTor.PubFunc.AppItemToList(cellText, usedNames, ",", False)
                    End If
                Next
            Next
        ElseIf txtSql.Text = "" Then
            Err.Raise(37019, , DpiScaler.LocalizeText("R37019"))
        ElseIf Not m_ViewRepo.VerifySelectSql(Trim(txtSql.Text)) Then
            Err.Raise(37032, , DpiScaler.LocalizeText("R37032") & vbCrLf & m_ViewRepo.ErrDescription)
        End If
        ValidateInput = True
L0:
        Exit Function
L1:
        ValidateInput = False
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Function

    ''' <summary>
    ''' After OK, BaseTables and JoinCond are read back from m_View. The view id goes to the dialog
    ''' as a string, or "" for a new view. If no tables remain, the filter and the filter and field
    ''' descriptions are cleared.
    ''' </summary>
    Private Sub cmdSelTable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSelTable.Click
        On Error GoTo L1
        Dim joinDialog As New JoinTableDialog
        Dim doc As New System.Xml.XmlDocument
        ' With XmlResolver set to Nothing, LoadXml does not resolve external references in the
        ' join XML.
        doc.XmlResolver = Nothing
        Dim oldTables As String = m_View.BaseTables
        Dim removedTables As String
        Dim root As System.Xml.XmlElement, node As System.Xml.XmlElement
        If joinDialog.ShowJoinDialog(m_View.BaseTables, m_View.JoinCond, "", CStr(IIf(m_View.Id = 0, "", m_View.Id.ToString())), True, 0) = DialogResult.OK Then
            m_BaseTables = m_View.BaseTables
            If String.IsNullOrEmpty(m_BaseTables) Then
                m_FilterDesc = ""
                m_View.Filter = ""
                m_FieldsDesc = ""
            End If
            m_JoinDesc = ""
            ' Each child of the JoinCond root becomes left, op and right concatenated without
            ' spaces, joined by " and ". For example, left="A.id" op="=" right="B.aid" gives
            ' "A.id=B.aid".
            If m_View.JoinCond <> "" Then
                doc.LoadXml(m_View.JoinCond)
                root = doc.DocumentElement
                For Each node In root.ChildNodes
                    If m_JoinDesc = "" Then
                        m_JoinDesc = node.GetAttribute("left") & node.GetAttribute("op") & node.GetAttribute("right")
                    Else
                        Me.m_JoinDesc = m_JoinDesc & " and " & node.GetAttribute("left") & node.GetAttribute("op") & node.GetAttribute("right")
                    End If
                Next
            End If
            ' Purging runs only when tables existed before and the list text changed. SetMinus
            ' gives old minus new. Reordering "A,B" to "B,A" changes the text but yields an empty
            ' set, and RemoveTableRefs returns at once for that.
            If Not (oldTables = "") And Not (oldTables = m_BaseTables) Then
                removedTables = ObtaTor.PubFunc.SetMinus(oldTables, m_BaseTables, ",")
                RemoveTableRefs(removedTables)
            End If
            RefreshDescription()
        End If
L0:
        doc = Nothing
        joinDialog = Nothing
        Exit Sub
L1:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Removes references to the comma-separated tables. The filter is passed to the wrapper's
    ''' removeDt with mode 4 and written back to both filter fields. Each field expression is
    ''' prefixed with "." and searched for ".table.", so for table T, "T.Amount" becomes ".T.Amount"
    ''' and is removed, while "ST.Amount" is kept.
    ''' </summary>
    Private Sub RemoveTableRefs(ByVal tableNames As String)
        Dim upper As Short
        On Error GoTo L1
        If tableNames = "" Then
            Exit Sub
        End If
        If m_View.Filter <> "" Then
            Dim wrapper As New cExpressionWrapper
            Dim filter As String = m_View.Filter
            wrapper.Conn(SessionContext.ConnState)
            wrapper.removeDt(tableNames, filter, 4)
            m_View.Filter = filter
            m_FilterDesc = m_View.Filter
            wrapper = Nothing
        End If
        If m_View.Fields.Count > 0 Then
            ' names is replaced by the Split result, and upper is recomputed from it before the
            ' loop uses it.
            Dim names(upper) As String
            names = Split(tableNames, ",")
            upper = CShort(names.Length - 1)
            Dim i As Short, j As Short
            Dim fld As ESDBField
            Dim pattern As String, expr As String
            For i = 0 To upper
                pattern = "." & names(i) & "."
                ' The loop walks backwards so RemoveAt never shifts a field that has not been
                ' visited yet. InStr is case-insensitive here. The Short index limits this to
                ' 32767 fields; beyond that CShort raises an overflow error, which L1 handles.
                For j = CShort(m_View.Fields.Count - 1) To 0 Step -1
                    fld = m_View.Fields.Item(j)
                    expr = "." & fld.Expr
                    If InStr(expr, pattern) <> 0 Then
                        m_View.Fields.RemoveAt(j)
                    End If
                Next
            Next
            ' Rebuilds the field description after removals; an emptied list leaves m_FieldsDesc
            ' empty.
            BuildFieldsDesc()
        End If
L0:
        Exit Sub
L1:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Builds the grid columns and the mode list, then connects the repository. A new view starts
    ''' in simple mode with Save As disabled. An existing view is loaded and its controls are filled
    ''' by type. Any error disables OK before it is shown, so a view that failed to load cannot be
    ''' saved.
    ''' </summary>
    Private Sub ViewDefineForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim options As CESType_ExpOptionExists
        On Error GoTo L1
        Dim i As Integer, count As Integer
        Dim node As System.Xml.XmlElement, root As System.Xml.XmlElement
        Dim doc As System.Xml.XmlDocument
        With grdAcl
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R37012", "设计者"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("id", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
        End With
        With grdFilter
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R59917", "表名"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.None, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R25421", "筛选条件"), 300, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.PopButton, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
            .ChkMultiSelect = False
        End With
        With grdFields
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R37047", "结果集"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.TextBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
        End With
        With cboDirectSql
            .Clear()
            .Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R37048", "简单")))
            .Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R37049", "复合")))
            If SessionContext.Home.DirectSql Then
                .Items.Add(New ControlLibrary.CboItem(DpiScaler.LocalizeText("R37035", "直接输入SQL语句")))
            End If
        End With
        m_ViewRepo.Connect(SessionContext.ConnState, "", "")
        doc = New System.Xml.XmlDocument
        doc.XmlResolver = Nothing
        If m_ViewId = 0 Then
            cboDirectSql.SelectedIndex = 0
            SaveAsButton.Enabled = False
        Else
            ' GetOne returning Nothing is turned into the repository's error, which disables OK at
            ' L1.
            m_View = m_ViewRepo.GetOne(m_ViewId)
            If m_View Is Nothing Then
                Err.Raise(m_ViewRepo.ErrNumber, , m_ViewRepo.ErrDescription)
            End If
            With m_View
                txtName.Text = .Name
                m_ViewName = .Name
                RemarkBox.Text = .Remark
                If .DefineType = CESEnum_ViewDefineType.DirectSql Then
                    txtSql.Text = .SelectStmt
                ElseIf .DefineType = CESEnum_ViewDefineType.Union Then
                    LoadUnionDefine()
                Else
                    txtDesc.Text = .Description
                    m_BaseTables = .BaseTables
                    m_FilterDesc = .Filter
                    ' Flattens the join XML the same way as cmdSelTable_Click, and the loop below
                    ' repeats BuildFieldsDesc inline.
                    If .JoinCond <> "" Then
                        doc.LoadXml(.JoinCond)
                        root = doc.DocumentElement
                        For Each node In root.ChildNodes
                            If m_JoinDesc = "" Then
                                m_JoinDesc = node.GetAttribute("left") & node.GetAttribute("op") & node.GetAttribute("right")
                            Else
                                Me.m_JoinDesc = m_JoinDesc & " and " & node.GetAttribute("left") & node.GetAttribute("op") & node.GetAttribute("right")
                            End If
                        Next
                    End If
                    count = .Fields.Count
                    If count > 0 Then
                        For i = 0 To count - 1
                            Dim fld As ESDBField = .Fields.Item(i)
                            If m_FieldsDesc = "" Then
                                m_FieldsDesc = fld.Name & "=" & fld.Expr
                            Else
                                Me.m_FieldsDesc = m_FieldsDesc & vbCrLf & fld.Name & "=" & fld.Expr
                            End If
                            fld = Nothing
                        Next
                    End If
                End If
                ' Setting the index raises SelectedIndexChanged, which arranges the pages and
                ' renders the description once. It therefore comes after the four description
                ' fields have been filled.
                cboDirectSql.SelectedIndex = CInt(.DefineType)
                If .DefineType = CESEnum_ViewDefineType.Union Then
                    chkUseIsNull2.Checked = .UseIsNull
                    UnionDistinctCheck.Checked = .IsDistinct
                Else
                    chkUseIsNull.Checked = .UseIsNull
                    ' Distinct is enabled only for simple mode; otherwise it is shown unchecked
                    ' whatever IsDistinct holds.
                    DistinctCheck.Enabled = (cboDirectSql.SelectedIndex = 0)
                    DistinctCheck.Checked = DistinctCheck.Enabled AndAlso .IsDistinct
                End If
                NotAddRelCheck.Checked = .NotAddRcIdRel
            End With
        End If
        ' LoadDesigners runs after m_View is loaded because it ticks the designers already listed
        ' in AuthDesigners.
        LoadDesigners()
        m_Loaded = True
        m_ExpWrapper.Conn(SessionContext.ConnState)
        ' The wrapper is connected first and then given the variable-kind flags, and its error
        ' number is checked once after both steps.
        options.hasDT_SysVar_Rep = True
        options.hasInputVar = False
        options.hasSysVar_Rep = False
        options.hasSysVar_User = False
        m_ExpWrapper.expOptionExists = options
        If m_ExpWrapper.ErrNumber <> 0 Then
            Err.Raise(m_ExpWrapper.ErrNumber, , m_ExpWrapper.ErrDescription)
        End If
L0:
        doc = Nothing
        root = Nothing
        node = Nothing
        Exit Sub
L1:
        cmdOK.Enabled = False
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Adds one row (unchecked, name, id) for each user other than the current user, and returns at
    ''' once when there are no users. Both the list and the id are wrapped in commas so that only
    ''' whole items match: AuthDesigners "5,12" ticks id 12 but not id 1 or 2.
    ''' </summary>
    Private Sub LoadDesigners()
        On Error GoTo L1
        Dim users As New ESUsers
        users = TemplateService.getESUsers()
        If users.Count = 0 Then
            Exit Sub
        End If
        Dim i As Integer
        For i = 0 To users.Count - 1
            If users.Item(i).Id <> SessionContext.ConnState.loginInfo.userId Then
                grdAcl.RowCount = grdAcl.RowCount + 1
                grdAcl.SetRow(grdAcl.RowCount - 1, New Object() {False, users.Item(i).Name, users.Item(i).Id})
                If InStr("," & m_View.AuthDesigners & ",", "," & CStr(users.Item(i).Id) & ",") > 0 Then
                    grdAcl.Checked(grdAcl.RowCount - 1) = True
                End If
            End If
        Next
L0:
        users = Nothing
        Exit Sub
L1:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Builds a plain text and a &lt;desc&gt; XML element with one &lt;rgb&gt; child per non-empty
    ''' section, each carrying txt and a colour. Tables and join are red (255,0,0), the filter is
    ''' green (0,128,0) and the fields are blue (0,0,192). The XML goes to RenderRichText for
    ''' display.
    ''' </summary>
    Private Sub RefreshDescription()
        On Error GoTo L1
        Dim descNode As System.Xml.XmlElement
        Dim doc As New System.Xml.XmlDocument
        Dim descText As String = ""
        descNode = doc.CreateElement("desc")
        Dim tableNode As System.Xml.XmlElement
        If Not String.IsNullOrEmpty(m_BaseTables) Then
            descText = DpiScaler.LocalizeText("R37013", "数据源:") & "<" & m_BaseTables & ">"
            tableNode = doc.CreateElement("rgb")
            tableNode.SetAttribute("txt", "<" & m_BaseTables & ">")
            tableNode.SetAttribute("r", CStr(255))
            tableNode.SetAttribute("g", CStr(0))
            tableNode.SetAttribute("b", CStr(0))
            descNode.AppendChild(tableNode)
            tableNode = Nothing
        End If
        Dim joinNode As System.Xml.XmlElement, filterNode As System.Xml.XmlElement, fieldsNode As System.Xml.XmlElement
        ' Later sections start with CRLF, so if there are no base tables the text begins with a
        ' line break. The fields section puts its list on its own line.
        If m_JoinDesc <> "" Then
            descText = descText & vbCrLf & DpiScaler.LocalizeText("R37014", "关联条件:") & "<" & m_JoinDesc & ">"
            joinNode = doc.CreateElement("rgb")
            joinNode.SetAttribute("txt", "<" & m_JoinDesc & ">")
            joinNode.SetAttribute("r", CStr(255))
            joinNode.SetAttribute("g", CStr(0))
            joinNode.SetAttribute("b", CStr(0))
            descNode.AppendChild(joinNode)
            joinNode = Nothing
        End If
        If m_FilterDesc <> "" Then
            descText = descText & vbCrLf & DpiScaler.LocalizeText("R37015", "筛选条件:") & "<" & m_FilterDesc & ">"
            filterNode = doc.CreateElement("rgb")
            filterNode.SetAttribute("txt", "<" & m_FilterDesc & ">")
            filterNode.SetAttribute("r", CStr(0))
            filterNode.SetAttribute("g", CStr(128))
            filterNode.SetAttribute("b", CStr(0))
            descNode.AppendChild(filterNode)
            filterNode = Nothing
        End If
        If m_FieldsDesc <> "" Then
            descText = descText & vbCrLf & DpiScaler.LocalizeText("R37016", "结果数据:") & vbCrLf & "<" & m_FieldsDesc & ">"
            fieldsNode = doc.CreateElement("rgb")
            fieldsNode.SetAttribute("txt", "<" & m_FieldsDesc & ">")
            fieldsNode.SetAttribute("r", CStr(0))
            fieldsNode.SetAttribute("g", CStr(0))
            fieldsNode.SetAttribute("b", CStr(192))
            descNode.AppendChild(fieldsNode)
            fieldsNode = Nothing
        End If
        ' This text is what cmdOK stores as Description in simple mode.
        txtDesc.Text = descText
        descNode.SetAttribute("txt", descText)
        RuleFormulaHelper.RenderRichText(txtDesc, descNode.OuterXml)
L0:
        doc = Nothing
        descNode = Nothing
        Exit Sub
L1:
        ' The title of this error message also carries Err.Source.
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text & Err.Source, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Runs the same validation and the same copy of controls into m_View as cmdOK. It then asks
    ''' for a new name, prefilled with the current name plus "_1" ("Sales" becomes "Sales_1"). The
    ''' name must not already exist, and the copy is written with CopyNew. An empty name does
    ''' nothing. m_ViewId and m_ViewName are not changed here, so ShowEditor hands back the values
    ''' it was given.
    ''' </summary>
    Private Sub SaveAsButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsButton.Click
        If Not ValidateInput() Then
            Exit Sub
        End If
        Dim inputForm As New ObtaTor.FrmPubInput
        On Error GoTo L1
        Dim i As Integer
        Dim newName As String = m_ViewName & "_1"
        If inputForm.ShowAndReturn(DpiScaler.LocalizeText(CStr(37038)), DpiScaler.LocalizeText(CStr(37037)), newName, "", False, False) <> DialogResult.OK Then
            Exit Sub
        End If
        If newName <> "" Then
            Dim designers As String
            If TemplateService.ViewNameExists(newName) Then
                Err.Raise(-1, , ObtaTor.ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R37036"), New Object() {newName}))
            End If
            ' m_View.Name is not assigned here; the new name goes to CopyNew instead.
            With m_View
                .DefineType = CType(cboDirectSql.SelectedIndex, CESEnum_ViewDefineType)
                .Remark = RemarkBox.Text
                .ClassId = m_ClassId
                If .DefineType = CESEnum_ViewDefineType.Simple Then
                    .Description = txtDesc.Text
                    .SelectStmt = ""
                ElseIf .DefineType = CESEnum_ViewDefineType.Union Then
                    SaveUnionDefine()
                Else
                    .SelectStmt = txtSql.Text
                    .BaseTables = ""
                    .Description = ""
                    .Filter = ""
                    .JoinCond = ""
                End If
                designers = CStr(SessionContext.ConnState.loginInfo.userId)
                For i = 0 To grdAcl.RowCount - 1
                    If grdAcl.Text(i, 1) <> "" Then
                        If grdAcl.Checked(i) Then
                            designers = designers & "," & grdAcl.Text(i, 2)
                        End If
                    End If
                Next
                .AuthDesigners = designers
                If .DefineType = CESEnum_ViewDefineType.Union Then
                    .UseIsNull = chkUseIsNull2.Checked
                    .IsDistinct = UnionDistinctCheck.Checked
                Else
                    .UseIsNull = chkUseIsNull.Checked
                    .IsDistinct = DistinctCheck.Enabled AndAlso DistinctCheck.Checked
                End If
                .NotAddRcIdRel = NotAddRelCheck.Checked
            End With
            If Not m_ViewRepo.CopyNew(m_View, newName) Then
                Err.Raise(m_ViewRepo.ErrNumber, , m_ViewRepo.ErrDescription)
            End If
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
L0:
        Exit Sub
L1:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' m_ClassId and m_ClassName are passed to the picker. When it returns True, the text box is
    ''' refreshed from m_ClassName. m_ClassChanged is only ever raised to True, never reset.
    ''' </summary>
    Private Sub SelectClassButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SelectClassButton.Click
        Dim changed As Boolean = False
        Dim selectForm As New ObtaTor.frmDgn_SelectViewClass
        If selectForm.ShowAndReturn(m_ClassId, m_ClassName, "", True, changed) Then
            ClassTextBox.Text = m_ClassName
        End If
        If changed Then
            m_ClassChanged = changed
        End If
    End Sub

    ''' <summary>
    ''' Message R59907 appears only when the user ticks the box after Load has finished.
    ''' </summary>
    Private Sub NotAddRelCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NotAddRelCheck.CheckedChanged
        If NotAddRelCheck.Checked AndAlso m_Loaded Then
            ObtaTor.ErrorControl.EchoMsg(DpiScaler.LocalizeText("R59907"))
        End If
    End Sub

    ''' <summary>
    ''' Fetches metadata for the comma-separated tables and merges it into m_Tables by name,
    ''' skipping tables already cached and creating the cache on first use. An error is shown, and
    ''' the cache keeps whatever was added before the failure.
    ''' </summary>
    Private Sub LoadTables(ByVal tableNames As String)
        Dim tableFilter As CESType_FilterTable
        Dim tables As ESDBTables
        Try
            tableFilter = New CESType_FilterTable
            tableFilter.dtNames = tableNames
            tables = TemplateService.GetTables(tableFilter, True, False)
            If m_Tables Is Nothing Then
                m_Tables = New ESDBTables
            End If
            For Each table As ESDBTable In tables
                If Not m_Tables.ContainsKey(table.Name) Then
                    m_Tables.Add(table)
                End If
            Next
        Catch ex As Exception
            ObtaTor.ErrorControl.EchoError(-1, ex.Message, "", True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Called from Load for union views. Each stored field becomes one grid row. The name cell
    ''' holds the field name both as text and as Tag; SaveUnionDefine uses that Tag to find the
    ''' existing field again.
    ''' </summary>
    Private Sub LoadUnionDefine()
        DataSourceTextBox.Text = m_View.UnionDefine.TableNames
        LoadTables(DataSourceTextBox.Text)
        Dim row As Integer = 0
        grdFields.RowCount = m_View.Fields.Count
        Dim colIndex As Integer
        Dim column As ControlLibrary.DataGridViewPopButtonColumn
        For Each fld As ESDBField In m_View.Fields
            grdFields.Text(row, NameColumnIndex()) = fld.Name
            grdFields.Rows(row).Cells(NameColumnIndex()).Tag = fld.Name
            row = row + 1
        Next
        ' Each union table adds a grdFilter row (name, filter) and a pop-button column named after
        ' the table. The column is filled row by row from that table's Flds, with the
        ' UnionDefineFld in Tag and its alias as text.
        For Each unionTable As UnionDefineTab In m_View.UnionDefine.Tables
            With grdFilter
                .RowCount = .RowCount + 1
            End With
            grdFilter.SetRow(grdFilter.RowCount - 1, New Object() {unionTable.Name, unionTable.Filter})
            column = New ControlLibrary.DataGridViewPopButtonColumn
            column.Width = 160
            column.MinimumWidth = ControlLibrary.GridConst.cstColWidthPopButton
            column.Name = unionTable.Name
            ' Inserting at Columns.Count - 2 puts each new column just before the name column,
            ' which shifts one place right. If the name column starts at 1, T1 goes to 1 and the
            ' name moves to 2, then T2 goes to 2 and the name moves to 3. So table column k
            ' matches grdFilter row k - 1.
            grdFields.Columns.Insert(NameColumnIndex(), column)
            row = 0
            colIndex = grdFields.Columns(unionTable.Name).Index
            For Each defineFld As UnionDefineFld In unionTable.Flds
                grdFields.Rows(row).Cells(colIndex).Tag = defineFld
                grdFields.Text(row, colIndex) = defineFld.[Alias]
                row = row + 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' The result-name column is the second from last, and table columns are inserted in front of
    ''' it.
    ''' </summary>
    Private Function NameColumnIndex() As Integer
        Return grdFields.Columns.Count - 2
    End Function

    ''' <summary>
    ''' Lets the user pick the union tables; the join condition from the dialog is discarded. An
    ''' empty or unchanged selection changes nothing. For old "A,B" and new "B,C", A's filter row
    ''' and column are removed, and C gets a row, a column before the name column, and cached
    ''' metadata.
    ''' </summary>
    Private Sub DataSourceButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DataSourceButton.Click
        Dim joinDialog As JoinTableDialog
        Dim i As Integer
        Dim addedTables As String, removedTables As String, tables As String
        Dim names() As String
        Dim column As ControlLibrary.DataGridViewPopButtonColumn
        Dim startRow As Integer
        Try
            joinDialog = New JoinTableDialog
            tables = DataSourceTextBox.Text
            Dim joinCond As String = ""
            If joinDialog.ShowJoinDialog(tables, joinCond, "", "", False, 2) <> DialogResult.OK Then
                Exit Sub
            End If
            If Not (tables = "") And Not (tables = DataSourceTextBox.Text) Then
                removedTables = ObtaTor.PubFunc.SetMinus(DataSourceTextBox.Text, tables, ",")
                addedTables = ObtaTor.PubFunc.SetMinus(tables, DataSourceTextBox.Text, ",")
                If removedTables <> "" Then
                    ' Rows and columns are removed backwards so the indices still to be visited
                    ' stay valid. If every old table was removed, all result rows are cleared as
                    ' well.
                    For i = grdFilter.RowCount - 1 To 0 Step -1
                        If ObtaTor.PubFunc.ItemExists(grdFilter.Text(i, 1), removedTables, ",") Then
                            grdFilter.Rows.RemoveAt(i)
                        End If
                    Next
                    For i = grdFields.ColumnCount - 1 To 0 Step -1
                        If ObtaTor.PubFunc.ItemExists(grdFields.Columns(i).Name, removedTables, ",") Then
                            grdFields.Columns.RemoveAt(i)
                        End If
                    Next
                    If removedTables = DataSourceTextBox.Text Then
                        grdFields.Rows.Clear()
                    End If
                End If
                If addedTables <> "" Then
                    names = addedTables.Split(","c)
                    startRow = grdFilter.RowCount
                    With grdFilter
                        .RowCount = .RowCount + names.Length
                    End With
                    For i = 0 To names.Length - 1
                        grdFilter.SetRow(startRow + i, New Object() {names(i)})
                        column = New ControlLibrary.DataGridViewPopButtonColumn
                        column.Width = 160
                        column.MinimumWidth = ControlLibrary.GridConst.cstColWidthPopButton
                        column.Name = names(i)
                        grdFields.Columns.Insert(NameColumnIndex(), column)
                    Next
                    LoadTables(addedTables)
                End If
                DataSourceTextBox.Text = tables
            End If
            joinDialog = Nothing
        Catch ex As Exception
            ObtaTor.ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the filter text of the grid's current row; the row and col arguments are not used.
    ''' </summary>
    Private Sub grdFilter_popClear(ByVal row As Integer, ByVal col As Integer) Handles grdFilter.popClear
        If grdFilter.RowCount = 0 Then
            Exit Sub
        End If
        Dim current As Integer = grdFilter.CurrentRowIndex
        If current < 0 Then
            Exit Sub
        End If
        grdFilter.Text(current, 2) = ""
    End Sub

    ''' <summary>
    ''' Opens the expression editor on the current row's filter as a boolean table filter for the
    ''' table named in column 1. On OK the trimmed result replaces column 2.
    ''' </summary>
    Private Sub grdFilter_popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles grdFilter.popup
        Dim expForm As ObtaTor.frmDgn_Exp
        Dim current As Integer
        Dim filter As String, tableName As String
        Try
            If grdFilter.RowCount = 0 Then
                Exit Sub
            End If
            current = grdFilter.CurrentRowIndex
            If current < 0 Then
                Exit Sub
            End If
            filter = grdFilter.Text(current, 2)
            tableName = grdFilter.Text(current, 1)
            expForm = New ObtaTor.frmDgn_Exp
            If expForm.ShowAndReturn(filter, False, Enum_ExpDataType.Bool, Enum_esExpUseFor.TableFilter, Enum_ExpDataType.Bool, tableName, "", DpiScaler.LocalizeText("R39941", "筛选条件"), False, 0, "", "", "", "", False) <> DialogResult.OK Then
                Exit Sub
            End If
            grdFilter.Text(current, 2) = Trim(filter)
        Catch ex As Exception
            ObtaTor.ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the expression of the UnionDefineFld in the cell's Tag, or "" when the cell has
    ''' none.
    ''' </summary>
    Private Function GetCellExp(ByVal row As Integer, ByVal col As Integer) As String
        Dim defineFld As UnionDefineFld = CType(grdFields.Rows(row).Cells(col).Tag, UnionDefineFld)
        If defineFld Is Nothing Then
            Return ""
        End If
        Return defineFld.Exp
    End Function

    ''' <summary>
    ''' Reads the base type from the cell's UnionDefineFld; this method expects the Tag to be
    ''' present.
    ''' </summary>
    Private Function GetCellBaseType(ByVal row As Integer, ByVal col As Integer) As Integer
        Dim defineFld As UnionDefineFld = CType(grdFields.Rows(row).Cells(col).Tag, UnionDefineFld)
        Return CInt(defineFld.BaseType)
    End Function

    ''' <summary>
    ''' Updates the cell's UnionDefineFld in place, or creates one, and stores it back in the Tag.
    ''' Objects that LoadUnionDefine took from m_View.UnionDefine are therefore edited directly.
    ''' </summary>
    Private Sub SetCellDefine(ByVal row As Integer, ByVal col As Integer, ByVal aliasName As String, ByVal exp As String, ByVal baseType As Integer)
        Dim defineFld As UnionDefineFld = CType(grdFields.Rows(row).Cells(col).Tag, UnionDefineFld)
        If defineFld Is Nothing Then
            defineFld = New UnionDefineFld
        End If
        defineFld.[Alias] = aliasName
        defineFld.Exp = exp
        defineFld.BaseType = CType(baseType, CESEnum_BaseType)
        grdFields.Rows(row).Cells(col).Tag = defineFld
    End Sub

    ''' <summary>
    ''' Changes only the expression of an existing definition; a cell with no Tag is left alone.
    ''' </summary>
    Private Sub SetCellExp(ByVal row As Integer, ByVal col As Integer, ByVal exp As String)
        Dim defineFld As UnionDefineFld = CType(grdFields.Rows(row).Cells(col).Tag, UnionDefineFld)
        If defineFld Is Nothing Then
            Exit Sub
        End If
        defineFld.Exp = exp
    End Sub

    ''' <summary>
    ''' Handles text pasted into a union table cell. CR/LF becomes spaces and the text is trimmed. A
    ''' bare field name of the column's table is qualified: under header "Orders", "Amount" becomes
    ''' "Orders.Amount". The wrapper then verifies it against that table. On failure, the cell text
    ''' and expression are cleared and the error is shown.
    ''' </summary>
    Private Sub grdFields_AfterPopPaste(ByVal row As Integer, ByVal col As Integer) Handles grdFields.AfterPopPaste
        Dim parts() As String
        Dim isField As Boolean
        Dim baseType As Integer
        Dim table As ESDBTable
        Dim aliasName As String, verifyMsg As String, header As String
        Dim exp As String = grdFields.Text(row, col)
        exp = Trim(Replace(exp, vbCrLf, " "))
        Dim i As Integer
        parts = exp.Split("."c)
        header = grdFields.Columns(col).HeaderText
        aliasName = ""
        table = Nothing
        If parts.Length = 1 AndAlso m_Tables.ContainsKey(header) Then
            table = m_Tables.Item(header)
            If table IsNot Nothing AndAlso table.Fields.ContainsKey(exp) Then
                exp = header & "." & exp
            End If
        End If
        m_ExpWrapper.setDts(header)
        verifyMsg = ""
        If Not m_ExpWrapper.Verify(5, exp, verifyMsg, isField, baseType) Then
            grdFields.Text(row, col) = ""
            SetCellExp(row, col, "")
            ObtaTor.ErrorControl.EchoError(-1, m_ExpWrapper.ErrDescription, Me.Text, True, 0)
            Exit Sub
        End If
        ' The pasted row is ticked so it is included below. Every ticked row in this column then
        ' gets the same definition. A field uses the part after the first dot as its alias
        ' ("Orders.Amount" gives "Amount") and fills same-named fields in other columns; any other
        ' expression is its own alias.
        If Not grdFields.Checked(row) Then
            grdFields.Checked(row) = True
        End If
        For i = 0 To grdFields.RowCount - 1
            If grdFields.Checked(i) Then
                If isField Then
                    aliasName = exp.Split("."c)(1)
                    FillSameNameFields(aliasName, i, col)
                    SetCellDefine(i, col, aliasName, exp, baseType)
                    grdFields.Text(i, col) = aliasName
                Else
                    SetCellDefine(i, col, exp, exp, baseType)
                    grdFields.Text(i, col) = exp
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the text and Tag of the current row in the column that RealColumnIndex maps to.
    ''' Without a Tag, SaveUnionDefine and GetCellExp treat the cell as empty.
    ''' </summary>
    Private Sub grdFields_popClear(ByVal row As Integer, ByVal col As Integer) Handles grdFields.popClear
        If grdFields.RowCount = 0 Then
            Exit Sub
        End If
        Dim colIndex As Integer
        Dim current As Integer = grdFields.CurrentRowIndex
        If current < 0 Then
            Exit Sub
        End If
        colIndex = grdFields.RealColumnIndex(col)
        grdFields.Text(current, colIndex) = ""
        grdFields.Rows(current).Cells(colIndex).Tag = Nothing
    End Sub

    ''' <summary>
    ''' Edits one union cell in the expression editor, starting from its current expression. Column
    ''' k takes its table from grdFilter row k - 1, so column 2 uses the second table. On OK, the
    ''' returned data type becomes the base type.
    ''' </summary>
    Private Sub grdFields_popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles grdFields.popup
        Dim isField As Boolean
        Dim expForm As ObtaTor.frmDgn_Exp
        Dim dataType As Enum_ExpDataType
        Dim colIndex As Integer, current As Integer
        Dim exp As String, tableName As String
        Dim parts() As String
        Try
            If grdFields.RowCount = 0 Then
                Exit Sub
            End If
            current = grdFields.CurrentRowIndex
            If current < 0 Then
                Exit Sub
            End If
            colIndex = grdFields.RealColumnIndex(e.ColumnIndex)
            tableName = grdFilter.Text(colIndex - 1, 1)
            exp = GetCellExp(current, colIndex)
            dataType = Enum_ExpDataType.Any
            expForm = New ObtaTor.frmDgn_Exp
            If expForm.ShowAndReturn(exp, isField, dataType, Enum_esExpUseFor.ViewField, Enum_ExpDataType.Any, tableName, "", "", False, 0, "", "", "", "", False) = DialogResult.OK Then
                ' A picked field "table.field" stores the field part as its alias and fills
                ' same-named fields in the row; a field reply without a dot stores nothing. Any
                ' other expression is used as its own alias.
                If isField Then
                    parts = Split(exp, ".")
                    If UBound(parts) > 0 Then
                        FillSameNameFields(parts(1), current, colIndex)
                        SetCellDefine(current, colIndex, parts(1), exp, CInt(dataType))
                        grdFields.Text(current, colIndex) = parts(1)
                    End If
                Else
                    SetCellDefine(current, colIndex, exp, exp, CInt(dataType))
                    grdFields.Text(current, colIndex) = exp
                End If
            End If
            expForm = Nothing
        Catch ex As Exception
            ObtaTor.ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Treats columns 1..grdFilter.RowCount as table columns and the next column as the name
    ''' column, matching the layout LoadUnionDefine builds. Only empty cells outside skipCol are
    ''' filled. For tables A and B, picking "Id" in column 1 fills column 2 with B.Id if B has an Id
    ''' field, and column 3 with "Id".
    ''' </summary>
    Private Sub FillSameNameFields(ByVal fieldName As String, ByVal row As Integer, ByVal skipCol As Integer)
        Dim lastCol As Integer = grdFilter.RowCount + 1
        Dim table As ESDBTable
        Dim tableName As String
        Dim col As Integer
        For col = 1 To lastCol
            If col <> skipCol Then
                If Not String.IsNullOrEmpty(grdFields.Text(row, col)) Then
                    Continue For
                End If
                If col = lastCol Then
                    grdFields.Text(row, col) = fieldName
                Else
                    tableName = grdFilter.Text(col - 1, 1)
                    ' A table missing from m_Tables yields Nothing and its cell is left empty.
                    table = m_Tables.Item(tableName)
                    If table IsNot Nothing AndAlso table.Fields.ContainsKey(fieldName) Then
                        grdFields.Text(row, col) = fieldName
                        SetCellDefine(row, col, fieldName, tableName & "." & fieldName, CInt(table.Fields.Item(fieldName).BaseType))
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Up and Down are both off with zero or one row. On the first row only Down is on, on the last
    ''' row only Up, and elsewhere both.
    ''' </summary>
    Private Sub UpdateMoveButtons()
        If grdFields.RowCount <= 1 Then
            cmdUp.Enabled = False
            cmdDown.Enabled = False
            Exit Sub
        End If
        If grdFields.CurrentRowIndex = 0 Then
            cmdUp.Enabled = False
            cmdDown.Enabled = True
        ElseIf grdFields.CurrentRowIndex = grdFields.RowCount - 1 Then
            cmdUp.Enabled = True
            cmdDown.Enabled = False
        Else
            cmdUp.Enabled = True
            cmdDown.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Delete is enabled whenever the result grid has at least one row.
    ''' </summary>
    Private Sub UpdateDeleteButton()
        If grdFields.RowCount = 0 Then
            cmdDel.Enabled = False
        Else
            cmdDel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A new row has no Tags, so its cells count as empty until a popup, paste or batch add fills
    ''' them.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        grdFields.Rows.Add()
        UpdateMoveButtons()
        UpdateDeleteButton()
    End Sub

    ''' <summary>
    ''' Removes every ticked row, walking backwards so the removals do not shift unvisited rows.
    ''' </summary>
    Private Sub cmdDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDel.Click
        If grdFields.RowCount = 0 Then
            Exit Sub
        End If
        For i As Integer = grdFields.RowCount - 1 To 0 Step -1
            If grdFields.Checked(i) Then
                grdFields.Rows.RemoveAt(i)
            End If
        Next
        UpdateMoveButtons()
        UpdateDeleteButton()
    End Sub

    Private Sub cmdUp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdUp.Click
        grdFields.UpRow(-1)
        UpdateMoveButtons()
    End Sub

    Private Sub cmdDown_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDown.Click
        grdFields.DownRow(-1)
        UpdateMoveButtons()
    End Sub

    ''' <summary>
    ''' For each table column, the values already present are collected as a comma list keyed by
    ''' column name and passed to the selector. The selector returns a table name and items shaped
    ''' "table.field@basetype". For example, "A.Id@n" adds a row with alias Id, definition A.Id and
    ''' base type n in column A, then fills same-named fields in the row.
    ''' </summary>
    Private Sub BatchAddButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BatchAddButton.Click
        Dim parts() As String, items() As String
        Dim selectForm As ExcelUI.frmDgn_SelectViewFldUnion
        Dim existing As Dictionary(Of String, String)
        Dim colIndex As Integer
        Dim colName As String, selected As String, tableName As String
        Dim row As Integer, col As Integer, i As Integer
        Try
            If String.IsNullOrEmpty(DataSourceTextBox.Text) Then
                Exit Sub
            End If
            existing = New Dictionary(Of String, String)
            If grdFields.RowCount > 0 Then
                For row = 0 To grdFields.RowCount - 1
                    ' Columns 1 up to one before the name column are the table columns.
                    For col = 1 To NameColumnIndex() - 1
                        colName = grdFields.Columns(col).Name
                        If Not existing.ContainsKey(colName) Then
                            existing.Add(colName, "")
                        End If
                        existing(colName) = ObtaTor.PubFunc.AppItemToList(grdFields.Text(row, col), existing(colName), ",", False)
                    Next
                Next
            End If
            tableName = ""
            selected = ""
            selectForm = New ExcelUI.frmDgn_SelectViewFldUnion
            If selectForm.ShowAndReturn(DataSourceTextBox.Text, Enum_ExpDataType.Any, selected, tableName, existing) <> DialogResult.OK Then
                Exit Sub
            End If
            If String.IsNullOrEmpty(selected) Then
                Exit Sub
            End If
            colIndex = grdFields.Columns(tableName).Index
            items = selected.Split(","c)
            For i = 0 To items.Length - 1
                parts = items(i).Split("@"c)
                grdFields.RowCount = grdFields.RowCount + 1
                ' parts(0) is "table.field" and parts(1) is the base type as an integer string;
                ' the alias is the text after the first dot.
                grdFields.Text(grdFields.RowCount - 1, colIndex) = parts(0).Split("."c)(1)
                Me.SetCellDefine(grdFields.RowCount - 1, colIndex, parts(0).Split("."c)(1), parts(0), CInt(parts(1)))
                Me.FillSameNameFields(parts(0).Split("."c)(1), grdFields.RowCount - 1, colIndex)
            Next
        Catch ex As Exception
            ObtaTor.ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    Private Enum GridColumnKey As Integer
        Name = 1
        Exp = 2
    End Enum

End Class
