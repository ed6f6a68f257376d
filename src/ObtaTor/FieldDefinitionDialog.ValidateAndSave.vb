' Validates the steps of a dialog that defines a table region and its fields, then builds and
' saves those fields. ValidateStep sends each step to the range, source or field checks, all of
' which read the shared _tabStyle and the option buttons. The two save paths are CreateTable for a
' new table and UpdateTableFields for an existing one. Both turn the grid rows into fields through
' BuildFields, check field ranges through _tableRepo, check overlaps across _rtTables, and only
' then write through the repository. LoadDataDomains and LoadStandards must run first, because
' BuildFields and ValidateFields look up _dataDomains and _fillStandards.
Option Compare Text

Imports ObtaTor
Imports ObtaTor.ErrorControl
Imports MetroFramework.Controls
Imports ControlLibrary

Namespace ObtaTor
Partial Friend Class FieldDefinitionDialog
    Inherits BaseDialogForm

    Private Enum CellAttribute
        None = 0
        Left = 1
        Right = 2
        Top = 3
        Down = 4
    End Enum

    ''' <summary>
    ''' Keys for the grid columns, passed to Grid.Text and Grid.ColumnIndex. The check-box column
    ''' tested as column 0 in the click handlers is not one of them.
    ''' </summary>
    Private Enum GridColumn
        Rng = 1
        Name = 2
        MapFld = 3
        DataType = 4
        InnerType = 5
        NotNull = 6
        IsVirtual = 7
        Std = 8
        BaseType = 9
        RtfId = 10
        RealName = 11
        Headmark = 12
    End Enum

#Region "成员变量"


#End Region

    ''' <summary>
    ''' Step 0 checks CellsBox0. Step 1 checks CellsBox1, except for cross tables, where that check
    ''' moves to step 2 after the source is validated and is skipped when adding to an existing
    ''' table. Step 3 checks the grid fields, and any other index passes.
    ''' </summary>
    Private Function ValidateStep(ByVal b_index As Integer) As Boolean
        Dim retValue As Boolean = True

        Select Case b_index
            Case 0
                retValue = Me.ValidateRange(0)

            Case 1
                If _tabStyle <> ObtaTor.CESEnum_TabStyle.cross Then
                    retValue = Me.ValidateRange(1)
                End If

            Case 2      ' 数据区域
                retValue = Me.ValidateSource()     '验证数据区域

                If retValue And (Not Me.AddOption.Checked) Then
                    If _tabStyle = ObtaTor.CESEnum_TabStyle.cross Then
                        retValue = Me.ValidateRange(1)
                    End If
                End If

            ' rtf表中的内容
            Case 3
                retValue = Me.ValidateFields()
            Case Else
                retValue = True
        End Select

        Return retValue
    End Function

    ''' <summary>
    ''' Argument 0 selects CellsBox0 and any other value selects CellsBox1. For a non-simple style,
    ''' the parsed range must span more than one row (byRow), more than one column (byCol), or both
    ''' (cross). For example, "A1:D1" in byRow gives rowFrom = rowTo and reports 35753.
    ''' </summary>
    Private Function ValidateRange(ByVal b As Integer) As Boolean
        Dim colFrom As Integer
        Dim colTo As Integer
        Dim rowFrom As Integer
        Dim rowTo As Integer
        Dim rangeBox As MetroTextBox

        Dim result As Boolean = False
        rangeBox = IIf(b = 0, Me.CellsBox0, Me.CellsBox1)
        If rangeBox.Text = "" Then
            EchoMsg(ErrMsg(35722))
            Return result
        End If

        If Me._tabStyle <> ObtaTor.CESEnum_TabStyle.simple Then
            Dim errText As String = ""
            CellAddressHelper.TryParseRange(rangeBox.Text, rowFrom, colFrom, rowTo, colTo, errText)
            If Me._tabStyle = ObtaTor.CESEnum_TabStyle.byRow Then
                If rowTo = rowFrom Then
                    RaiseError(35753, "")
                End If
            ElseIf Me._tabStyle = ObtaTor.CESEnum_TabStyle.byCol Then
                If colTo = colFrom Then
                    RaiseError(35754, "")
                End If
            ElseIf Me._tabStyle = ObtaTor.CESEnum_TabStyle.cross Then
                If (rowTo = rowFrom Or colTo = colFrom) Then
                    RaiseError(35755, "")
                End If

            End If
        End If

        result = True

        Return result
        EchoError(Err.Number, Err.Description, "validInput_style", True, 0)
        Resume L1
