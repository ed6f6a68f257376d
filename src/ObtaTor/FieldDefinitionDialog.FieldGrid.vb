' Fills and maintains the dialog's field-definition grid from a sheet's XML layout. InterpretCells
' parses _sheetXml into _configElement, which every Fill routine then reads. ReloadGrid rebuilds
' the columns, shows an existing table's fields as read-only rows at the top, and passes that row
' count to ShowNewFields so new rows are appended after them. Each new row gets a guessed data
' domain from FillDomainForRow and, in map mode, the matching database field's values from
' FillFieldForRow, while radio and grid events switch column visibility and re-derive types.
' Option Compare Text makes the plain string comparisons here case-insensitive.
Option Compare Text

Namespace ObtaTor
Partial Friend Class FieldDefinitionDialog
    Inherits ObtaTor.BaseDialogForm




    ''' <summary>
    ''' Rebuilds every column from scratch and empties the rows, so callers must refill rows
    ''' afterwards; ReloadGrid passes MapOption.Checked here. A width of 0 keeps a column in the
    ''' grid but out of sight, holding values that other routines read and write through GridColumn.
    ''' </summary>
    Private Sub BuildColumns(bForCross As Boolean)
        With Grid
            ' Multi-row checking is turned off when bForCross is True.
            .ChkMultiSelect = Not bForCross
            .AllowDrop = True
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R35716"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' Both branches add four columns and differ only in which are visible and which offer
            ' a drop-down, so the columns added after them keep the same positions either way.
            If Not bForCross Then
                .AddCol(DpiScaler.LocalizeText("R35717"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcSelectFromDropDown, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)  '要填的列
                .AddCol(DpiScaler.LocalizeText("R35718"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)  '可能隐藏
                .AddCol(DpiScaler.LocalizeText("R35719"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcSelectFromDropDownClickDown, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '虚实体单元格字段
                .AddCol(DpiScaler.LocalizeText("R35719"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)  '虚实体单元格字段
            Else
                .AddCol(DpiScaler.LocalizeText("R35717"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '要填的列
                .AddCol(DpiScaler.LocalizeText("R35718"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcSelectFromDropDownClickDown, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '虚实体字段
                .AddCol(DpiScaler.LocalizeText("R35719"), 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '虚实体字段名
                .AddCol(DpiScaler.LocalizeText("R35719"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)  '虚实体单元格字段名
            End If
            .AddCol(DpiScaler.LocalizeText("R35720"), 60, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '表头标识
            .AddCol(DpiScaler.LocalizeText("R59457", "不创建"), IIf(bForCross, 0, 90), ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcReadOnly, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)   '初始化时，不创建属性
            .AddCol(DpiScaler.LocalizeText("R35721"), 120, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcSelectFromDropDownClickDown, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '字段数据域名，要么字段类型
            .AddCol("baseType", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '基本数据类型
            .AddCol("rtfid", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '字段ID
            .AddCol("realName", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '实体字段的真实域名
            .AddCol("headmark", 0, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.egcEditWithTextNumber, ControlLibrary.MyGrid.CESEnum_GridColDataType.egcText, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0) '表头标识
            ' Setting RowCount to 0 drops every row left from a previous build.
            .RowCount = 0
        End With
        ' The DataType drop-down is filled from _domainNames only when bForCross is False; the Std
        ' drop-down always gets _standardNames.
        If Not bForCross Then Grid.SetDropDown(GridColumn.DataType, _domainNames)
        Grid.SetDropDown(GridColumn.Std, _standardNames)  '数据列可选的数据域
    End Sub

    ''' <summary>
    ''' 存储与显示Cells地址
    ''' </summary>
    ''' <param name="iType"></param>
    ''' <remarks></remarks>
    Private Sub InterpretCells(Optional iType As Integer = 0)
        ' Must run before any Fill routine or LoadTablesForStyle, since it sets _configElement and
        ' _sheetId that they read. Malformed XML or a non-numeric sheetId attribute jumps to
        ' LocErr, which reports it and skips updating the text boxes.
        On Error GoTo LocErr
        _configDocument.LoadXml(_sheetXml)
        _configElement = _configDocument.DocumentElement
        _sheetId = CInt(_configElement.GetAttribute("sheetId"))
        Dim sCells As String = _configElement.GetAttribute("cells")
        ' Both cell boxes show the same stored address string.
        CellsBox0.Text = sCells
        CellsBox1.Text = sCells
        Exit Sub
