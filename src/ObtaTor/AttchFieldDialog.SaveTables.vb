' Saves the table definitions edited in this dialog along two paths: the grid, which covers every
' table at once, and the detail panel, which covers only _currentTable. Both paths strip special
' characters from names, reject empty, invalid or reserved names by raising an error after
' focusing the offending control, copy the control values onto ESRtTable objects, and persist them
' through FieldStore.SaveTabInfo on a connection opened from SessionContext.ConnState. Afterwards
' they clear _hasUnsavedChanges, set _isDirty on renames, and refresh the tree and detail views.
' Option Compare Text makes the string comparisons below case-insensitive, so changing only the
' case of a name is not treated as a rename.
Option Compare Text
Imports ESBase
Imports ExcelAddIn
Imports ESEGLCore3
Imports ESEGLCore3.ESEnumCollection
Imports ESEGLCore3.ESRt
Namespace ObtaTor
Partial Friend Class AttchFieldDialog
    Inherits BaseDialogForm


    ''' <summary>
    ''' Validates every row in grid order and gathers the tables into a new collection. _rtTables is
    ''' replaced and the database is written only after all rows pass, so an error raised inside the
    ''' loop writes nothing.
    ''' </summary>
    Private Sub SaveGridTables() '保存步骤二中的字段
        Dim tRtTables As New ESRtTables
        Dim strName As String '字段中文名
        Dim strAlias As String '字段别名
        Dim strDataSql As String
        ' Comma-separated list of the names already accepted in earlier rows, used to detect
        ' duplicates within the grid.
        Dim strNewNames As String '保存本次输入法的字段名
        Dim strNewIds As String
        Dim strNewDtIds As String
        Dim bRename As Boolean '是否有改名
        Dim bChangeSort As Boolean '是否有排序变化
        Dim tRtTable As ESRtTable
        strNewIds = ""
        strNewDtIds = ""
        strNewNames = ""

        TableGrid.EndEdit()
        Dim i As Integer
        Const il As Integer = 0
        Dim iu As Integer
        iu = TableGrid.RowCount - 1
        For i = il To iu
            strName = NameValidator.StripSpecialChars(TableGrid.Text(i, TableColumn.TableName), "") '字段中文名
            TableGrid.Text(i, TableColumn.TableName) = strName
            ' The OldTabName column holds the name as last saved and is the key into _rtTables.
            ' For example, a row with old name "Orders" edited to "Sales" is looked up as "Orders"
            ' and counts as a rename.
            strDataSql = TableGrid.Text(i, TableColumn.OldTabName)
            If strName = "" Then
                Err.Raise(-1, , DpiScaler.LocalizeText("R35725"))
            End If
            tRtTable = _rtTables.Item(strDataSql)

            ' The check runs before this row's name is appended, so the second of two rows named
            ' "Sales" fails and gets focus on its name cell.
            If PubFunc.ItemExists(strName, strNewNames, ",") Then
                TableGrid.CurrentCell = TableGrid.Rows(i).Cells(1)
                TableGrid.Focus()
                Err.Raise(-1, , ErrorControl.ErrMsg(35724, strName))
            End If
            '处理修改名称
            If strName <> strDataSql Then 'strName与原名不一致，修改了字段名称
                strAlias = ""
                If Not NameValidator.ValidateTableName(strName, strAlias) Then '检查中文名
                    TableGrid.CurrentCell = TableGrid.Rows(i).Cells(1)
                    TableGrid.Focus()
                    Err.Raise(-1, , strAlias)
                End If
                If TemplateService.IsReservedWord(strName) Then '检查是否有不能使用的关键字
                    TableGrid.CurrentCell = TableGrid.Rows(i).Cells(1)
                    TableGrid.Focus()
                    Err.Raise(-1, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R27219"), i, strName))
                End If
                PubFunc.AppItemToList(tRtTable.Id, strNewIds, ",", False)
                PubFunc.AppItemToList(tRtTable.DtId, strNewDtIds, ",", False)
                bRename = True
            End If
            PubFunc.AppItemToList(strName, strNewNames, ",", False)
            ' An empty alias is accepted and clears the alias. A non-empty alias is validated only
            ' when it differs from the stored one.
            strAlias = PubFunc.ClearSpecChar(TableGrid.Text(i, TableColumn.AliasName))
            TableGrid.Text(i, TableColumn.AliasName) = strAlias
            If strAlias <> "" And strAlias <> tRtTable.Alias Then
                strDataSql = ""
                If Not NameValidator.ValidateObjectName(strAlias, strDataSql) Then
                    Err.Raise(-1, , strDataSql)  '检查别名
                End If
            End If
            tRtTable.Name = strName
            ' Tables in a linked server keep their existing RealName; only the display name
            ' changes.
            If Not tRtTable.InLinkServer Then tRtTable.RealName = strName
            tRtTable.Alias = strAlias
            tRtTable.Hidden = TableGrid.CheckedCell(i, TableColumn.Hidden)
            tRtTable.ExtDownward = TableGrid.CheckedCell(i, TableColumn.ExtDown)
            tRtTable.ExtRightward = TableGrid.CheckedCell(i, TableColumn.ExtRight)
            tRtTable.Hidden = TableGrid.CheckedCell(i, TableColumn.Hidden)
            tRtTable.Required = TableGrid.CheckedCell(i, TableColumn.Required)
            ' Num follows the row position. Any change sets bChangeSort so that the tree is
            ' rebuilt in the new order.
            If tRtTable.Num <> i Then
                tRtTable.Num = i
                bChangeSort = True
            End If
            tRtTables.Add(tRtTable)
        Next
        _rtTables = tRtTables

        Dim tESM As New FieldStore
        tESM.Connect(SessionContext.ConnState, "", "")
        ' Tables are saved one at a time. The first failure raises the store's own error number
        ' and text, and tables earlier in the loop stay saved.
        For Each tRtTable In _rtTables
            If Not tESM.SaveTabInfo(tRtTable) Then
                Err.Raise(tESM.ErrNumber, , tESM.ErrDescription)
            End If
        Next

        _hasUnsavedChanges = False
        ' Reloads the open table so that the detail panel shows the values just edited in the
        ' grid.
        If Not _currentTable Is Nothing Then Me.LoadTable(_currentTable, False)
        If bChangeSort Then '如果有排序顺序变化，重新排节点
            ' Rebuilding the tree resets the selection, so the first node is selected explicitly.
            AddTableNodes()
            TableTree.SelectedNode = TableTree.Nodes.Item(0)
        End If
        If bRename Then
            ' Copies each new name into OldTabName so that the next save compares against it. The
            ' node, found by its key built from TableId, is renamed only when the tree was not
            ' rebuilt.
            For i = il To TableGrid.RowCount - 1
                If TableGrid.Text(i, TableColumn.OldTabName) <> TableGrid.Text(i, TableColumn.TableName) Then
                    TableGrid.Text(i, TableColumn.OldTabName) = TableGrid.Text(i, TableColumn.TableName)
                    If Not bChangeSort Then '如果有排序顺序变化，重新排节点时已经变了
                        TableTree.Nodes.Item(BuildNodeKey(NodeKind.Table, TableGrid.Text(i, TableColumn.TableId))).Text = TableGrid.Text(i, TableColumn.TableName)
                    End If
                End If
            Next
            _isDirty = True
        End If
        tRtTable = Nothing
        tRtTables = Nothing
        tESM = Nothing
    End Sub

    ''' <summary>
    ''' Saves only _currentTable from the detail controls, so _currentTable must be set, because its
    ''' Name is read below. A sheet must be chosen before anything else is checked.
    ''' </summary>
    Private Sub SaveCurrentTable()
        Dim tESM As FieldStore
        Dim strAlias As String
        Dim strName As String
        Dim strOldName As String
        Dim strDataSql As String
        Dim bRename As Boolean
        strAlias = ""
        strName = ""
        strDataSql = ""

        If Trim(SheetCombo.Text) = "" Then
            SheetCombo.Focus()
            Err.Raise(-1, , ErrorControl.ErrMsg(21301))
        End If

        strName = NameValidator.StripSpecialChars(TableNameTextBox.Text, "") '改名时检查字段中文名合法性
        TableNameTextBox.Text = strName
        If strName = "" Then
            TableNameTextBox.Focus()
            Err.Raise(-1, , ErrorControl.ErrMsg(35725))
        End If

        strOldName = _currentTable.Name
        If strName <> strOldName Then
            If Not NameValidator.ValidateTableName(strName, strDataSql) Then '检查中文名
                TableNameTextBox.Focus()
                Err.Raise(-1, , strDataSql)
            End If
            '改名，检查字段中文名合法，不能使用关键字
            If TemplateService.IsReservedWord(strName) Then
                TableNameTextBox.Focus()
                Err.Raise(-1, , ErrorControl.ErrMsg(35726, strName))
            End If
            bRename = True
        End If

        ' The alias and label colour are read only when VisibleRadio is checked; otherwise the
        ' stored alias and colour are kept.
        If VisibleRadio.Checked Then
            '别名录入
            strAlias = NameValidator.TrimControlChars(AliasTextBox.Text)
            If strAlias <> "" And _currentTable.Alias <> strAlias Then
                If Not NameValidator.ValidateObjectName(strAlias, strDataSql) Then
                    AliasTextBox.Focus()
                    Err.Raise(-1, , strDataSql)
                End If
            End If
            _currentTable.Alias = strAlias
            _currentTable.LabelColor = LabelColorBox.BackColor.ToArgb
        End If

        ' _rtTables is keyed by name, so a rename removes the entry under the old name and re-adds
        ' the table under the new one.
        If bRename Then
            _currentTable.Name = strName
            If Not _currentTable.InLinkServer Then _currentTable.RealName = strName
            _rtTables.Remove(strOldName)
            _rtTables.Add(_currentTable)
        End If
        ' Compared before SheetId is overwritten on the next line, so that moving the table to
        ' another sheet marks the dialog dirty.
        If _currentTable.SheetId <> SheetCombo.ItemData Then _isDirty = True

        _currentTable.SheetId = SheetCombo.ItemData
        _currentTable.SheetName = SheetCombo.Text
        _currentTable.Hidden = HiddenRadio.Checked
        _currentTable.ShowType = IIf(ByDataCountRadio.Checked, CESEnum_CrossTabShowType.etsHeader, CESEnum_CrossTabShowType.etsStatistic)
        _currentTable.StatisticPos = IIf(StatisticAboveRadio.Checked, CESEnum_StatisticPos.etspLeft, CESEnum_StatisticPos.etspTop)
        ' Both boxes or neither give no statistic; only SumCheck gives average, only
        ' AverageCheck gives sum.
        If SumCheck.Checked AndAlso AverageCheck.Checked Then
            _currentTable.StatisticType = CESEnum_StatisticType.etstNone
        ElseIf Not SumCheck.Checked AndAlso Not AverageCheck.Checked Then
            _currentTable.StatisticType = CESEnum_StatisticType.etstNone
        Else
            If SumCheck.Checked Then
                _currentTable.StatisticType = CESEnum_StatisticType.etstAvg
            Else
                _currentTable.StatisticType = CESEnum_StatisticType.etstSum
            End If
        End If

        ' A disabled checkbox leaves the stored extension flag unchanged.
        If ExtDownCheckBox.Enabled Then _currentTable.ExtDownward = ExtDownCheckBox.Checked
        If ExtRightCheckBox.Enabled Then _currentTable.ExtRightward = ExtRightCheckBox.Checked
        ' A hidden RequiredGroup forces Required to False even if the box was left checked.
        If RequiredGroup.Visible And RequiredCheck.Checked Then '是否必填项
            _currentTable.Required = True
        Else
            _currentTable.Required = False
        End If
        _currentTable.NotSaveEmptyVal = NotSaveEmptyValCheck.Checked
        tESM = New FieldStore
        tESM.Connect(SessionContext.ConnState, "", "")

        ' The tree and caption are updated only after this save succeeds, so a failed save leaves
        ' the UI showing the old name.
        If Not tESM.SaveTabInfo(_currentTable) Then Err.Raise(tESM.ErrNumber, , tESM.ErrDescription)
        _hasUnsavedChanges = False

        If bRename Then
            TableTree.CurrentNode.Text = strName
            _currentNode.SelectedName = strName
            Me.TableNameLabel.Text = FormatTableCaption((strName))
            _isDirty = True
        End If
        ' Reloads the row list so that it reflects the saved table.
        LoadTableRows()
        tESM = Nothing
    End Sub

    ''' <summary>
    ''' Builds the caption for the detail panel. The name is limited to 10 characters, or 20 when
    ''' the localized check holds; a longer name is cut and "..." is appended. For example,
    ''' "CustomerOrders" (14 characters) becomes "CustomerOr...".
    ''' </summary>
    Private Function FormatTableCaption(tablealias As String) As String
        Dim maxLen As Integer

        maxLen = 10
        If DpiScaler.LocalizeText("R99") = 8 Then maxLen *= 2
        If Len(tablealias) > maxLen Then
            tablealias = Microsoft.VisualBasic.Left(tablealias, maxLen) & "..."
        End If
        ' The shortened name is passed to the localized template R35959, whose default text is
        ' used when no localization is found.
        FormatTableCaption = ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R35959", "@ 的字段定义："), tablealias)
    End Function

End Class
End Namespace