L1:
        Return result
    End Function

    '验证下数据区域
    Private Function ValidateSource() As Boolean

        ' The cleaned name is written back to the box before the checks, so the later checks and
        ' CreateTable all read the stripped text.
        Me.TableNameBox.Text = NameValidator.StripSpecialChars(Me.TableNameBox.Text, "")

        Dim result As Boolean = False
        Dim tips As String = ""
        Dim mountTable As ESDBTable = New ESDBTable
        ' Only the branch of the checked option applies. If none of the three options is checked,
        ' the source passes.
        If Me.NewOption.Checked Then
            If Me.TableNameBox.Text = "" Then
                EchoMsg(ErrMsg(35725))
                Me.TableNameBox.Focus()
                Return result
            End If

            If Not NameValidator.ValidateTableName(Me.TableNameBox.Text, tips) Then
                EchoMsg(tips)
                Me.TableNameBox.Focus()
                Return result
            End If

            If TemplateService.TableNameExists(Me.TableNameBox.Text) Then
                EchoMsg(ErrMsg(35726, Me.TableNameBox.Text))
                Me.TableNameBox.Focus()
                Return result
            End If

        ElseIf Me.AddOption.Checked Then
            If Me.RtTabCombo.Text = "" Then
                EchoMsg(ErrMsg(35727))
                Return result
            End If

        ElseIf Me.MapOption.Checked Then
            If Me.MapTabTextBox.Text = "" Then
                EchoMsg(ErrMsg(35728))
                Return result
            End If

        End If


        result = True

        Return result
    End Function

    ''' <summary>
    ''' The save path for an existing table. Any Err.Raise here, or one propagating out of
    ''' BuildFields, jumps to errHand, which reports the error and returns 0. On success, returns
    ''' the table Id.
    ''' </summary>
    Private Function UpdateTableFields() As Integer
        On Error GoTo errHand
        If Me._currentRtTable Is Nothing Then
            EchoMsg(DpiScaler.LocalizeText("R35741", "无法确定要加入的数据表"))
            Return 0
        End If

        Me.BuildFields(Me._currentRtTable)

        ' The field ranges are validated after BuildFields has rebuilt the field list, so the new
        ' rows are included in the check.
        If Not Me._tableRepo.ValidFldsRng(Me._currentRtTable) Then Err.Raise(Me._tableRepo.ErrNumber, , Me._tableRepo.ErrDescription)

        ' Overlaps are checked across all tables in _rtTables before anything is written. A
        ' conflict returns 0 without raising, so errHand is not reached.
        If Not FieldOverlapValidator.ValidateFieldOverlaps(Me._rtTables) Then Return 0

        If Not Me._tableRepo.UpdateFlds(Me._currentRtTable, False, Nothing, False) Then Err.Raise(Me._tableRepo.ErrNumber, , Me._tableRepo.ErrDescription)

        Return _currentRtTable.Id
errHand:
        UpdateTableFields = 0
        EchoError(Err.Number, Err.Description, "save_Add", True, 0)

    End Function

#Region " 保存流程 "


    ''' <summary>
    ''' Rebuilds mountTab.Fields from the grid, in grid row order. A row with an empty RtfId becomes
    ''' a new field. A row with an RtfId renumbers the existing field to its row index. For example,
    ''' rows [saved id 7, new] give field 7 No = 0 and the new field No = 1. There is no local error
    ''' handler, so a range parse failure raised here reaches the caller.
    ''' </summary>
    Private Sub BuildFields(ByRef mountTab As ESRtTable)
        Dim rowCount As Integer
        Dim rowIdx As Integer
        Dim colFrom As Integer
        Dim colTo As Integer
        Dim rowTo As Integer
        Dim rowFrom As Integer
        Dim std As StdBase
        Dim fld As ESRtField
        Dim fldStd As ESRtFldStd = Nothing
        '如果选择已有表,需要把ID为0的字段清空
        If Me.AddOption.Checked Or Me.MapOption.Checked Then
            rowCount = mountTab.Fields.Count
            For rowIdx = rowCount - 1 To 0 Step -1
                If mountTab.Fields.Item(rowIdx).Id <> 0 Then
                    Exit For
                Else
                    mountTab.Fields.Remove(rowIdx)
                End If
            Next
        Else
            If mountTab.Fields.Count > 0 Then
                mountTab.Fields.Clear()
            End If
        End If

        '逐行保存
        Dim errText As String = ""
        Dim hasNewField As Boolean = False
        rowCount = Me.Grid.RowCount
        For rowIdx = 0 To rowCount - 1

            If Len(Me.Grid.Text(rowIdx, GridColumn.RtfId)) = 0 Then
                hasNewField = True

                fld = New ESRtField

                With fld
                    .RtId = _rtId
                    .No = rowIdx
                    .DataRng = Me.Grid.Text(rowIdx, GridColumn.Rng)
                    .SheetId = _sheetId
                    ' The parsed bounds fill Rf/Cf/Rt/Ct. A range that cannot be parsed raises
                    ' error -1 with the parser's message.
                    If Not CellAddressHelper.TryParseRange(.DataRng, rowFrom, colFrom, rowTo, colTo, errText) Then Err.Raise(-1, , errText)
                    .Rf = rowFrom
                    .Cf = colFrom
                    .Rt = rowTo
                    .Ct = colTo
                    .Name = Me.Grid.Text(rowIdx, GridColumn.Name)
                    .DataType = Me.Grid.Text(rowIdx, GridColumn.DataType)
                    If .DataType <> "" Then
                        ' IsIdentity and length come from the data domain looked up by the type
                        ' name. With no type, the length keeps its default.
                        .IsIdentity = Me._dataDomains.Item(.DataType).IsIdentity
                        .L = Me._dataDomains.Item(.DataType).DataLen
                    Else
                        .IsIdentity = False
                    End If
                    .NotNull = Me.Grid.Rows(rowIdx).Cells(Me.Grid.ColumnIndex(GridColumn.NotNull)).Value
                    ' A blank Std cell becomes 0, which means no standard. This matches the blank
                    ' entry with id 0 that LoadStandards puts first.
                    Dim stdId As Integer = IIf(Me.Grid.Text(rowIdx, GridColumn.Std) <> "", Me.Grid.Text(rowIdx, GridColumn.Std), 0)
                    If stdId <> 0 Then
                        std = Me._fillStandards.ItemById(stdId)
                        If Not std Is Nothing Then
                            ' Each standard link is a new ESRtFldStd with No = 1, so one field
                            ' carries at most one standard link here. Number standards enable
                            ' automatic id generation. BiZhong standards fill the tree separately.
                            ' FixList standards allow multiple selection only when the table style
                            ' is not simple.
                            fldStd = New ESRtFldStd

                            With fldStd
                                .StdType = std.StdType
                                .StdId = std.Id
                                .No = 1

                                '标准连接暂时规定只有单个
                                .AutoIdGen = IIf(std.StdType = CESEnum_StdType.Number, CesEnum_AutoIdGen.enable, CesEnum_AutoIdGen.no)
                                '树型填充方式先只能单独填充
                                .NoBindNoId = False
                                .TreeSeparateFill = IIf(std.StdType = CESEnum_StdType.BiZhong, True, False)
                                '固定列表可多选择
                                .MultiSel = (std.StdType = CESEnum_StdType.FixList) And (mountTab.Style <> CESEnum_TabStyle.simple)

                            End With

                            .FldStdList.Add(fldStd)
                        End If


                    End If

                    ' Under Option Compare Text this comparison ignores case, so "true" also marks
                    ' the field virtual.
                    If Me.Grid.Text(rowIdx, GridColumn.IsVirtual) = "True" Then
                        .IsVirtual = True
                    Else
                        .IsVirtual = False
                    End If
                    .BaseType = Me.Grid.Text(rowIdx, GridColumn.BaseType)
                    .InnerType = Me.Grid.Text(rowIdx, GridColumn.InnerType)
                    ' When mapping, the field is tied to the base-table field named in the MapFld
                    ' column. Otherwise its real name is copied from the display name.
                    If Me.MapOption.Checked Then
                        .BaseFldId = Me._dbTable.Fields.Item(Me.Grid.Text(rowIdx, GridColumn.MapFld)).Id
                    Else
                        .RealName = .Name
                    End If
                    If Me.Grid.Text(rowIdx, GridColumn.Headmark) <> "" Then .HeadMark = Me.Grid.Text(rowIdx, GridColumn.Headmark)

                    .DtName = mountTab.Name
                End With

                mountTab.Fields.Add(fld)
            Else
                '已经保存的,只修改行号
                mountTab.Fields.ItemById(CInt(Me.Grid.Text(rowIdx, GridColumn.RtfId))).No = rowIdx
            End If

        Next

    End Sub

    ''' <summary>
    ''' The save path for a new table. It builds the table from the dialog, validates its ranges,
    ''' checks overlaps, numbers it and adds it through the repository. It returns the new table's
    ''' Id, or 0 when an overlap is found. Repository failures are raised, not returned.
    ''' </summary>
    Private Function CreateTable() As Integer
        Dim addOk As Boolean
        Dim insertBefore As Boolean
        Dim newTable As New ESRtTable
        With newTable
            .RtId = _rtId
            .SheetId = _sheetId
            .Name = Me.TableNameBox.Text
            .Style = _tabStyle
            ' Extension flags are set only when _isSimple is False; otherwise the table keeps
            ' its defaults.
            If Not _isSimple Then
                If _tabStyle = ObtaTor.CESEnum_TabStyle.byRow Then
                    .ExtDownward = Me.ToDownCheck0.Checked
                ElseIf _tabStyle = ObtaTor.CESEnum_TabStyle.byCol Then
                    .ExtRightward = Me.ToRightCheck0.Checked
                ElseIf _tabStyle = ObtaTor.CESEnum_TabStyle.cross Then
                    .ExtDownward = Me.ToDownCheck1.Checked
                    .ExtRightward = Me.ToRightCheck1.Checked
                End If
            End If

        End With

        Me.BuildFields(newTable)

        If Not Me._tableRepo.ValidFldsRng(newTable) Then Err.Raise(Me._tableRepo.ErrNumber, , Me._tableRepo.ErrDescription)

        ' The table joins _rtTables before the overlap check so it is compared against the
        ' existing tables. On a conflict it is removed again by name, leaving the collection as
        ' before.
        _rtTables.Add(newTable)

        If Not FieldOverlapValidator.ValidateFieldOverlaps(Me._rtTables) Then
            _rtTables.Remove(newTable.Name)
            Return 0
        End If

        insertBefore = Me.CreateOption0.Checked
        ' The maximum includes the new table itself, which is already in the collection. For
        ' existing Nums 1 and 3, the new Num is 4 as long as the new table's own Num is lower.
        newTable.Num = (From t As ESRtTable In Me._rtTables Select t.Num).Max + 1

        ' CreateOption0 decides whether the repository inserts the table before the others.
        addOk = Me._tableRepo.Add(newTable, insertBefore)
        If Not addOk Then Err.Raise(Me._tableRepo.ErrNumber, , Me._tableRepo.ErrDescription)

        Return newTable.Id

    End Function
