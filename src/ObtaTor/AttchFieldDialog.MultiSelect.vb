' Supports the field-design dialog's multi-select editing of the field grid. When a checked row's
' cell changes, the value is copied to every other checked row, and the dependent readonly states
' are re-derived by replaying the cell click handler. Checked blocks of rows can be moved up or
' down, and the toolbar reflects where the checked rows sit. Field positions are written back in
' one database transaction. A small set of handlers marks the dialog dirty, refreshes attached
' fields after sub-dialogs, and selects a requested field once the form is shown.
Option Compare Text
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports ControlLibrary
Imports EsBarcode
Imports CLDBCommon
Imports ObtaTor

Namespace ObtaTor
Partial Friend Class AttchFieldDialog
    Inherits BaseDialogForm
#Region "dgn-控件"

    ''' <summary>
    ''' Column indexes of FieldGrid start at 1 because column 0 is the check/indicator column. Each
    ''' later member counts up by one, so DataFormat is 30 and AttchType is 31. Inserting or
    ''' reordering members shifts every grid column this code reads.
    ''' </summary>
    Private Enum FieldColumn
        Pk=1
        FldName
        Rng
        DataType
        InnerType
        NotNull
        NotNullCond
        NoEdit
        Hidden
        IsFindFld
        StdName
        NoClear
        IsMerge
        MergeDependFld
        MergeDependFldName
        Special
        IsVirtual
        DateAutoPopup
        DataEncrypt
        DataDecrypt
        Link
        FldId
        BaseType
        OldName
        StdId
        AliasName
        Prompt
        FillPrompt
        InputFinger
        DataFormat
        AttchType
        Attch
    End Enum

    ''' <summary>
    ''' Table column indexes also start at 1 and count up, from TableName=1 to OldTabName=11.
    ''' </summary>
    Private Enum TableColumn
        TableName=1
        SheetName
        Created
        Style
        ExtDown
        ExtRight
        Hidden
        AliasName
        Required
        TableId
        OldTabName
    End Enum

    Private Structure FormState
        Dim Kind As NodeKind
        Dim NodeKey As String
        Dim SelectedKey As String
        Dim SelectedName As String
    End Structure

    ''' <summary>
    ''' Together with BuildNodeKey, these kinds form the tree node keys. QueueSelectField looks up a
    ''' field node through NodeKind.Field plus the field id.
    ''' </summary>
    Private Enum NodeKind
        Tables=0
        Table
        FieldsFolder
        Field
        GroupFolder
        OrderFolder
        AttchFlds
        AttchFld
    End Enum

    Private Enum NodeScope
        Table=0
        Flds
        All
        Grp
        Ord
    End Enum

    ''' <summary>
    ''' Pairs a field id with the id of the field it depends on.
    ''' </summary>
    Private Structure FieldDependency
        Dim FieldId As Integer
        Dim DependFieldId As Integer
    End Structure

    ''' <summary>
    ''' Refreshes the temp table first, then writes every field of every table inside one
    ''' transaction on a local accessor. Each field's row and column bounds, data range and name go
    ''' to es_v_rtfs, keyed by _rtId and the field id. The outer counters run from 1 and index with
    ''' -1, so an empty table or field list simply skips. True is returned whenever the commit is
    ''' reached.
    ''' </summary>
    Private Function SaveTableFields() As Boolean
        SessionContext.Esm.refreshTmpTable(_rtId, False)

        Dim setParams As cESParams
        Dim whereParams As cESParams
        Dim dba2 As IDBAccessor=DBHelper.CreateDba2Local(SessionContext.ConnState.db,"")
        setParams=New cESParams
        whereParams=New cESParams

        dba2.BeginTrans()
        Dim fld As ESRtField
        Dim oldTab As ESRtTable
        For i As Integer = 1 To _rtTables.Count
            oldTab=_rtTables.Item(i-1)
            For j As Integer = 1 To oldTab.Fields.Count
                fld=oldTab.Fields.Item(j - 1)
                ' Both parameter sets are reused across fields, so they are cleared on each pass
                ' to keep one field's columns out of the next update.
                setParams.Clear()
                DBHelper.SetCol(setParams, "rf", fld.Rf, ESDataTypes.xlNumber, False, Nothing, False, -1)
                DBHelper.SetCol(setParams, "rt", fld.Rt, ESDataTypes.xlNumber, False, Nothing, False, -1)
                DBHelper.SetCol(setParams, "cf", fld.Cf, ESDataTypes.xlNumber, False, Nothing, False, -1)
                DBHelper.SetCol(setParams, "ct", fld.Ct, ESDataTypes.xlNumber, False, Nothing, False, -1)
                DBHelper.SetCol(setParams, "DataRng", fld.DataRng, ESDataTypes.xlString, False, Nothing, False, -1)
                DBHelper.SetCol(setParams, "FldName", fld.Name, ESDataTypes.xlString, False, Nothing, False, -1)
                whereParams.Clear()
                DBHelper.SetCol(whereParams, "RtId", _rtId, ESDataTypes.xlString, False, Nothing, False, -1)
                DBHelper.SetCol(whereParams, "RtfId", fld.Id, ESDataTypes.xlNumber, False, Nothing, False, -1)
                dba2.UpdateTable("es_v_rtfs", setParams, whereParams, Nothing, Nothing, Nothing)
            Next
        Next

        dba2.CommitTrans()
        Return True

    End Function


    Private Sub BindGrids()
        FieldSearchBox.Grid=FieldGrid
        TableSearchBox.Grid=TableGrid
    End Sub


    ''' <summary>
    ''' Expects XML with a root/numeral element carrying a class attribute, and an empty input
    ''' returns "" without parsing. Under Option Strict off, the attribute text is converted to
    ''' CellDataType before being turned into display text.
    ''' </summary>
    Private Function ParseNumeralClass(ByVal value As String) As String
        If value=String.Empty Then Return ""
        Dim cl As CellFormats.CellDataType
        Dim clNd As XmlElement
        Dim doc As XmlDocument
        doc=New XmlDocument
        doc.LoadXml(value)
        clNd=doc.SelectSingleNode("root/numeral")
        cl=clNd.GetAttribute("class")
        Return CellFormats.GetCellTypeText(cl)
    End Function

    ''' <summary>
    ''' A failed spec refresh is rethrown as a VB error carrying the store's own number and
    ''' description.
    ''' </summary>
    Private Sub RefreshTableSpec(NewTable As ESRtTable)
        Dim cs As New FieldStore
        cs.Connect(SessionContext.ConnState, "", "")
        If cs.RefreshSpecAfterCreateAndUnCreate(NewTable)=False Then Err.Raise(cs.ErrNumber, Description:=cs.ErrDescription)
    End Sub

    Private Sub RefreshIndexSpec()

        Dim rp As New cTmpRepo
        rp.Connect(SessionContext.ConnState, "", "")

        Dim exp As New cExpressionWrapper

        ' Both separators start empty and are filled by GetSysVar. They are then passed to
        ' RefreshIndexSpec as column-then-row, the reverse of the GetSysVar order.
        Dim RowSep As String =""
        Dim ColSep As String =""
        exp.GetSysVar(RowSep,ColSep)
        rp.RefreshIndexSpec(_rtId, ColSep, RowSep)

    End Sub

    ''' <summary>
    ''' Turning multi-select on only flags the grid, while turning it off refreshes the grid state
    ''' and the toolbar for single-row editing.
    ''' </summary>
    Private Sub OnMultiSelectChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiSelectCheck.CheckedChanged
        FieldGrid.ChkMultiSelect=MultiSelectCheck.Checked
        If FieldGrid.ChkMultiSelect Then

        Else
            RefreshGridState()
            UpdateToolbarButtons()
        End If
    End Sub

    ''' <summary>
    ''' Rows are matched to model fields through the OldName column, and AttchType "0" marks a
    ''' regular field taken from _currentTable.Fields. Any other AttchType value is looked up by
    ''' name in AttchFields. Only a regular source supplies DFApplyToStdList, so an attached source
    ''' leaves bApply False. For example, copying from an attached field to a regular field whose
    ''' flag is True sets the flag to False and saves.
    ''' </summary>
    Private Sub CopyDataFormat(ByVal destRow As Integer, ByVal srcRow As Integer)
        Dim fromName As String = FieldGrid.Text(srcRow, FieldColumn.OldName)
        Dim toName As String = FieldGrid.Text(destRow, FieldColumn.OldName)


        Dim sIsAtt As Boolean = FieldGrid.Text(srcRow, FieldColumn.AttchType)<> "0"

        Dim sf2 As String =""

        Dim bApply As Boolean=False
        If sIsAtt Then
            Dim sf As ESAttchField
            sf=_currentTable.AttchFields.Find(Function(x) x.Name = fromName)
            sf2=sf.DataFormat
        Else
            Dim a3 As ESRtField
            a3=_currentTable.Fields.Item(fromName)
            sf2=a3.DataFormat
            bApply=a3.DFApplyToStdList
        End If

        Dim dIsAtt As Boolean=FieldGrid.Text(destRow, FieldColumn.AttchType)<> "0"
        ' An attached destination is saved only when its format differs. A save failure is shown,
        ' but the in-memory format is still updated.
        If dIsAtt Then
            Dim df As ESAttchField
            df=_currentTable.AttchFields.Find(Function(x) x.Name = toName)
            If df.DataFormat<> sf2 Then
                Dim fldrp As New ESAttchFieldRepo
                fldrp.Connect(SessionContext.ConnState, "", "")
                If fldrp.SaveDataFormat(df.Id, sf2)=False Then
                    ErrorControl.EchoError(fldrp, 0)
                End If
                df.DataFormat=sf2
            End If

        Else
            Dim df As ESRtField
            df=_currentTable.Fields.Item(toName)
            ' A regular destination is saved when either the format or the apply flag differs, and
            ' a save failure is raised as an error.
            If df.DataFormat<> sf2 OrElse df.DFApplyToStdList<> bApply Then
                df.DataFormat=sf2
                df.DFApplyToStdList=bApply
                If _fieldRepo.SaveDataFormat(df)=False Then
                    Err.Raise(_fieldRepo.ErrNumber, Description:=_fieldRepo.ErrDescription)
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Runs only in multi-select mode and only for the columns listed below. The edit spreads only
    ''' when the edited row is itself checked. The loop also visits the edited row, where the value
    ''' already matches, so only its side effects repeat.
    ''' </summary>
    Private Sub PropagateCellValue(ByVal DestRow As Integer, ByVal DestCol As Integer)

        If FieldGrid.ChkMultiSelect Then
            If DestCol=0 Then
                '需要单独处理指示列
                UpdateToolbarState()
            Else
                Select Case DestCol
                    ' DataType and DataFormat fall through to propagation, and so do the flag
                    ' columns on the next line. Every other column leaves here.
                    Case FieldColumn.DataType, FieldColumn.DataFormat
                    Case FieldColumn.NotNull, FieldColumn.NoEdit, FieldColumn.Pk, FieldColumn.Hidden, FieldColumn.IsFindFld, FieldColumn.NoClear, FieldColumn.IsMerge, FieldColumn.Special, FieldColumn.MergeDependFldName, FieldColumn.DataEncrypt
                    Case Else
                        Exit Sub
                End Select
                If FieldGrid.Checked(DestRow) Then
                    Dim srcV As Object = FieldGrid.Rows(DestRow).Cells(DestCol).Value
                    For k As Integer = 0 To FieldGrid.RowCount - 1

                        If FieldGrid.Checked(k) Then
                            If DestCol = FieldColumn.DataFormat Then
                                ' DataFormat is copied through the models by CopyDataFormat, not
                                ' through the cell value, so it works for both regular and
                                ' attached rows.
                                CopyDataFormat(k, DestRow)
                            End If
                            ' This skip tests the grid's current row, not row k, so when the
                            ' current row is an attached field, nothing below runs for any row.
                            If FieldGrid.Text(FieldGrid.CurrentRowIndex, FieldColumn.AttchType)<>"0" Then Continue For
                            If FieldGrid.Rows(k).Cells(DestCol).Value<> srcV Then
                                ' Readonly cells keep their own value; for example, NotNull stays
                                ' locked while Pk is checked on that row.
                                If FieldGrid.CellReadonly(k, DestCol)=False Then
                                    '合并计算 复制向导: 特殊处理
                                    If DestCol=FieldColumn.MergeDependFldName Then FieldGrid.Text(k, FieldColumn.MergeDependFld)=FieldGrid.Text(DestRow, FieldColumn.MergeDependFld)
                                    FieldGrid.Rows(k).Cells(DestCol).Value=srcV
                                End If
                            End If

                            ' A changed data type re-runs the type rules for row k, so the
                            ' per-type settings follow as if that row were edited directly.
                            If (DestCol = FieldColumn.DataType) Then
                                ApplyFieldTypeRules(k, DestCol, srcV, CStr(srcV))
                            End If
                            Select Case DestCol
                                Case FieldColumn.Pk, FieldColumn.IsMerge, FieldColumn.NotNull, FieldColumn.DataEncrypt
                                Case Else
                                    Continue For
                            End Select

                            ' For these four checkbox columns, the click handler is replayed for
                            ' row k so that the dependent cells are cleared or locked the same way
                            ' a click would do it.
                            OnFieldGridCellContentClick(FieldGrid, New DataGridViewCellEventArgs(DestCol, k))
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves each checked row one step when its neighbour in the moving direction is unchecked. Up
    ''' scans top-down from row 1 and down scans bottom-up from RowCount-2, so the edge row is never
    ''' moved past the grid. The toolbar is then refreshed for the new layout.
    ''' </summary>
    Private Sub MoveCheckedRows(ByVal isup As Boolean)
        If Not FieldGrid.ChkMultiSelect Then Exit Sub
        If isup Then
            For k As Integer = 1 To FieldGrid.RowCount - 1
                If FieldGrid.Checked(k) AndAlso FieldGrid.Checked(k - 1)=False Then
                    FieldGrid.UpRow(k)
                End If
            Next
        Else
            For k As Integer = FieldGrid.RowCount - 2 To 0 Step -1
                If FieldGrid.Checked(k) AndAlso FieldGrid.Checked(k + 1)=False Then
                    FieldGrid.DownRow(k)

                End If
            Next
        End If
        UpdateToolbarState()
    End Sub


    ''' <summary>
    ''' Only acts on the second tab in multi-select mode, where refInfo, link and prop stay
    ''' disabled. Delete is enabled when any row is checked. Down is enabled if an unchecked row
    ''' follows the first checked row, and up is enabled if an unchecked row precedes the last
    ''' checked row. With four rows and only row 0 checked, the forward scan finds row 1 unchecked,
    ''' so down is enabled. The backward scan reaches row 0 with nothing before it, so up is
    ''' disabled.
    ''' </summary>
    Private Sub UpdateToolbarState()

        If MainTabs.SelectedIndex<> 1 Then Exit Sub
        If Not FieldGrid.ChkMultiSelect Then Exit Sub
        MainToolStrip.Items("refInfo").Enabled=False

        MainToolStrip.Items("link").Enabled=False
        MainToolStrip.Items("prop").Enabled=False
        Dim hasUnSel As Boolean
        Dim hasSel As Boolean
        Dim first As Integer

        If FieldGrid.CheckedRowsCount > 0 Then


            MainToolStrip.Items("delete").Enabled=True

            first = -1
            hasSel = False
            hasUnSel = False

            For j As Integer = 0 To FieldGrid.RowCount - 1
                If Not first=-1 AndAlso Not FieldGrid.Checked(j) Then '第一个未勾选的
                    hasUnSel = True
                    Exit For
                End If
                If FieldGrid.Checked(j) AndAlso first=-1 Then first=j
            Next
            first = -1
            For j As Integer = FieldGrid.RowCount - 1 To 0 Step -1

                If Not first=-1 AndAlso Not FieldGrid.Checked(j) Then
                    hasSel = True
                    Exit For
                End If
                If FieldGrid.Checked(j) AndAlso first=-1 Then first=j
            Next
            MainToolStrip.Items("up").Enabled=hasSel
            MainToolStrip.Items("down").Enabled=hasUnSel
        Else

            MainToolStrip.Items("up").Enabled=False
            MainToolStrip.Items("down").Enabled=False
            MainToolStrip.Items("delete").Enabled=False
        End If
    End Sub


    ''' <summary>
    ''' The Static list lives across calls, so one call without bResume snapshots every row's check
    ''' and a later call with bResume puts them back. Restoring is skipped when the row count
    ''' changed, because the flags map by index only.
    ''' </summary>
    Public Sub SaveOrRestoreChecks(Optional ByVal bResume As Boolean=False)
        Static _flagList As List(Of Boolean) = New List(Of Boolean)
        If Not FieldGrid.ChkMultiSelect Then Exit Sub
        If Not bResume Then
            _flagList.Clear()
            For k As Integer = 0 To FieldGrid.RowCount - 1
                _flagList.Add(FieldGrid.Checked(k))
            Next
        Else
            If Not _flagList.Count=FieldGrid.RowCount Then Exit Sub

            For k As Integer = 0 To FieldGrid.RowCount - 1
                FieldGrid.Checked(k)=_flagList(k)
            Next
        End If
    End Sub

#End Region
#Region "dgn-fun"


    ''' <summary>
    ''' Replaces each numeric {id} whose field is found with {DtName.Name} and keeps the braces.
    ''' Non-numeric or unknown ids are left as they are. For example, "{12}+1", with field 12 in
    ''' table T named A, gives tCnt=0 and nCnt=3. The result is "{" &amp; "T.A" &amp; "}+1", and the
    ''' next search starts at index 1.
    ''' </summary>
    Private Function ExpandFieldReferences(ByVal value As String) As String
        If value.Contains("{")=True Then
            Dim tCnt As Integer=value.IndexOf("{")
            Dim nCnt As Integer
            Dim tBody As String
            Do While tCnt > -1
                nCnt=value.IndexOf("}", tCnt)
                tBody=value.Substring(tCnt, nCnt - tCnt + 1)
                tBody=tBody.Substring(1, tBody.Length - 2)
                If IsNumeric(tBody) Then
                    Dim tmp As ESRtField=_rtTables.FindFld(tBody)
                    If tmp IsNot Nothing Then
                        value=value.Substring(0, tCnt + 1) & String.Format("{0}.{1}", tmp.DtName, tmp.Name) & value.Substring(nCnt)
                    End If
                End If
                tCnt=value.IndexOf("{", tCnt + 1)
            Loop
        End If
        Return value
    End Function

#End Region


#Region "dgn-event"

    ''' <summary>
    ''' sender is late-bound, so Checked is read at run time. Sum and average can be edited only
    ''' while the below position is selected.
    ''' </summary>
    Private Sub OnStatisticBelowChanged(sender As System.Object, e As System.EventArgs) Handles StatisticBelowRadio.CheckedChanged
        If _currentTable Is Nothing Then Exit Sub
        ' The dialog is marked dirty when below is chosen while the stored StatisticPos is 0.
        If sender.Checked AndAlso _currentTable.StatisticPos = 0 Then
            MarkDirty()
        End If
        SumCheck.Enabled=sender.Checked
        AverageCheck.Enabled = sender.Checked
    End Sub

    Private Sub OnStatisticAboveChanged(ByVal sender As Object, ByVal e As EventArgs) Handles StatisticAboveRadio.CheckedChanged
        If _currentTable Is Nothing Then Exit Sub
        ' Only the radio that became checked counts, and it marks dirty when the stored
        ' StatisticPos is 1.
        If Not sender.Checked Then Exit Sub
        If _currentTable.StatisticPos = 1 Then
            MarkDirty()
        End If
    End Sub

    Private Sub OnSumChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SumCheck.CheckedChanged
        ' Until _changeTrackingEnabled is set, checkbox changes made while loading do not mark the
        ' dialog dirty.
        If Not _changeTrackingEnabled Then Exit Sub
        MarkDirty()
    End Sub

    Private Sub OnAverageChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AverageCheck.CheckedChanged
        If Not _changeTrackingEnabled Then Exit Sub  '未初始化完毕不执行
        MarkDirty()
    End Sub

    Private Sub PickBackColor(ByVal sender As Object, ByVal e As EventArgs) Handles LabelColorBox.Click
        Dim dlg As ColorDialog=ColorPicker
        If dlg.ShowDialog()= Windows.Forms.DialogResult.OK Then
            ' Black is replaced by white before being applied as the label background.
            If dlg.Color= Color.Black Then
                dlg.Color= Color.White
            End If
            LabelColorBox.BackColor=dlg.Color
            MarkDirty()
        End If
        dlg=Nothing
        VisibleRadio.Focus()  '使聚焦到一个不可操作的位置
    End Sub

    Private Sub OpenComputeDialog(ByVal sender As Object, ByVal e As EventArgs) Handles AddComputeFieldItem.Click
        Try
            Dim tmp As New frmDgn_AttchFldCompute
            If tmp.ShowAndReturn(_currentTable, Nothing)= Windows.Forms.DialogResult.OK Then
                ' Attached fields are resynced only after OK, and any exception is shown, not
                ' thrown.
                SyncAttachFields(_currentTable)
            End If
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub OpenJoinDialog(ByVal sender As Object, ByVal e As EventArgs) Handles AddJoinFieldItem.Click
        Try
            Dim tmp As New frmDgn_AttchFldJoin
            If tmp.ShowAndReturn(_currentTable, Nothing)= Windows.Forms.DialogResult.OK Then
                ' Like the compute dialog, the grid and model are resynced only after OK.
                SyncAttachFields(_currentTable)
            End If
        Catch ex As Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' ChangedRows is a comma-separated list of row indexes, each converted implicitly to Integer.
    ''' The other column of each rule is read with EditedFormattedValue, so a pending uncommitted
    ''' edit counts.
    ''' </summary>
    Private Sub OnHeaderCheckChanged(sender As System.Object, e As DataGridViewCheckBoxHeaderEventArgs) Handles FieldGrid.CheckBoxHeaderClicked
        If FieldGrid.RowCount= 0 Then Exit Sub

        If Not e.ChangedRows = "" Then
            Dim tmps() As String
            Dim tmp As Integer
            tmps=e.ChangedRows.Split(",")
            Dim fld As ESRtField
            Dim fldname As String
            For Each a As String In tmps
                tmp = a

                ' Checking Pk forces NotNull on and locks it. NotNullCond stays editable only when
                ' NotNull is on and Pk is off.
                If e.ColumnIndex = FieldColumn.Pk Then
                    If e.CheckState = True Then
                        FieldGrid.Text(tmp, FieldColumn.NotNull) = True
                    End If
                    FieldGrid.CellReadonly(tmp, FieldColumn.NotNull) = e.CheckState
                    FieldGrid.CellReadonly(tmp, FieldColumn.NotNullCond) = Not (CBool(FieldGrid.EditedFormattedValue(tmp, FieldColumn.NotNull)) AndAlso Not e.CheckState)
                ElseIf e.ColumnIndex = FieldColumn.IsMerge Then
                    If e.CheckState = False Then
                        FieldGrid.Text(tmp, FieldColumn.MergeDependFld) = ""
                        FieldGrid.Text(tmp, FieldColumn.MergeDependFldName) = ""
                    End If
                    FieldGrid.CellReadonly(tmp, FieldColumn.MergeDependFldName) = Not e.CheckState
                ElseIf e.ColumnIndex = FieldColumn.NotNull Then
                    ' Unchecking NotNull removes any stored condition through the repository
                    ' before the cell is cleared, and a failed removal is raised as an error.
                    If e.CheckState = False Then
                        If (String.IsNullOrEmpty(FieldGrid.Text(tmp, FieldColumn.NotNullCond)) = False) Then
                            fldname = FieldGrid.Text(tmp, FieldColumn.OldName)
                            fld = _currentTable.Fields.Item(fldname)
                            If _fieldRepo.RemoveNotNullCond(fld) = False Then
                                Err.Raise(_fieldRepo.ErrNumber, Description:=_fieldRepo.ErrDescription)
                            End If
                        End If
                        FieldGrid.Text(tmp, FieldColumn.NotNullCond) = ""
                    End If
                    FieldGrid.CellReadonly(tmp, FieldColumn.NotNullCond) = Not (e.CheckState AndAlso Not CBool(FieldGrid.EditedFormattedValue(tmp, FieldColumn.Pk)))
                ElseIf e.ColumnIndex = FieldColumn.DataEncrypt Then
                    If e.CheckState = False Then
                        FieldGrid.Text(tmp, FieldColumn.DataDecrypt) = False
                    End If
                    FieldGrid.CellReadonly(tmp, FieldColumn.DataDecrypt) = Not (e.CheckState AndAlso Not FieldGrid.CellReadonly(tmp, FieldColumn.DataEncrypt))
                End If
            Next
        End If
    End Sub

    Private Sub OnNotSaveEmptyValChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NotSaveEmptyValCheck.CheckedChanged
        MarkDirty()
    End Sub


    ''' <summary>
    ''' BeginInvoke defers the selection until the Shown event has finished. _toRtfId is reset to 0
    ''' so the field node is selected and opened for editing only once.
    ''' </summary>
    Private Sub QueueSelectField(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.BeginInvoke(New MethodInvoker(Sub()
                                           If _toRtfId > 0 Then
                                               Dim node As TreeNode
                                               Dim key As String = BuildNodeKey(NodeKind.Field, _toRtfId.ToString())
                                               node = TableTree.GetNode(key)
                                               TableTree.SelectedNode = node
                                               _toRtfId = 0
                                               EditField(node.Text, 0, False)
                                           End If
                                       End Sub))
    End Sub

#End Region

End Class
End Namespace