LocErr:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, "interpretCells", True, 0)
    End Sub

    ''' <summary>
    ''' 显示新增的实体字段
    ''' </summary>
    ''' <param name="b"></param>
    ''' <remarks></remarks>
    Private Sub ShowNewFields(Optional ByRef b As Integer = 0)
        ' b is the number of rows already shown for an existing table; each Fill routine sizes the
        ' grid to b plus its new rows and writes from row b on. Errors raised inside those
        ' routines, such as a missing XML node or non-numeric header depth, land in LocErr here.
        On Error GoTo LocErr
        ' Order matters: a cross table in add mode is filled like a by-row table when
        ' HeadMarkOption0 is checked and like a by-column table when HeadMarkOption1 is checked;
        ' only otherwise does it reach the cross branch.
        If _tabStyle = ObtaTor.CESEnum_TabStyle.simple Then
            FillSimpleRows(_directionName, b)
        ElseIf _tabStyle = ObtaTor.CESEnum_TabStyle.byRow Or (_tabStyle = ObtaTor.CESEnum_TabStyle.cross _
            And AddOption.Checked = True And HeadMarkOption0.Checked = True) Then
            FillByRowRows(CShort(RowNumBox0.Text), b)
        ElseIf _tabStyle = ObtaTor.CESEnum_TabStyle.byCol Or (_tabStyle = ObtaTor.CESEnum_TabStyle.cross _
            And AddOption.Checked = True And HeadMarkOption1.Checked = True) Then
            FillByColRows(CShort(ColNumBox0.Text), b)
        ElseIf _tabStyle = ObtaTor.CESEnum_TabStyle.cross Then
            FillCrossRows(CShort(RowNumBox1.Text), CShort(ColNumBox1.Text), b)
        End If
LocExit:
        Exit Sub
LocErr:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, "showNewFlds", True, 0)
        Resume LocExit
    End Sub

    ''' <summary>
    ''' 针对方法1：简单结构
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillSimpleRows(ByVal sBaseFldSet As String, Optional ByRef b As Integer = 0)
        ' Each child of the simple node is one field: its address attribute gives the range and
        ' the attribute named by sBaseFldSet gives the name, cleaned by StripSpecialChars.
        Dim otXMLNL_Fld As System.Xml.XmlElement = _configElement.SelectSingleNode("simple")
        Dim nColFs As Integer = otXMLNL_Fld.ChildNodes.Count
        Grid.RowCount = nColFs + b

        Dim otXMLE_Fld As System.Xml.XmlElement
        Dim sAddress, sFldName As String
        For nRowIdx As Integer = 0 To nColFs - 1
            otXMLE_Fld = otXMLNL_Fld.ChildNodes(nRowIdx)
            sAddress = otXMLE_Fld.GetAttribute("address")
            ' With no direction attribute the name stays empty, so FillDomainForRow and
            ' FillFieldForRow both return without setting anything.
            If sBaseFldSet = "" Then
                sFldName = ""
            Else
                sFldName = NameValidator.StripSpecialChars(otXMLE_Fld.GetAttribute(sBaseFldSet), "")
            End If
            Grid.Text(nRowIdx + b, GridColumn.Rng) = sAddress
            Grid.Text(nRowIdx + b, GridColumn.Name) = sFldName
            ' The domain is guessed first; in map mode FillFieldForRow then overwrites DataType,
            ' InnerType and BaseType with the matching database field's values.
            FillDomainForRow(nRowIdx + b)
            FillFieldForRow(nRowIdx + b, sFldName)
        Next
        ' Selects the last row, whether new or existing.
        Grid.SelectedRow(nColFs + b - 1)
        UpdateMoveButtons()
    End Sub

    ''' <summary>
    ''' 显示新添加行字段的所属数据域
    ''' </summary>
    ''' <param name="nRow"></param>
    ''' <remarks></remarks>
    Private Sub FillDomainForRow(ByVal nRow As Integer)
        ' Fills DataType, BaseType and InnerType only for a named row whose DataType is still
        ' empty, so values set by an existing field or by the user are not overwritten here.
        If Me._dataDomains.Count = 0 Then Exit Sub
        '取字段名
        Dim sFldName As String = Grid.Text(nRow, GridColumn.Name)
        If sFldName = "" Then Exit Sub

        '已知名称放入第二列来创建域
        Dim sDataDomain As String = Grid.Text(nRow, GridColumn.DataType)
        If sDataDomain <> "" Then
            Exit Sub
        End If

        '搜寻名称所在的域
        Dim otDomain As ESDataDomain = Nothing
        Dim nCols As Integer = Me._dataDomains.Count
        Dim bFound As Boolean = False
        ' Domains are tried in list order and the first whose comma-separated MatchPattern has a
        ' keyword contained in the name wins; e.g. with patterns "qty" then "amt,price", the name
        ' "UnitPrice" takes the second domain. An empty keyword, as from a trailing comma, makes
        ' InStr return 1 and so matches any name.
        For iSearch As Integer = 0 To nCols - 1
            otDomain = Me._dataDomains.Item(iSearch)
            If otDomain.MatchPattern <> "" Then
                Dim sKeywords As String = otDomain.MatchPattern
                Dim asKeyword() As String = Split(sKeywords, ",")
                Dim iMax As Integer = UBound(asKeyword)
                For idx As Integer = 0 To iMax
                    If InStr(1, sFldName, asKeyword(idx), CompareMethod.Text) > 0 Then
                        bFound = True
                        Exit For
                    End If
                Next
            End If
            If bFound = True Then
                Exit For
            End If
        Next
        ' With no match the first domain is the fallback, so every named row gets a domain once
        ' any domain exists.
        If bFound = False Then
            otDomain = Me._dataDomains.Item(0)
        End If

        Grid.Text(nRow, GridColumn.DataType) = otDomain.Name '数据域名
        ' BaseType is stored as its integer value.
        Grid.Text(nRow, GridColumn.BaseType) = CInt(otDomain.BaseType)
        Grid.Text(nRow, GridColumn.InnerType) = otDomain.InnerType
    End Sub


    ''' <summary>
    ''' 用数据库中的字段名来赋属性
    ''' </summary>
    ''' <param name="nRow"></param>
    ''' <param name="sRealName"></param> 
    ''' <remarks></remarks>
    Private Sub FillFieldForRow(ByVal nRow As Integer, sRealName As String)
        ' Acts only in map mode. The first database field whose Name equals the grid name,
        ' compared case-insensitively, supplies real name, mapped name and all three type values;
        ' no match leaves the row as FillDomainForRow set it.
        If MapOption.Checked Then

            If String.IsNullOrEmpty(sRealName) Then Exit Sub
            '从数组中查找
            For idx As Integer = 0 To Me._dbTable.Fields.Count - 1
                Dim oField As ESDBField = Me._dbTable.Fields.Item(idx)
                If oField.Name = sRealName Then
                    Grid.Text(nRow, GridColumn.RealName) = oField.RealName
                    Grid.Text(nRow, GridColumn.MapFld) = oField.Name
                    Grid.Text(nRow, GridColumn.DataType) = oField.DataType
                    Grid.Text(nRow, GridColumn.InnerType) = oField.InnerType
                    Grid.Text(nRow, GridColumn.BaseType) = CInt(oField.BaseType)
                    Exit Sub
                End If
                oField = Nothing
            Next
        End If
    End Sub

    ''' <summary>
    '''  针对方法2/5,显示按行方向新增的实体字段
    ''' </summary>
    ''' <param name="nCols"></param>
    ''' <remarks></remarks>
    Private Sub FillByRowRows(nCols As Integer, Optional ByRef b As Integer = 0)
        ' Like FillSimpleRows but for the byRow node: each child's rng attribute is the range, and
        ' its top attribute, split on the marker string, yields the name from up to nCols header
        ' levels via ConcatTopSegments.
        Dim otXMLNL_Fld As System.Xml.XmlElement = _configElement.SelectSingleNode("byRow")
        Dim nRowFds As Integer = otXMLNL_Fld.ChildNodes.Count
        Grid.RowCount = nRowFds + b

        Dim otXMLE_Fld As System.Xml.XmlElement
        Dim sCellAdrees, sFld As String
        For nRowIdx As Integer = 0 To nRowFds - 1
            otXMLE_Fld = otXMLNL_Fld.ChildNodes(nRowIdx)
            sCellAdrees = otXMLE_Fld.GetAttribute("rng")
            sFld = NameValidator.StripSpecialChars(Me.ConcatTopSegments(otXMLE_Fld.GetAttribute("top"), nCols, "##@+__+@##"), "")
            Dim nRow As Integer = CInt(nRowIdx + b)
            ' Headmark 1 is written for cross tables filled this way and when the current table's
            ' style is overShortTable_Columns; otherwise that cell is left as it was.
            If _tabStyle = ObtaTor.CESEnum_TabStyle.cross Then
                Grid.Text(nRow, GridColumn.Headmark) = 1
            End If
            If Not _currentRtTable Is Nothing AndAlso _currentRtTable.Style = CESEnum_TabStyle.overShortTable_Columns Then
                Grid.Text(nRow, GridColumn.Headmark) = 1
            End If
            Grid.Text(nRow, GridColumn.Rng) = sCellAdrees
            Grid.Text(nRow, GridColumn.Name) = sFld
            FillDomainForRow(nRow)
            FillFieldForRow(nRow, sFld)

        Next

    End Sub


    ''' <summary>
    ''' 针对方法3/5,按列填入字段
    ''' </summary>
    ''' <param name="nRows"></param>
    ''' <remarks></remarks>
    Private Sub FillByColRows(nRows As Integer, Optional ByRef b As Short = 0)
        ' Mirrors FillByRowRows for the byCol node, using nRows header levels and headmark 2.
        Dim otXMLNL_Fld As System.Xml.XmlElement = _configElement.SelectSingleNode("byCol")
        Dim nColFs As Integer = otXMLNL_Fld.ChildNodes.Count
        Grid.RowCount = nColFs + b

        Dim otXMLE_Fld As System.Xml.XmlElement

        Dim sAddress, sName As String
        For nRowIdx As Integer = 0 To nColFs - 1
            otXMLE_Fld = otXMLNL_Fld.ChildNodes(nRowIdx)
            sAddress = otXMLE_Fld.GetAttribute("rng")
            sName = NameValidator.StripSpecialChars(Me.ConcatTopSegments(otXMLE_Fld.GetAttribute("top"), nRows, "##@+__+@##"), "")

            ' nRow is one past the target row and each write uses nRow - 1, so with b = 3 the
            ' first child lands on row 3, right after the existing rows.
            Dim nRow As Integer = CInt(nRowIdx + 1 + b)
            If _tabStyle = ObtaTor.CESEnum_TabStyle.cross Then
                Grid.Text(nRow - 1, GridColumn.Headmark) = 2
            End If
            If Not _currentRtTable Is Nothing AndAlso _currentRtTable.Style = CESEnum_TabStyle.overShortTable_Columns Then
                Grid.Text(nRow - 1, GridColumn.Headmark) = 2
            End If
            Grid.Text(nRow - 1, GridColumn.Rng) = sAddress
            Grid.Text(nRow - 1, GridColumn.Name) = sName
            FillDomainForRow(nRow - 1)
            FillFieldForRow(nRow - 1, sName)
        Next
    End Sub

    ''' <summary>
    ''' 针对方法4/5，按十字方向加入新字段
    ''' </summary>
    ''' <param name="iRows"></param>
    ''' <param name="iCols"></param>
    ''' <remarks></remarks>
    Private Sub FillCrossRows(iRows As Integer, iCols As Integer, Optional ByRef b As Integer = 0)
        ' Builds rows from the r1, c1, r2, c2 bounds of the cross node rather than from child
        ' elements: up to iCols header columns left of c1 with headmark 1, then up to iRows header
        ' rows above r1 with headmark 2, then one row for the rng body with headmark 0. It does
        ' not call FillFieldForRow.
        Dim otXMLE_Fld As System.Xml.XmlElement = _configElement.SelectSingleNode("cross")
        Dim sAdr As String
        Dim nCol As Integer
        Dim nR1, nC1, nR2, nC2 As Integer
        With otXMLE_Fld
            nR1 = CInt(.GetAttribute("r1"))
            nC1 = CInt(.GetAttribute("c1"))
            nR2 = CInt(.GetAttribute("r2"))
            nC2 = CInt(.GetAttribute("c2"))
        End With

        Dim nRow, nMax As Integer
        ' ibk holds the last written row index; starting at b - 1 makes the first write land on
        ' row b.
        Dim ibk As Integer = b - 1
        Grid.RowCount = b + iRows + iCols + 1
        ' Clamps the count so columns never go left of column 1: with c1 = 3 and iCols = 5, nMax
        ' is 2.
        If nC1 - iCols > 0 Then
            nMax = iCols
        Else
            nMax = nC1 - 1
        End If
        ' This replaces the count set just above, keeping the b stored rows. Each header block then
        ' appends rows by raising RowCount, and ibk runs on after the stored rows.
        Grid.RowCount = b + nMax
        For nRow = 1 To nMax
            ' Walks the nMax columns just left of c1, outermost first, each row covering rows r1
            ' to r2 of that column; e.g. c1 = 10 and nMax = 2 give columns 8 and 9.
            nCol = nC1 - nMax + nRow - 1
            sAdr = CellAddressHelper.FormatRange(nR1, nCol, nR2, nCol)
            ibk = ibk + 1
            Grid.Text(ibk, GridColumn.Rng) = sAdr
            Grid.Text(ibk, GridColumn.Name) = DpiScaler.LocalizeText("R35738") & nRow
            Grid.Text(ibk, GridColumn.Headmark) = 1
            FillDomainForRow(ibk)
        Next
        ' Same clamp for rows above r1: r1 = 4 and iRows = 5 give nMax 3.
        If nR1 - iRows > 0 Then
            nMax = iRows
        Else
            nMax = nR1 - 1
        End If
        Grid.RowCount = Grid.RowCount + nMax
        Dim nColTmp As Integer = nC1
        For nCol = 1 To nMax
            ' Walks the nMax rows just above r1, top first, each covering columns c1 to c2 of that
            ' row.
            nRow = nR1 - nMax + nCol - 1
            sAdr = CellAddressHelper.FormatRange(nRow, nColTmp, nRow, nC2)
            ibk = ibk + 1
            Grid.Text(ibk, GridColumn.Rng) = sAdr
            Grid.Text(ibk, GridColumn.Name) = DpiScaler.LocalizeText("R35739") & nCol
            Grid.Text(ibk, GridColumn.Headmark) = 2
            FillDomainForRow(ibk)
        Next
        '记住数字顺序所在的Cells
        Grid.RowCount = Grid.RowCount + 1
        ibk = ibk + 1
        ' Trace with b = 0, r1 = 4, c1 = 3, iRows = 2, iCols = 1: row 0 is column 2, rows 1 and 2
        ' are sheet rows 2 and 3, and row 3 here is the body range.
        Grid.Text(ibk, GridColumn.Rng) = otXMLE_Fld.GetAttribute("rng")
        Grid.Text(ibk, GridColumn.Name) = DpiScaler.LocalizeText("R35740")
        Grid.Text(ibk, GridColumn.Headmark) = 0
        FillDomainForRow(ibk)


    End Sub

    ''' <summary>
    ''' 读取一个Cells的Top/left，下溯iNum行|列
    ''' </summary>
    ''' <param name="sRng">待解析区间地址串</param>
    ''' <param name="iNum">需下溯的级数</param>
    ''' <param name="sSprtd">分离符,默认值**,**</param>
    ''' <returns>返回String</returns>
    Private Function ConcatTopSegments(sRng As String, ByRef iNum As Integer, Optional ByRef sSprtd As String = ",") As String
        ' Splits sRng on sSprtd, keeps segments 0 through iNum - 1 (capped at the last segment)
        ' and joins them in reverse order. E.g. segments A, B, C with iNum 2 give "BA"; iNum of 0
        ' or less, or an empty sRng, gives an empty result.
        Dim asCell() As String, nCount As Integer, sRst, sRet As String
        If sRng = "" Then
            sRet = ""
        Else
            asCell = Split(sRng, sSprtd)
            nCount = UBound(asCell)
            If iNum - 1 < nCount Then
                nCount = iNum - 1
            End If
            sRst = ""
            For nRow As Integer = nCount To 0 Step -1
                sRst += asCell(nRow)
            Next
            sRet = sRst
        End If
        ConcatTopSegments = sRet
    End Function

    ''' <summary>
    ''' 根据行序号，读取一个Cells的地址，以及指定的非空单元格的值
    ''' </summary>
    ''' <param name="otXMLE_Fld"></param>
    ''' <param name="sAdr"></param>
    ''' <param name="sVal"></param>
    ''' <remarks></remarks>
    Private Sub ReadCellAttributes(ByRef otXMLE_Fld As System.Xml.XmlElement, _
                                ByRef sAdr As String, ByRef sVal As String)
        ' Returns through its ByRef arguments the address attribute and the attribute named by
        ' _directionName, or an empty value when no direction is set.
        sAdr = otXMLE_Fld.GetAttribute("address")
        If _directionName = "" Then
            sVal = ""
        Else
            sVal = otXMLE_Fld.GetAttribute(_directionName)
        End If
    End Sub
    ''' <summary>
    ''' 根据行序号，读取一个Cells的地址，以及指定的非空单元格的值
    ''' </summary>
    ''' <param name="iFldsSeq"></param>
    ''' <param name="iRtStrucSeq"></param>
    ''' <returns>返回Rt样式下的单元格地址</returns>
    ''' <remarks></remarks>
    Private Function GetNodeAttribute(iFldsSeq As Integer, ByRef iRtStrucSeq As Integer) As String
        ' iFldsSeq is 1-based over the children of _configElement; a zero iRtStrucSeq or no child
        ' at that position yields an empty result.
        If iRtStrucSeq = 0 Then
            Return ""
        End If
        ' Errors after this point are skipped; a child that is not an element fails the cast and
        ' leaves otXMLE_Cell as Nothing, so the function returns empty.
        On Error Resume Next
        Dim otXMLE_Cell As System.Xml.XmlElement
        otXMLE_Cell = _configElement.ChildNodes(iFldsSeq - 1)
        If otXMLE_Cell Is Nothing Then
            GetNodeAttribute = ""
            Exit Function
        End If

        Dim sSPBaseFldSet As String = MapAttributeName(iRtStrucSeq) '取基本字段集ID

        Dim sCellAdrees As String
        sCellAdrees = otXMLE_Cell.GetAttribute(sSPBaseFldSet)
        GetNodeAttribute = sCellAdrees
    End Function

    Private Function MapAttributeName(ByVal iRtStrucSeq As CellAttribute) As String
        Dim rtn As String = ""

        Return rtn
    End Function

    Private Sub LoadTablesForStyle(ByVal oDStyle As ObtaTor.CESEnum_TabStyle)
        ' Needs _rtId and _sheetId, so InterpretCells must have run; it refreshes _rtTables, which
        ' ReloadGrid later searches by name in map mode.
        Dim nRows, nNo As Integer, otType As New CESType_FilterRtTable
        With otType
            .RtId = _rtId
            .SheetId = _sheetId
        End With

        _tableRepo.Connect(SessionContext.ConnState, "", "")
        _rtTables = _tableRepo.GetAll(otType, True, False, False)
        If RtTabCombo.Items.Count > 0 Then RtTabCombo.Clear()
        '填写已建立的实体表
        nRows = _rtTables.Count
        For nNo = 0 To nRows - 1
            Dim otRtTable As ESRtTable = Me._rtTables.Item(nNo)
            ' Only tables of the given style are listed, and the add option stays usable only when
            ' at least one is.
            If otRtTable.Style = oDStyle Then
                RtTabCombo.AddItem(otRtTable.Name, "", True)
            End If
            otRtTable = Nothing
        Next
        AddOption.Enabled = RtTabCombo.Items.Count > 0
        MapOption.Enabled = True
    End Sub

    Private Sub RefreshEnabled(sender As Object, e As EventArgs) Handles Grid.SelectionChanged
        On Error GoTo LocErr

        ' Delete is enabled per selection from IsEmptyRow on the current row; ReloadGrid sets it
        ' from the row count instead.
        DeleteButton.Enabled = IsEmptyRow(Grid.CurrentRowIndex)
        UpdateMoveButtons()
        Exit Sub
LocErr:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    ''' <summary>
    ''' Reacts to a drop-down choice: nRow and nCol locate the cell and vv is the chosen value, used
    ''' as the key into _dbTable.Fields.
    ''' </summary>
    Private Sub HandleCellEdit(nRow As Integer, nCol As Integer, vv As Object, sEdtTxt As String) Handles Grid.SelectedIndexChanged
        On Error GoTo LocErr

        Select Case nCol
            Case GridColumn.MapFld
                If Me._dbTable IsNot Nothing Then
                    Dim otFld As Object = Me._dbTable.Fields.Item(vv)
                    Grid.Text(nRow, GridColumn.Name) = otFld.Name '字段名
                    Grid.Text(nRow, GridColumn.RealName) = otFld.RealName '字段真实名
                    Grid.Text(nRow, GridColumn.DataType) = otFld.DataType '字段类型
                    Grid.Text(nRow, GridColumn.InnerType) = otFld.InnerType  '字段实现类型
                    Grid.Text(nRow, GridColumn.BaseType) = otFld.BaseType
                    otFld = Nothing
                End If
                ' RefreshCellDomain runs after the copy and re-derives BaseType and InnerType from
                ' the DataType cell, so the field's own values are replaced by its domain's, or by
                ' 0 and empty when that domain name is unknown.
                RefreshCellDomain(nRow)
            Case GridColumn.DataType
                RefreshCellDomain(nRow)
        End Select
        Exit Sub
LocErr:
        ObtaTor.ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    Private Sub RefreshCellDomain(ByVal nRow As Integer)
        ' Reads the DataType cell's edited value; an empty one leaves BaseType and InnerType
        ' untouched.
        Dim sDomainName As String = Grid.EditedFormattedValue(nRow, GridColumn.DataType)

        If sDomainName = "" Then
            Exit Sub
        End If

        Dim otDomain As ESDataDomain = Me._dataDomains.Item(sDomainName)
        If otDomain Is Nothing Then
            Grid.Text(nRow, GridColumn.BaseType) = 0 '基本字段类型
            Grid.Text(nRow, GridColumn.InnerType) = ""
        Else
            Grid.Text(nRow, GridColumn.BaseType) = CInt(otDomain.BaseType) '基本字段类型
            Grid.Text(nRow, GridColumn.InnerType) = otDomain.InnerType '分组 这里分组是指具体数据类型组：如varchar2,number等
        End If
    End Sub

    Private Sub OnNewOptionClick(sender As Object, e As EventArgs) Handles NewOption.Click
        ApplyMode(0)
    End Sub

    Private Sub OnAddOptionClick(sender As Object, e As EventArgs) Handles AddOption.Click
        ApplyMode(1)
    End Sub

    Private Sub OnMapOptionClick(sender As Object, e As EventArgs) Handles MapOption.Click
        ApplyMode(2)
    End Sub

    ''' <summary>
    ''' Indexes 0, 1 and 2 are the new, add and map options; each enables only its own input
    ''' control, and only map mode shows the mapped-field column.
    ''' </summary>
    Private Sub ApplyMode(ByVal nIdx As Integer)
        TableNameBox.Enabled = nIdx = 0
        RtTabCombo.Enabled = nIdx = 1
        SelTableButton.Enabled = nIdx = 2

        SetColumnsForMode(nIdx = 2)
    End Sub

    ''' <summary>
    ''' 通过判断是否创建实体表，来设置网格允许录入实体表字段
    ''' </summary>
    ''' <param name="bNewTable"></param>
    ''' <remarks></remarks>
    Private Sub SetColumnsForMode(ByVal bNewTable As Boolean)
        ' Returns early when BuildColumns has not yet created any column.
        If Grid.Columns.Count = 0 Then Exit Sub
        '根据调用需要来调整是否必须输入实体表名称
        If bNewTable Then
            ' In map mode the mapped-field column is shown and name and data type become
            ' read-only, since HandleCellEdit fills them from the chosen database field.
            Grid.Columns(Grid.ColumnIndex(GridColumn.MapFld)).Width = 120
            Grid.Columns(Grid.ColumnIndex(GridColumn.MapFld)).Visible = True

            Grid.Columns(Grid.ColumnIndex(GridColumn.Name)).ReadOnly = True
            Grid.Columns(Grid.ColumnIndex(GridColumn.DataType)).ReadOnly = True
        Else
            Grid.Columns(Grid.ColumnIndex(GridColumn.MapFld)).Width = 0
            Grid.Columns(Grid.ColumnIndex(GridColumn.MapFld)).Visible = False

            Grid.Columns(Grid.ColumnIndex(GridColumn.Name)).ReadOnly = False
            Grid.Columns(Grid.ColumnIndex(GridColumn.DataType)).ReadOnly = False
        End If
    End Sub
    ''' <summary>
    ''' Applies the same settings as ApplyMode from the checked states; CheckedChanged fires for the
    ''' radio turning off as well as the one turning on.
    ''' </summary>
    Private Sub OnRadioChanged(sender As Object, e As EventArgs) Handles AddOption.CheckedChanged, MapOption.CheckedChanged, NewOption.CheckedChanged
        TableNameBox.Enabled = NewOption.Checked
        RtTabCombo.Enabled = AddOption.Checked
        SelTableButton.Enabled = MapOption.Checked

        SetColumnsForMode(MapOption.Checked)
    End Sub

    ''' <summary>
    ''' 建立行
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReloadGrid()
        ' Rebuilds columns, then shows an existing table's fields as read-only rows followed by
        ' new rows from ShowNewFields. bExistSameRt True means no existing fields are loaded: for
        ' the new option, and in map mode when no table matches the name.
        BuildColumns(MapOption.Checked)
        Dim bExistSameRt As Boolean
        Dim si As Integer = 0
        If NewOption.Checked Then
            bExistSameRt = True
        ElseIf AddOption.Checked Then
            bExistSameRt = False
        ElseIf MapOption.Checked Then
            _currentRtTable = Nothing
            bExistSameRt = True
            LoadDbFields()
            Dim sTabName As String = MapTabTextBox.Text
            ' _rtTables must already hold this sheet's tables from LoadTablesForStyle; when the
            ' lookup yields a table, its fields are loaded as existing rows.
            Me._currentRtTable = Me._rtTables.Item(sTabName)
            bExistSameRt = (Me._currentRtTable Is Nothing)
            si = 0
        End If

        _minRowCount = 0
        If Not bExistSameRt Then
            If Not Me._currentRtTable Is Nothing Then
                ' si and _minRowCount record how many rows belong to the existing table;
                ' ShowNewFields writes after them and NextButton is compared against _minRowCount.
                si = Me._currentRtTable.Fields.Count
                _minRowCount = si
                Grid.RowCount = si
                Dim otFld As ESRtField
                For idx As Integer = 0 To si - 1

                    otFld = Me._currentRtTable.Fields.Item(idx)
                    With otFld
                        Grid.Text(idx, GridColumn.Rng) = .DataRng
                        Grid.Text(idx, GridColumn.Name) = .Name
                        Grid.Text(idx, GridColumn.MapFld) = .Name
                        Grid.Text(idx, GridColumn.DataType) = .DataType

                        Grid.Text(idx, GridColumn.NotNull) = .NotNull
                        ' A standard is shown only when the field has exactly one.
                        If .FldStdList.Count = 1 Then
                            Grid.Text(idx, GridColumn.Std) = .FldStdList.Item(0).StdId
                        End If
                        Grid.Text(idx, GridColumn.RtfId) = .Id
                        Grid.Text(idx, GridColumn.Headmark) = .HeadMark
                        Grid.Text(idx, GridColumn.InnerType) = .InnerType
                        Grid.Text(idx, GridColumn.BaseType) = CInt(.BaseType)
                    End With
                    otFld = Nothing
                    ' Existing rows are read-only, which also keeps them out of the check pass
                    ' below.
                    Grid.Rows(idx).ReadOnly = True
                Next
            End If
        End If

        ' The data-type panel is hidden in map mode, where types come from database fields.
        DataTypePanel.Visible = Not MapOption.Checked
        ShowNewFields(si)

        Dim iMax As Integer = Grid.RowCount - 1
        For idx As Integer = 0 To iMax
            '没有设为只读的行
            If Not Grid.Rows(idx).ReadOnly Then
                ' Every editable row starts checked, and SetDataTypeButton is enabled when at
                ' least one exists; it is not disabled here otherwise.
                Grid.Checked(idx) = True
                SetDataTypeButton.Enabled = True
            End If
        Next

        ' Next and Delete are enabled only when new rows exist beyond the existing fields: 4
        ' existing fields with 6 rows enable them, 4 with 4 do not.
        NextButton.Enabled = Grid.RowCount > _minRowCount
        DeleteButton.Enabled = NextButton.Enabled
    End Sub

End Class
End Namespace