#End Region


    '字段:  不能为空；不能重复；对应名称不能为空
    Private Function ValidateFields() As Boolean
        ' Checks every grid row in order and stops at the first failure, selecting and focusing
        ' that row. A failed check returns False. Missing data domains only produce a warning
        ' after the loop and do not fail.
        Dim identityCount As Integer
        Dim needDataType As Boolean
        Dim rowIdx As Integer
        Dim rowCount As Integer
        Dim domain As ESDataDomain
        Dim identityName As String
        Dim nameList As String
        Dim errText As String
        Dim noDomainList As String
        Dim fieldName As String

        Dim result As Boolean = False

        errText = ""
        nameList = ""
        identityName = ""
        noDomainList = ""
        rowCount = Me.Grid.RowCount
        ' A data type is required unless mapping to a base table whose DsId is non-zero.
        needDataType = Not Me.MapOption.Checked
        If Not needDataType Then needDataType = Me._dbTable.DsId = 0
        For rowIdx = 0 To rowCount - 1
            ' The stripped name is written back into the grid, so BuildFields later saves the
            ' cleaned name.
            fieldName = NameValidator.StripSpecialChars((Me.Grid.Text(rowIdx, GridColumn.Name)), "")
            Me.Grid.Text(rowIdx, GridColumn.Name) = fieldName
            '验证重复性
            If fieldName = "" Then
                Me.Grid.SelectedRow(rowIdx)
                Me.Grid.Focus()
                EchoMsg(DpiScaler.LocalizeText("R35757", "请输入字段名称"))
                Return result
            End If

            ' nameList collects the names of rows already checked, comma separated. A name is
            ' appended only after its row passes every check, so a repeat is caught at its second
            ' occurrence.
            If PubFunc.ItemExists(fieldName, nameList, ",") Then
                Me.Grid.SelectedRow(rowIdx)
                Me.Grid.Focus()
                EchoMsg(ErrMsg(35724, fieldName))
                Return result
            End If

            '字段合法性验证
            If Not NameValidator.ValidateObjectName(fieldName, errText) Then
                Me.Grid.SelectedRow(rowIdx)
                Me.Grid.Focus()
                EchoMsg(errText)
                Return result
            End If

            If needDataType Then
                '只有一个自动编号字段
                If Me.Grid.Text(rowIdx, GridColumn.DataType) = "" Then
                    Me.Grid.SelectedRow(rowIdx)
                    Me.Grid.Focus()
                    EchoMsg(ErrMsg(35723, fieldName))
                    Return result

                Else

                    domain = Me._dataDomains.Item(Me.Grid.Text(rowIdx, GridColumn.DataType))
                    If domain Is Nothing Then     '没有使用数据领域
                        PubFunc.AppItemToList(fieldName, noDomainList, ",", False)
                    End If

                    ' Identity fields are counted over saved and unsaved rows alike, and a second
                    ' one fails. identityName is kept only for an unsaved row, and it drives the
                    ' confirmation after the loop.
                    If Not domain Is Nothing Then     '如果没有使用数据领域，那么一定不是使用数值型标准
                        If domain.IsIdentity Then
                            If Me.Grid.Text(rowIdx, GridColumn.RtfId) = "" Then identityName = fieldName
                            identityCount = identityCount + 1
                            If identityCount > 1 Then
                                EchoMsg(DpiScaler.LocalizeText("R35756", "每个数据表最多只能定义一个系统自动编号字段。"))
                                Return result
                            End If
                        End If
                    End If

                End If

            End If

            ' When mapping, only newly added rows must name a base-table field. Saved rows keep
            ' their existing mapping.
            If Me.MapOption.Checked Then
                '添加字段
                If Me.Grid.Text(rowIdx, GridColumn.RtfId) = "" Then
                    '添加的字段:必须对应基表
                    If Me.Grid.Text(rowIdx, GridColumn.MapFld) = "" Then
                        Me.Grid.SelectedRow(rowIdx)
                        Me.Grid.Focus()
                        EchoMsg(ErrMsg(35733, fieldName))
                        Return result

                    End If

                End If
            End If

            PubFunc.AppItemToList(fieldName, nameList, ",", False)
        Next

        If Len(identityName) > 0 Then
            ' Answering No to the confirmation about the new identity field cancels validation.
            If MsgBox(ErrMsg(35761, identityName), MsgBoxStyle.YesNo, DpiScaler.LocalizeText("R14")) = MsgBoxResult.No Then Return result

        End If


        result = True

        ' Fields whose type matches no data domain are listed in one message, but validation has
        ' already passed.
        If noDomainList <> "" Then
            EchoMsg(ErrMsg(35758, noDomainList))
        End If

        Return result

    End Function

    ''' <summary>
    ''' Returns True when the row has no RtfId, meaning it is not yet saved. Returns False for an
    ''' empty grid or a negative index.
    ''' </summary>
    Private Function IsEmptyRow(ByVal b_row As Integer) As Boolean
        Dim result As Boolean
        If Me.Grid.RowCount = 0 OrElse b_row < 0 Then Return result
        result = Len(Me.Grid.Text(b_row, GridColumn.RtfId)) = 0
        Return result
    End Function

    '显示字段类型列表
    Private Function LoadDataDomains() As ArrayList
        ' Fills _dataDomains and returns the domain names for the grid's type column. The same
        ' domains, with their ids, are appended to DataTypeCombo, and the first one is selected.
        ' If loading throws, the error is shown and an empty list is returned.
        Dim b As ArrayList = New ArrayList

        Try
            Me._dataDomains = TemplateService.GetDataDomains()
        Catch ee As Exception
            EchoError(ee, -1, "", 0)
            Return b
        End Try

        Dim i As Integer
        Dim iDomainCount As Integer = Me._dataDomains.Count
        If iDomainCount > 0 Then
            For i = 0 To iDomainCount - 1

                With Me._dataDomains.Item(i)
                    b.Add(New CboItem(.Name))  '添加数据领域
                    Me.DataTypeCombo.Items.Add(New CboItem(.Name, .Id))
                End With

            Next

            Me.DataTypeCombo.SelectedIndex = 0

        End If

        Return b
    End Function

    '显示标准列表
    Private Function LoadStandards() As ArrayList
        ' The list starts with a blank item whose id is 0 so that a cell can be left with no
        ' standard. When no standards exist, the list is empty, without the blank item.
        Dim standardsList As ArrayList = New ArrayList
        Me._fillStandards = TemplateService.LoadStds(CESEnum_StdType.All, False, 0, "", "")
        Dim i As Integer
        Dim iStdCount As Integer = Me._fillStandards.Count
        If iStdCount > 0 Then
            '添加一个空的
            standardsList.Add(New CboItem(" ", 0))
            For i = 0 To iStdCount - 1
                With Me._fillStandards.Item(i)
                    standardsList.Add(New CboItem(.Name, .Id))
                End With
            Next
        End If
        Return standardsList
    End Function

#Region " up down 行"

    '上移动事件
    Private Sub MoveRowUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpButton.Click
        ' Moving is only allowed when a row exists above the current one. The buttons are
        ' re-evaluated afterwards for the new position.
        Dim b As Integer = Me.Grid.CurrentRowIndex

        If b > 0 Then
            Me.Grid.UpRow(b)
            UpdateMoveButtons()

        End If


    End Sub

    '下移动事件
    Private Sub MoveRowDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownButton.Click
        Dim b As Integer = Me.Grid.CurrentRowIndex

        If b < Me.Grid.RowCount - 1 Then
            Me.Grid.DownRow(b)
            UpdateMoveButtons()
        End If

    End Sub

    '控制上下移动的有效性
    Private Sub UpdateMoveButtons()
        ' Up is disabled on the first row and down on the last, so with a single row both are
        ' disabled.
        If Me.Grid.CurrentRowIndex = 0 Then
            Me.UpButton.Enabled = False
        Else
            Me.UpButton.Enabled = True
        End If

        If Me.Grid.CurrentRowIndex = Me.Grid.RowCount - 1 Then
            Me.DownButton.Enabled = False
        Else
            Me.DownButton.Enabled = True
        End If

    End Sub


#End Region

#Region " 多选 "

    '多选框被点击事件
    Private Sub OnCellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick
        ' Clicks in the check-box column change which rows are checked, so the set-type button is
        ' refreshed.
        If (e.ColumnIndex = 0) Then     '只有位于第一列时才应用

            Me.UpdateSetDataTypeButton()

        End If
    End Sub

    '多选框全选框被点击事件
    Private Sub OnHeaderCheckChanged(ByVal sender As Object, ByVal e As DataGridViewCheckBoxHeaderEventArgs) Handles Grid.CheckBoxHeaderClicked
        If (e.ColumnIndex = 0) Then     '只有位于第一列时才应用

            Me.UpdateSetDataTypeButton()

        End If
    End Sub

    ''' <summary>
    ''' SetDataTypeButton is enabled as soon as any row is checked. The scan stops at the first
    ''' checked row.
    ''' </summary>
    Private Sub UpdateSetDataTypeButton()
        Dim b As Boolean = False
        For i As Integer = 0 To Me.Grid.RowCount - 1
            If Me.Grid.Checked(i) Then
                b = True
                Exit For
            End If
        Next

        If b Then
            Me.SetDataTypeButton.Enabled = True
        Else
            Me.SetDataTypeButton.Enabled = False
        End If

    End Sub


#End Region


End Class
End Namespace
