' Wraps a paged detail grid (DetailGrid), a statistic grid (StatisticGrid) kept column-aligned
' with it, a pager (pgDetail) and a search box, and re-raises their events as its own. ShowData
' loads a DataTable and swaps link cells for temporary numbers while keeping the real values in
' linkValues. It rebuilds StatisticGrid column for column and records which columns hold pictures,
' links, files, URLs and related documents. The popup and cell-enter handlers later use those
' lists to fetch or open content. Page, sort and filter changes leave as events with page index,
' size and sort. The isShowingData flag silences page and row events while ShowData runs.
Option Compare Text

Imports ControlLibrary
Imports ControlLibrary.OcxFunc
Imports ObtaTor.PubFunc

Namespace ObtaTor
Public Class Uo_PageData
    Inherits Uo_BaseControl

    ''' <summary>
    ''' Raised both when pgDetail changes page outside ShowData and when a column header is clicked,
    ''' so a listener gets one request carrying page index, page size, sort field and sort order.
    ''' </summary>
    Public Event PageIndexChangedWithOrderBy(ByVal pageIndex As Integer, ByVal pageSize As Integer, ByVal sortName As String, ByVal sortMode As SortOrder)

    '选择索引发生改变
    Public Event RowIndexSelectChanged(ByVal rowIndex As Integer)

#Region "设置列的宽度后触发"
    ''' <summary>
    ''' Re-raised from DetailGrid.ColumnWidthChanged before the statistic grid's matching column is
    ''' resized.
    ''' </summary>
    Public Event ColWidthChanged(ByVal columnIndex As Integer, ByVal Name As String, ByVal headerText As String, ByVal width As Integer)

    Public Event StatisticChanged(ByVal checked As Boolean)
    Public Event PreviewChanged(ByVal checked As Boolean)
    Public Event MultiChanged(ByVal checked As Boolean)
#End Region

#Region "CellContentClick事件"
    Public Event CellContentClick()
#End Region

#Region "GrdDoubleClick事件"
    Public Event GrdDoubleClick()
#End Region

#Region "CellEnter事件"
    ''' <summary>
    ''' Raised on entering a DetailGrid cell with the picture or link value found for it, and also
    ''' when an entry not opened in the shell is picked from the multi-file list shown by the popup
    ''' handler.
    ''' </summary>
    Public Event CellEnter(ByVal r As Integer, ByVal c As Integer, ByVal v As String, ByVal style As CESEnum_PicOrLink)
#End Region

    ''' <summary>
    ''' Carries a row index taken from the _rn column when that column exists, and the whole
    ''' fieldLinkColumns string as linkInfo.
    ''' </summary>
    Public Event OpenLinkCase(ByVal r As Integer, ByVal c As Integer, ByVal linkInfo As String)
    Public Event PageFilterClick(ByVal checked As Boolean, ByVal pageIndex As Integer, ByVal pageSize As Integer, ByVal sortName As String, ByVal sortMode As SortOrder)
    ''' <summary>
    ''' Raised at the end of each popup that neither opens a non-empty URL nor fails, with the real
    ''' column number.
    ''' </summary>
    Public Event PageDataPopup(ByVal r As Integer, ByVal c As Integer)
    Public Event SearchBoxControlUpDownClick(ByVal previousOfFirst As Boolean, ByVal nextOfLast As Boolean)
    Public Event ClearSearch()

    ''' <summary>
    ''' True only while ShowData rebuilds the grid; the page-change and row-enter handlers return
    ''' early while it is set, so binding data raises neither PageIndexChangedWithOrderBy nor
    ''' RowIndexSelectChanged.
    ''' </summary>
    Private isShowingData As Boolean
    ''' <summary>
    ''' Starts True in the constructor and is set False by every ShowData that reaches its end;
    ''' nothing here reads it except the RefreshData property.
    ''' </summary>
    Private refreshDataValue As Boolean

#Region "分页相关"
    ''' <summary>
    ''' The pop-button editor placed over the text box during a cell edit; its Popup handler is
    ''' attached in EditingControlShowing and detached in CellEndEdit, so each edit session has one
    ''' subscription.
    ''' </summary>
    Private popEditControl As DataGridViewPopButtonEditingControl
    ''' <summary>
    ''' picColumns, linkColumns, multiFileColumns and urlColumns are comma-separated 1-based column
    ''' numbers, compared with DetailGrid.RealColumnIndex by the popup and cell-enter handlers.
    ''' </summary>
    Private picColumns As String
    Private linkColumns As String
    Private multiFileColumns As String
    Private urlColumns As String
    ''' <summary>
    ''' Temporary link numbers indexed by (table row, position in linkColumns); ShowData writes
    ''' linkNos(i, j) into the cell in place of its real value.
    ''' </summary>
    Private linkNumbers As String(,)
    Private headerMenu As ContextMenuStrip
    Private statisticPosValue As CESEnum_StatisticPos
    Private statisticTypeValue As CESEnum_StatisticType
    ''' <summary>
    ''' Read as at least two '|'-separated parts wherever it is non-empty; the second part is the
    ''' comma list of related-document columns.
    ''' </summary>
    Private fieldLinkColumns As String
    Private rcIdColumnIndex As Integer
    Private rnColumnIndex As Integer
    ''' <summary>
    ''' Display indexes of the _state1, _read and _reldoc columns, or -1 when absent; recomputed by
    ''' ShowData and pgDetail_MultiChanged, and used by grdDetail_Paint to draw row-header marks.
    ''' </summary>
    Private stateColumnIndex As Integer = -1
    Private readColumnIndex As Integer = -1
    ''' <summary>
    ''' Maps "rowGuid,columnNumber" to the real link value that ShowData replaced with a temporary
    ''' number; emptied at the start of every ShowData.
    ''' </summary>
    Private linkValues As New Dictionary(Of String, String)
    Private mouseEnterShowPicture As Boolean = False
    Private showThumbInGrid As Boolean = False
    Private dataFormats As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' When True, a click on any cell toggles that row's check mark before CellContentClick is
    ''' raised.
    ''' </summary>
    Private clickCellToCheck As Boolean = True
    Private relDocColumnIndex As Integer = -1
#End Region

    ''' <summary>
    ''' The search box starts hidden but is bound to DetailGrid at once, so ShowSearchBox only has
    ''' to make it visible.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.refreshDataValue = True
        Me.SearchBox.Visible = False
        Me.SearchBox.Grid = Me.DetailGrid
    End Sub

    Public Property RefreshData As Boolean
        Set(value As Boolean)
            Me.refreshDataValue = value
        End Set
        Get
            Return Me.refreshDataValue
        End Get
    End Property

    Public Property CurrentPageIndex As Integer
        Get
            Return Me.pgDetail.CurrentPageIndex
        End Get
        Set(value As Integer)
            Me.pgDetail.CurrentPageIndex = value
        End Set
    End Property

    Public ReadOnly Property PageCount As Integer
        Get
            Return Me.pgDetail.PageCount
        End Get
    End Property

    Public ReadOnly Property PageSize As Integer
        Get
            Return Me.pgDetail.PageSize
        End Get
    End Property

    Public Sub SetPageInfo(ByVal byPage As Boolean, ByVal pageSize As Integer)
        pgDetail.SetPageInfo(byPage, pageSize)
    End Sub

    ''' <summary>
    ''' ShowMultiSelect, ShowStatisticSelect and ShowPreviewSelect map to pgDetail's selector flags;
    ''' the matching MultiChecked, StatisticChecked and PreviewChecked properties map to their
    ''' values.
    ''' </summary>
    Public Property ShowMultiSelect As Boolean
        Get
            Return Me.pgDetail.MultiSelect
        End Get
        Set(value As Boolean)
            Me.pgDetail.MultiSelect = value
        End Set
    End Property
    Public Property MultiSelectEnabled As Boolean
        Get
            Return Me.pgDetail.MultiEnabled
        End Get
        Set(value As Boolean)
            Me.pgDetail.MultiEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Setting also switches DetailGrid's multi-select column directly, besides the pager's value.
    ''' </summary>
    Public Property MultiChecked As Boolean
        Get
            Return Me.pgDetail.MultiValue
        End Get
        Set(value As Boolean)
            Me.pgDetail.MultiValue = value
            Me.DetailGrid.ChkMultiSelect = value
        End Set
    End Property

    Public Property ShowStatisticSelect As Boolean
        Get
            Return Me.pgDetail.StatisticSelect
        End Get
        Set(value As Boolean)
            Me.pgDetail.StatisticSelect = value
        End Set
    End Property

    Public Property StatisticChecked As Boolean
        Get
            Return Me.pgDetail.StatisticValue
        End Get
        Set(value As Boolean)
            Me.pgDetail.StatisticValue = value
        End Set
    End Property

    Public Property ShowPreviewSelect As Boolean
        Get
            Return Me.pgDetail.PreviewSelect
        End Get
        Set(value As Boolean)
            Me.pgDetail.PreviewSelect = value
        End Set
    End Property

    Public Property PreviewChecked As Boolean
        Get
            Return Me.pgDetail.PreviewChecked
        End Get
        Set(value As Boolean)
            Me.pgDetail.PreviewChecked = value
        End Set
    End Property

    Public Property ShowTitle As Boolean
        Get
            Return Me.pgDetail.ShowTitle
        End Get
        Set(value As Boolean)
            Me.pgDetail.ShowTitle = value
        End Set
    End Property

    ''' <summary>
    ''' 单击单元格时切换选中状态
    ''' </summary>
    Public Property ClickCellToChecked As Boolean
        Set(value As Boolean)
            Me.clickCellToCheck = value
        End Set
        Get
            Return Me.clickCellToCheck
        End Get
    End Property

    ''' <summary>
    ''' The getter reports True when pgDetail sits at Y = 0 in its parent; the setter docks
    ''' PagePanel at top or bottom with DetailGrid filling the rest, clearing both anchors first so
    ''' Dock alone places them.
    ''' </summary>
    Public Property PageOnTop As Boolean
        Get
            If Me.pgDetail.Location.Y = 0 Then
                Return True
            End If
            Return False
        End Get
        Set(value As Boolean)
            Me.PagePanel.Anchor = AnchorStyles.None
            Me.DetailGrid.Anchor = AnchorStyles.None
            If value Then
                Me.PagePanel.Dock = DockStyle.Top
                Me.DetailGrid.Dock = DockStyle.Fill
            Else
                Me.PagePanel.Dock = DockStyle.Bottom
                Me.DetailGrid.Dock = DockStyle.Fill
            End If
        End Set
    End Property

    ''' <summary>
    ''' Runs when the pager's multi-select box changes: both grids follow the new state, and the
    ''' statistic grid's checkbox column gets a plain header cell. The marker column indexes are
    ''' read again because adding or removing the check column shifts display indexes.
    ''' </summary>
    Private Sub pgDetail_MultiChanged(ByVal b As Boolean) Handles pgDetail.MultiChanged
        Me.DetailGrid.ChkMultiSelect = b
        Me.StatisticGrid.ChkMultiSelect = b
        '多选列checkbox不排序
        If TypeOf Me.StatisticGrid.Columns(0) Is DataGridViewCheckBoxColumn Then
            CType(Me.StatisticGrid.Columns(0), DataGridViewCheckBoxColumn).HeaderCell = New DataGridViewColumnHeaderCell
        End If
        stateColumnIndex = -1
        If Me.DetailGrid.Columns.Contains("_state1") Then
            stateColumnIndex = Me.DetailGrid.Columns("_state1").DisplayIndex
        End If
        readColumnIndex = -1
        If Me.DetailGrid.Columns.Contains("_read") Then
            readColumnIndex = Me.DetailGrid.Columns("_read").DisplayIndex
        End If
        relDocColumnIndex = -1
        If Me.DetailGrid.Columns.Contains("_reldoc") Then
            relDocColumnIndex = Me.DetailGrid.Columns("_reldoc").DisplayIndex
        End If
        ' Turning multi-select on freezes column 0 unless some column is already frozen.
        If b Then
            FrozenSelCol()
        End If

        RaiseEvent MultiChanged(b)
    End Sub

    ''' <summary>
    ''' Freezes the first column only when no column is frozen yet, so an existing lock is kept; it
    ''' expects at least one column, since Columns(0) is read otherwise.
    ''' </summary>
    Public Sub FrozenSelCol()
        Dim bFound As Boolean = False
        For i As Integer = 0 To Me.DetailGrid.ColumnCount - 1
            If Me.DetailGrid.Columns(i).Frozen Then
                bFound = True
                Exit For
            End If
        Next
        If Not bFound Then
            Me.DetailGrid.Columns(0).Frozen = True
        End If
    End Sub

    ''' <summary>
    ''' When the statistic grid is switched on it takes DetailGrid's current horizontal offset, so
    ''' column i lines up in both grids.
    ''' </summary>
    Private Sub pgDetail_StatisticChanged(ByVal b As Boolean) Handles pgDetail.StatisticChanged
        RaiseEvent StatisticChanged(b)
        If b Then
            Me.StatisticGrid.HorizontalScrollingOffset = Me.DetailGrid.HorizontalScrollingOffset
        End If
    End Sub

    Private Sub pgDetail_previewChanged(ByVal b As Boolean) Handles pgDetail.PreviewChanged
        RaiseEvent PreviewChanged(b)
    End Sub

    ''' <summary>
    ''' Page changes raised by pgDetail while ShowData runs are dropped; the others are forwarded
    ''' with DetailGrid's current sort field and order.
    ''' </summary>
    Private Sub pgDetail_PageIndexChanged(ByVal pageIndex As Integer, ByVal pageSize As Integer) Handles pgDetail.PageIndexChanged
        If isShowingData Then Exit Sub
        RaiseEvent PageIndexChangedWithOrderBy(pageIndex, pageSize, Me.dataGrid.SortName, Me.dataGrid.SortMode)
    End Sub

    ''' <summary>
    ''' Exposes DetailGrid itself, so callers can change the grid directly.
    ''' </summary>
    Public ReadOnly Property dataGrid As ControlLibrary.MyGrid
        Get
            Return DetailGrid
        End Get
    End Property

    ''' <summary>
    ''' The menu shown on a right-click of a column header; while it is Nothing, right-clicks do
    ''' nothing.
    ''' </summary>
    Public WriteOnly Property PopGridHeader As ContextMenuStrip
        Set(value As ContextMenuStrip)
            Me.headerMenu = value
        End Set
    End Property

    ''' <summary>
    ''' StatisticPos and StatisticType are only stored for callers; nothing else in this class reads
    ''' them.
    ''' </summary>
    Public Property StatisticPos As CESEnum_StatisticPos
        Get
            Return Me.statisticPosValue
        End Get
        Set(value As CESEnum_StatisticPos)
            Me.statisticPosValue = value
        End Set
    End Property

    Public Property StatisticType As CESEnum_StatisticType
        Get
            Return Me.statisticTypeValue
        End Get
        Set(value As CESEnum_StatisticType)
            Me.statisticTypeValue = value
        End Set
    End Property

    Public Property pgFilterChecked As Boolean
        Get
            Return Me.pgDetail.FilterChecked
        End Get
        Set(value As Boolean)
            Me.pgDetail.FilterChecked = value
        End Set
    End Property

    Public WriteOnly Property pgFilterShow As Boolean
        Set(value As Boolean)
            Me.pgDetail.ShowFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Clears the columns, loads v into DetailGrid, mirrors its columns into StatisticGrid, records
    ''' the special-column lists and updates the pager. With v Nothing the grid is left empty but
    ''' the lists, flags and pager are still updated. When linkCols is set, v itself is changed: it
    ''' gains a __clientsysrowid__ column and its link cells are overwritten.
    ''' </summary>
    Public Sub ShowData(ByVal v As DataTable,
                        Optional ByVal hiddenCols As String = "",
                        Optional ByVal sortName As String = "",
                        Optional ByVal sortMode As SortOrder = SortOrder.None,
                        Optional ByVal tabName As String = "",
                        Optional ByVal pageSize As Integer = 0,
                        Optional ByVal recordNum As Integer = 0,
                        Optional ByVal pageIndex As Integer = 1,
                        Optional ByVal picCols As String = "",
                        Optional ByVal linkCols As String = "",
                        Optional ByVal linkNos As String(,) = Nothing,
                        Optional ByVal fldLinkCols As String = "",
                        Optional ByVal dataFormat As Dictionary(Of String, String) = Nothing,
                        Optional ByVal rcIdColIdx As Integer = 0,
                        Optional ByVal rnColIdx As Integer = 0,
                        Optional ByVal multiFileCols As String = "",
                        Optional ByVal urlCols As String = "",
                        Optional ByVal canSort As Boolean = True,
                        Optional ByVal thumbShowInGrid As Boolean = False,
                        Optional ByVal mouseEnterShowPic As Boolean = False)

        Me.DetailGrid.ClearCols()

        '跳转到第一页的时候再刷新
        Me.isShowingData = True

        Me.DetailGrid.RowHeadersWidth = 40
        Me.StatisticGrid.RowHeadersWidth = 40
        ' Emptied before the table is scanned so keys from a previous load cannot match new rows.
        linkValues.Clear()

        ' Keys use a fresh GUID per row rather than the row index; the handlers read it back from
        ' the clicked grid row's __clientsysrowid__ cell. linkCols numbers are 1-based, hence the
        ' "- 1" when indexing the row.
        If Not String.IsNullOrEmpty(linkCols) AndAlso v IsNot Nothing Then
            Dim dc As New DataColumn()
            dc.ColumnName = "__clientsysrowid__"
            dc.DataType = Type.GetType("System.String")
            dc.AllowDBNull = True
            v.Columns.Add(dc)

            Dim sLinkCols As String() = linkCols.Split(","c)
            Dim sLinkCol As String = ""

            For i As Integer = 0 To v.Rows.Count - 1 Step 1
                v.Rows(i)("__clientsysrowid__") = Guid.NewGuid.ToString
                For j As Integer = 0 To sLinkCols.Length - 1 Step 1
                    ' Example: linkCols "3,5" with row 0 holding "A-1" at index 2 turns the cell
                    ' into linkNos(0, 0) and stores linkValues("<guid>,3") = "A-1". A DBNull or
                    ' empty cell keeps its value and gets no entry, so linkNos needs a row per
                    ' table row and a column per listed number.
                    If IsDBNull(v.Rows(i)(CInt(sLinkCols(j)) - 1)) Then
                        sLinkCol = ""
                    Else
                        sLinkCol = CStr(v.Rows(i)(CInt(sLinkCols(j)) - 1))
                    End If
                    If String.IsNullOrEmpty(sLinkCol) Then
                        Continue For
                    End If
                    v.Rows(i)(CInt(sLinkCols(j)) - 1) = linkNos(i, j)       '显示临时关联号而不是真正的关联号
                    ' A number listed twice keeps only the first stored value, though the cell is
                    ' overwritten again with linkNos for the later position.
                    If Not linkValues.ContainsKey(v.Rows(i)("__clientsysrowid__") & "," & sLinkCols(j)) Then
                        linkValues.Add(v.Rows(i)("__clientsysrowid__") & "," & sLinkCols(j), sLinkCol)
                    End If
                Next
            Next
        End If

        If Not v Is Nothing Then
            '先显示第一页的内容
            Me.DetailGrid.SetDataSource(v, hiddenCols, sortName, sortMode, dataFormat, canSort)

            Me.DetailGrid.Font = New Font("Microsoft YaHei", 12, FontStyle.Regular, GraphicsUnit.Pixel, 134)

            Me.StatisticGrid.ClearCols() : Me.StatisticGrid.Columns.Clear()
            ' The statistic grid is rebuilt column for column so that its indexes match
            ' DetailGrid's. A checkbox column becomes a plain column of the same width. Headers
            ' are cleared because they are used to display the totals. ClearCols keeps a multi-select
            ' check column, so the grid is emptied for the plain copy of DetailGrid's; each copy gets
            ' a header cell of its own (Mono's Clone shares it with the detail column).
            For Each col As DataGridViewColumn In Me.DetailGrid.Columns
                Dim statisticCol As DataGridViewColumn
                If TypeOf col Is DataGridViewCheckBoxColumn Then
                    statisticCol = New DataGridViewTextBoxColumn
                    statisticCol.Width = col.Width
                Else
                    statisticCol = col.Clone : statisticCol.HeaderCell = New DataGridViewColumnHeaderCell
                End If
                ' Statistic columns are neither sortable nor resizable; their widths follow
                ' DetailGrid through the width-changed and scroll handlers.
                statisticCol.SortMode = DataGridViewColumnSortMode.NotSortable
                statisticCol.Resizable = DataGridViewTriState.False
                statisticCol.HeaderText = ""
                Me.StatisticGrid.Columns.Add(statisticCol)
            Next
        End If

        ' Looked up after SetDataSource, when the bound columns exist again after ClearCols.
        stateColumnIndex = -1
        If Me.DetailGrid.Columns.Contains("_state1") Then
            stateColumnIndex = Me.DetailGrid.Columns("_state1").DisplayIndex
        End If
        readColumnIndex = -1
        If Me.DetailGrid.Columns.Contains("_read") Then
            readColumnIndex = Me.DetailGrid.Columns("_read").DisplayIndex
        End If
        relDocColumnIndex = -1
        If Me.DetailGrid.Columns.Contains("_reldoc") Then
            relDocColumnIndex = Me.DetailGrid.Columns("_reldoc").DisplayIndex
        End If

        picColumns = picCols
        linkColumns = linkCols
        multiFileColumns = multiFileCols
        linkNumbers = linkNos
        fieldLinkColumns = fldLinkCols
        rcIdColumnIndex = rcIdColIdx
        rnColumnIndex = rnColIdx
        urlColumns = urlCols
        ' rs gathers the column numbers of pictures, links, multi-file columns, URLs and the
        ' second part of fieldLinkColumns. These columns are made editable because
        ' EditingControlShowing skips read-only cells and would never place the pop-button editor
        ' on them.
        Dim rs = picColumns
        PubFunc.AppItemToList(linkColumns, rs, ",", False)
        PubFunc.AppItemToList(multiFileColumns, rs, ",", False)
        PubFunc.AppItemToList(urlColumns, rs, ",", False)
        If fieldLinkColumns <> "" Then
            PubFunc.AppItemToList(fieldLinkColumns.Split("|"c)(1), rs, ",", False)
        End If
        If rs <> "" Then
            Dim sArr As String() = Split(rs, ",")
            For i As Integer = 0 To sArr.Length - 1 Step 1
                ' DetailGrid.ColumnIndex maps each listed number to the grid column whose ReadOnly
                ' is cleared.
                DetailGrid.Columns(DetailGrid.ColumnIndex(CInt(sArr(i)))).ReadOnly = False
            Next
        End If

        ' Both flags are reset before ShowPageInfo, so the pager update and the final
        ' RowIndexSelectChanged(0) are no longer suppressed.
        Me.RefreshData = False
        Me.isShowingData = False

        ' An empty tabName hides the pager title; any other value shows it.
        If tabName = "" Then
            Me.ShowTitle = False
        Else
            Me.ShowTitle = True
        End If
        Me.ShowPageInfo(tabName, pageSize, recordNum, pageIndex)

        ' Raised on every load, including one with an empty table.
        RaiseEvent RowIndexSelectChanged(0)
    End Sub

    ''' <summary>
    ''' AutoSort is on only while pgDetail reports at most one page: 0 or 1 pages give True, 3 pages
    ''' give False; header clicks still raise PageIndexChangedWithOrderBy either way.
    ''' </summary>
    Public Sub ShowPageInfo(ByVal tabName As String, ByVal pageSize As Integer, ByVal recordNum As Integer, ByVal pageIndex As Integer)
        Me.pgDetail.ShowPageInfo(tabName, pageSize, recordNum, pageIndex)
        Me.DetailGrid.AutoSort = (Me.pgDetail.PageCount <= 1)
    End Sub

    Public Sub ClearSort()
        Me.DetailGrid.ClearSort()
    End Sub

    Public Sub ClearCols()
        Me.DetailGrid.ClearCols()
    End Sub

    Public ReadOnly Property SortName As String
        Get
            Return DetailGrid.SortName
        End Get
    End Property

    Public ReadOnly Property SortMode As SortOrder
        Get
            Return DetailGrid.SortMode
        End Get
    End Property

    Private Sub grdDetail_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DetailGrid.CellDoubleClick
        RaiseEvent GrdDoubleClick()
    End Sub

    ''' <summary>
    ''' Detaches the Popup handler added in EditingControlShowing and drops the editor reference, so
    ''' the next edit starts with a single subscription; errors go to ErrorControl.EchoError.
    ''' </summary>
    Private Sub grdDetail_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DetailGrid.CellEndEdit
        Try

            If Not Me.popEditControl Is Nothing Then
                RemoveHandler Me.popEditControl.Popup, AddressOf grdDetail_popup
                Me.popEditControl = Nothing
            End If

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Sub grdDetail_ColumnWidthChanged(ByVal index As Integer, ByVal Name As String, ByVal headertext As String, ByVal width As Integer) Handles DetailGrid.ColumnWidthChanged
        'grdDetail_ColumnWidthChanged是在页面没有加载完成之前就执行,此时grdstatistic还没有加载出来,所以访问grdstatistec会报错
        RaiseEvent ColWidthChanged(index, Name, headertext, width)

        ' Widths are copied only when both grids have the same column count, which after
        ' ShowData's rebuild means the same columns in the same order; the statistic column is
        ' found by the detail column's Name.
        If DetailGrid.ColumnCount = StatisticGrid.ColumnCount Then
            StatisticGrid.Columns(Name).Width = width
            StatisticGrid.HorizontalScrollingOffset = DetailGrid.HorizontalScrollingOffset
        End If
    End Sub

    ''' <summary>
    ''' Keeps both row headers equally wide so the data columns start at the same x in both grids.
    ''' </summary>
    Private Sub grdDetail_RowHeadersWidthChanged(ByVal width As Integer) Handles DetailGrid.RowHeadersWidthChanged
        StatisticGrid.RowHeadersWidth = width
    End Sub

    Private Sub grdDetail_GridScroll(ByVal e As ScrollEventArgs) Handles DetailGrid.GridScroll

        '滚动的时候防止出现:明细表的滚动条遮住部分内容
        If e.ScrollOrientation = ScrollOrientation.HorizontalScroll Then
            Me.StatisticGrid.HorizontalScrollingOffset = Me.DetailGrid.HorizontalScrollingOffset
        End If

        '防止出现统计列宽度小于明细列宽度,宽度变化后统计行会隐藏列头
        If Me.StatisticGrid.Visible Then
            '遍历列(统计列)
            For i As Integer = 0 To Me.StatisticGrid.Columns.Count - 1 Step 1
                '防止在选择列的时候出现列头不一样行数不一样,导致出现异常，统计的时候不会出现列头为空的情况
                If Me.StatisticGrid.Columns(i).HeaderText <> "" Then
                    Dim width As Integer

                    ' The wider of the header's preferred width and the detail width wins in both
                    ' grids: preferred 120 with detail 80 widens the detail column to 120;
                    ' preferred 60 with detail 80 widens the statistic column to 80. Index i
                    ' addresses both grids, relying on ShowData's column-for-column copy.
                    width = Me.StatisticGrid.Columns(i).GetPreferredWidth(DataGridViewAutoSizeColumnMode.ColumnHeader, True)

                    If width < Me.DetailGrid.Columns(i).Width Then
                        Me.StatisticGrid.Columns(i).Width = Me.DetailGrid.Columns(i).Width
                    ElseIf width > Me.DetailGrid.Columns(i).Width Then
                        Me.DetailGrid.Columns(i).Width = width
                    End If

                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' A width of 0, the default, leaves both grids unchanged; otherwise the named column gets the
    ''' width in both.
    ''' </summary>
    Public Sub SetColumnwidth(ByVal columnName As String, Optional ByVal width As Integer = 0)
        If width = 0 Then
            Exit Sub
        End If
        DetailGrid.SetColumnWidth(columnName, width)
        StatisticGrid.SetColumnWidth(columnName, width)
    End Sub

    '列头排序
    Private Sub grdDetail_headerClicked(ByVal sFldName As String, ByVal sort As SortOrder) Handles DetailGrid.headerClicked
        ' Requests the current page again with the clicked field and order; no sorting is applied
        ' to the grid here.
        RaiseEvent PageIndexChangedWithOrderBy(Me.pgDetail.CurrentPageIndex, Me.pgDetail.PageSize, sFldName, sort)
    End Sub

    Private Sub grdDetail_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DetailGrid.RowEnter
        If isShowingData Then Exit Sub

        RaiseEvent RowIndexSelectChanged(e.RowIndex)
    End Sub

    ''' <summary>
    ''' Totals (statisticType 0), averages (1) or both (-1) visible Decimal and Int32 columns over
    ''' the checked rows. Each result is appended to sRet, which is not cleared first, and with
    ''' showInGrd it also becomes a StatisticGrid header. Returns False with no rows or columns or
    ''' after an exception, which shows a message box; otherwise True.
    ''' </summary>
    Public Function Statistic(ByVal statisticType As Integer, ByRef sRet As String, Optional ByVal showInGrd As Boolean = False) As Boolean
        Dim bRet As Boolean
        Try
            Dim bFound As Boolean = False
            Dim lngColCnt As Integer = 0
            Dim lngI As Integer
            Dim lngJ As Integer
            ' Both arrays start with one slot and grow by one per match, so UBound equals the
            ' match count and the loops below run to UBound - 1.
            Dim arrCol(0) As Integer
            Dim arrRow(0) As Integer
            Dim dblSum As Double
            Dim dblRet As Double
            Dim bFirstNum As Boolean = True
            Dim iDigitNum As Integer
            Dim iTmp As Integer
            Dim dicFormat As New Dictionary(Of Integer, String)
            Dim sNumFormat As String = ""

            If Me.DetailGrid.RowCount = 0 Then
                Exit Function
            End If

            If Me.DetailGrid.ColumnCount = 0 Then
                Exit Function
            End If

            ' Old results are wiped first so a column that no longer qualifies shows no stale
            ' header.
            If showInGrd Then
                Dim col As DataGridViewColumn
                For Each col In Me.StatisticGrid.Columns
                    col.HeaderText = ""
                Next
            End If

            '判断是否存在完整记录
            For lngI = 0 To Me.DetailGrid.ColumnCount - 1
                If Me.DetailGrid.Columns(lngI).Visible Then
                    If Not Me.DetailGrid.Columns(lngI).ValueType Is Nothing Then
                        If Me.DetailGrid.Columns(lngI).ValueType.Equals(Type.GetType("System.Decimal")) = True _
                            Or Me.DetailGrid.Columns(lngI).ValueType.Equals(Type.GetType("System.Int32")) = True Then
                            ReDim Preserve arrCol(UBound(arrCol) + 1)
                            arrCol(lngColCnt) = lngI
                            lngColCnt = lngColCnt + 1
                            ' The column's display format, used for its results when non-empty.
                            dicFormat.Add(lngI, Me.DetailGrid.Columns(lngI).DefaultCellStyle.Format)
                        End If
                    End If
                End If
            Next

            lngColCnt = 0
            For j As Integer = 0 To DetailGrid.RowCount - 1
                ' Only checked rows count; with none checked every qualifying column sums to 0.
                If DetailGrid.Checked(j) Then
                    ReDim Preserve arrRow(UBound(arrRow) + 1)
                    arrRow(lngColCnt) = j
                    lngColCnt = lngColCnt + 1
                End If
            Next

            For lngI = 0 To UBound(arrCol) - 1
                dblSum = 0
                dblRet = 0
                bFirstNum = True
                For lngJ = 0 To UBound(arrRow) - 1
                    If Not IsDBNull(DetailGrid.Item(arrCol(lngI), arrRow(lngJ)).Value) Then
                        ' Decimal places come from the column's first numeric formatted value: in
                        ' "12.50" the point is at 2 of 5 characters, so 5 - 2 - 1 = 2 digits; "7"
                        ' gives 0. They are used only when the column has no format.
                        If bFirstNum AndAlso IsNumeric(DetailGrid.Item(arrCol(lngI), arrRow(lngJ)).FormattedValue) Then
                            iTmp = DetailGrid.Item(arrCol(lngI), arrRow(lngJ)).FormattedValue.ToString.IndexOf(".")
                            If iTmp = -1 Then
                                iDigitNum = 0
                            Else
                                iDigitNum = DetailGrid.Item(arrCol(lngI), arrRow(lngJ)).FormattedValue.ToString.Length - iTmp - 1
                            End If
                            bFirstNum = False
                        End If

                        ' The raw Value is summed, not its formatted text.
                        dblSum = dblSum + CDbl(DetailGrid.Item(arrCol(lngI), arrRow(lngJ)).Value)
                    End If
                Next

                If statisticType = 0 OrElse statisticType = -1 Then
                    If dicFormat.ContainsKey(arrCol(lngI)) AndAlso Not String.IsNullOrEmpty(dicFormat(arrCol(lngI))) Then
                        sNumFormat = dblSum.ToString(dicFormat(arrCol(lngI)))
                    Else
                        sNumFormat = DetailGrid.FormatNumerial(arrCol(lngI) - 1, dblSum, iDigitNum)
                    End If
                    sRet = sRet & " " & DetailGrid.HeaderText(arrCol(lngI)) & DpiScaler.LocalizeText("R62") & sNumFormat & ")"

                    If showInGrd Then
                        StatisticGrid.Columns(arrCol(lngI)).HeaderText = DpiScaler.LocalizeText("R77", "总计：") & sNumFormat
                    End If
                End If

                If statisticType = 1 OrElse statisticType = -1 Then
                    ' The divisor is the number of checked rows, DBNull cells included: values 2,
                    ' 4 and one null give 6 / 3 = 2. A sum of 0 yields 0 without dividing.
                    If dblSum = 0 Or UBound(arrRow) = 0 Then
                        dblRet = 0
                    Else
                        dblRet = dblSum / UBound(arrRow)
                    End If
                    If dicFormat.ContainsKey(arrCol(lngI)) AndAlso Not String.IsNullOrEmpty(dicFormat(arrCol(lngI))) Then
                        sNumFormat = dblRet.ToString(dicFormat(arrCol(lngI)))
                    Else
                        sNumFormat = DetailGrid.FormatNumerial(arrCol(lngI) - 1, dblRet, iDigitNum)
                    End If
                    sRet = sRet & " " & DetailGrid.HeaderText(arrCol(lngI)) & DpiScaler.LocalizeText("R63") & sNumFormat & ")"

                    If showInGrd Then
                        ' With type -1 the average follows the total in the same header, separated
                        ' by a space.
                        If StatisticGrid.Columns(arrCol(lngI)).HeaderText <> "" Then
                            StatisticGrid.Columns(arrCol(lngI)).HeaderText &= " "
                        End If
                        StatisticGrid.Columns(arrCol(lngI)).HeaderText &= DpiScaler.LocalizeText("R78", "平均：") & sNumFormat
                    End If
                End If

                ' Same width rule as grdDetail_GridScroll: the narrower of the statistic header's
                ' preferred width and the detail width is raised to the wider.
                If showInGrd Then
                    If StatisticGrid.Columns(arrCol(lngI)).HeaderText <> "" Then
                        Dim i As Integer = StatisticGrid.Columns(arrCol(lngI)).GetPreferredWidth(DataGridViewAutoSizeColumnMode.ColumnHeader, True)
                        If i < DetailGrid.Columns(arrCol(lngI)).Width Then
                            StatisticGrid.Columns(arrCol(lngI)).Width = DetailGrid.Columns(arrCol(lngI)).Width
                        ElseIf i > DetailGrid.Columns(arrCol(lngI)).Width Then
                            DetailGrid.Columns(arrCol(lngI)).Width = i
                        End If
                    End If
                End If

            Next

            bFound = True

            Statistic = bFound
        Catch objException As Exception
            MsgBox(objException.Message)
        End Try
    End Function

    Private Sub grdDetail_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DetailGrid.CellContentClick
        RaiseEvent CellContentClick()
    End Sub
    ''' <summary>
    ''' A click on the checkbox header raises the same parameterless CellContentClick as a cell
    ''' click.
    ''' </summary>
    Private Sub grdDetail_CheckBoxHeaderClicked(ByVal sender As Object, ByVal e As ControlLibrary.DataGridViewCheckBoxHeaderEventArgs) Handles DetailGrid.CheckBoxHeaderClicked
        RaiseEvent CellContentClick()
    End Sub

    ''' <summary>
    ''' Runs only for editable cells of a bound grid, which ShowData makes of the popup columns. The
    ''' editing control must be a TextBox inside a Panel. The panel is emptied and a pop-button
    ''' editor filling it takes the text box's place, starting from its text, with its Popup event
    ''' routed to grdDetail_popup.
    ''' </summary>
    Private Sub grdDetail_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DetailGrid.EditingControlShowing
        Try
            If DetailGrid.DataSource Is Nothing Then Exit Sub

            If DetailGrid.CurrentCell.ReadOnly Then Exit Sub

            '替换ocx中的popup按钮
            Dim T1 As TextBox = e.Control
            Dim pnl As Panel = T1.Parent
            pnl.Controls.Clear()
            popEditControl = New DataGridViewPopButtonEditingControl(True, True)
            popEditControl.EditingControlDataGridView = DetailGrid
            AddHandler popEditControl.Popup, AddressOf grdDetail_popup
            pnl.Controls.Add(popEditControl)
            '在returnFormattedValue之前调用，有问题
            popEditControl.EditingControlFormattedValue = T1.Text
            'CellEditingControl在输入过程中不会保存文本框的值该,grdDetail.CellEndEdit的时候才保存
            popEditControl.Dock = DockStyle.Fill
            popEditControl.BringToFront()

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Reached from DetailGrid.popup and from the pop-button editor's Popup. Finds the column's
    ''' kind from the comma lists. Then, as applies, it opens a URL, downloads and opens a picture
    ''' or link file, shows a multi-file list, and raises OpenLinkCase and PageDataPopup.
    ''' </summary>
    Private Sub grdDetail_popup(ByVal sender As Object, ByVal e2 As ControlLibrary.BtnPopupEventArgs) Handles DetailGrid.popup
        Try
            ' The pop button reports the AddCol column number; the lines below take the grid's own index.
            e2 = New ControlLibrary.BtnPopupEventArgs(e2.RowIndex, DetailGrid.ColumnIndex(e2.ColumnIndex))
            If DetailGrid.DataSource Is Nothing Then Exit Sub

            Dim result As String = ""
            Dim bRelDoc As Boolean = False
            Dim iPicOrLink As CESEnum_PicOrLink

            ' Commas on both sides match whole numbers only: ",12,3," contains ",3," but not
            ' ",1,". The checks run in sequence, so a column in several lists takes the last
            ' match: URL over multi-file over link over picture.
            If InStr(1, "," & picColumns & ",", "," & DetailGrid.RealColumnIndex(e2.ColumnIndex) & ",", CompareMethod.Text) > 0 Then
                iPicOrLink = CESEnum_PicOrLink.EPic
            End If
            If InStr(1, "," & linkColumns & ",", "," & DetailGrid.RealColumnIndex(e2.ColumnIndex) & ",", CompareMethod.Text) > 0 Then
                iPicOrLink = CESEnum_PicOrLink.ELink
            End If
            If InStr(1, "," & multiFileColumns & ",", "," & DetailGrid.RealColumnIndex(e2.ColumnIndex) & ",", CompareMethod.Text) > 0 Then
                iPicOrLink = CESEnum_PicOrLink.EMultiLink
            End If
            If InStr(1, "," & urlColumns & ",", "," & DetailGrid.RealColumnIndex(e2.ColumnIndex) & ",", CompareMethod.Text) > 0 Then
                iPicOrLink = CESEnum_PicOrLink.EUrl
            End If

            If fieldLinkColumns <> "" Then
                If InStr(1, "," & fieldLinkColumns.Split("|"c)(1) & ",", "," & DetailGrid.RealColumnIndex(e2.ColumnIndex) & ",", CompareMethod.Text) > 0 Then
                    bRelDoc = True
                End If
            End If

            Dim relNo As String = ""
            ' cid is the column's position in linkColumns, -1 if absent; a multi-file column not
            ' also listed in linkColumns therefore gets no relNo.
            Dim cid As Integer = PubFunc.ItemExistsIndex(CStr(DetailGrid.RealColumnIndex(e2.ColumnIndex)), Me.linkColumns, ","c)

            If iPicOrLink = CESEnum_PicOrLink.ELink OrElse iPicOrLink = CESEnum_PicOrLink.EMultiLink Then
                If Not Me.linkNumbers Is Nothing AndAlso cid <> -1 Then
                    ' The real value is looked up by the row's GUID and column number stored by
                    ' ShowData, since the cell shows the temporary number.
                    Dim clientRowId As String = CStr(DetailGrid.Rows(e2.RowIndex).Cells("__clientsysrowid__").Value)    '客户端唯一的行号
                    Dim iColIdx As String = DetailGrid.RealColumnIndex(e2.ColumnIndex)
                    If Me.linkValues.ContainsKey(clientRowId & "," & iColIdx) AndAlso Not Me.linkValues(clientRowId & "," & iColIdx) Is Nothing Then
                        relNo = Me.linkValues(clientRowId & "," & iColIdx)
                    End If
                End If
            ElseIf iPicOrLink = CESEnum_PicOrLink.EPic Then
                ' Picture cells hold their reference as text and pass it on unchanged.
                relNo = DetailGrid.Text(e2.RowIndex, DetailGrid.RealColumnIndex(e2.ColumnIndex))
            ElseIf iPicOrLink = CESEnum_PicOrLink.EUrl Then
                Dim sUrl As String = DetailGrid.Text(e2.RowIndex, DetailGrid.RealColumnIndex(e2.ColumnIndex))
                If Not String.IsNullOrEmpty(sUrl) Then
                    If Not sUrl.ToLower.StartsWith("http") AndAlso Not sUrl.ToLower.StartsWith("ftp") AndAlso Not sUrl.ToLower.StartsWith("file") Then
                        sUrl = "http://" & sUrl
                    End If
                    Dim targetUri As Uri = Nothing
                    If Uri.TryCreate(sUrl, UriKind.Absolute, targetUri) AndAlso IsOpenableUrlScheme(targetUri.Scheme) Then
                        Process.Start(targetUri.AbsoluteUri)
                    End If
                    Exit Sub
                End If
            End If
            If relNo <> "" Then

                CesControl.ShowWaiting(DpiScaler.LocalizeText("32507", "正在下载..."), 1000, True, 3000)

                result = SessionContext.Esm.picToLocal(relNo, iPicOrLink)
                ' An error reported by SessionContext.Esm is shown but does not stop processing;
                ' an empty result opens nothing.
                If SessionContext.Esm.ErrNumber <> 0 Then ErrorControl.EchoError(SessionContext.Esm.ErrNumber, SessionContext.Esm.ErrDescription, "", True, 0)
                If result <> "" Then
                    ' Multi-file results go to frmRun_PopFiles; each selected entry whose flag is
                    ' True opens in the shell, any other raises CellEnter with the entry as its
                    ' value.
                    If iPicOrLink = CESEnum_PicOrLink.EMultiLink Then
                        Dim f As New frmRun_PopFiles
                        AddHandler f.FileSelected, Sub(kv As KeyValuePair(Of String, Boolean))
                                                       If kv.Value Then
                                                           ExcelFileHelper.OpenFileInShell(kv.Key)
                                                       Else
                                                           RaiseEvent CellEnter(e2.RowIndex, e2.ColumnIndex, kv.Key, CESEnum_PicOrLink.EMultiLink)
                                                       End If
                                                   End Sub
                        f.ShowAndReturn(result, "", "", False, False, "", False)
                    Else
                        CesControl.EndWaiting()

                        ExcelFileHelper.OpenFileInShell(result)

                    End If
                End If

                CesControl.EndWaiting()
            End If

            ' Related-document columns report the current row's _rn value minus one when that
            ' column exists, e.g. _rn 26 gives 25; otherwise the clicked row index.
            If bRelDoc Then
                '关联单证的放大镜才发送消息
                Dim rowIndex As Integer = e2.RowIndex
                If DetailGrid.Columns.Contains("_rn") Then
                    rowIndex = CInt(DetailGrid.CurrentRow.Cells("_rn").Value) - 1
                End If
                RaiseEvent OpenLinkCase(rowIndex, DetailGrid.RealColumnIndex(e2.ColumnIndex), fieldLinkColumns)
            End If

            RaiseEvent PageDataPopup(e2.RowIndex, DetailGrid.RealColumnIndex(e2.ColumnIndex))

        Catch ex As Exception
            ' The waiting indicator is ended before the error is shown.
            CesControl.EndWaiting()
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Case-insensitive comparison against the four scheme names the URL branch allows.
    ''' </summary>
    Private Shared Function IsOpenableUrlScheme(ByVal scheme As String) As Boolean
        Return String.Equals(scheme, Uri.UriSchemeHttp, StringComparison.OrdinalIgnoreCase) _
            OrElse String.Equals(scheme, Uri.UriSchemeHttps, StringComparison.OrdinalIgnoreCase) _
            OrElse String.Equals(scheme, Uri.UriSchemeFtp, StringComparison.OrdinalIgnoreCase) _
            OrElse String.Equals(scheme, Uri.UriSchemeFile, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub grdDetail_ContextMenuStripChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DetailGrid.ContextMenuStripChanged
        ' Re-applies DPI scaling to the whole control whenever the grid's context menu is
        ' replaced.
        DpiScaler.ApplyDpiScaling(Me, False)
    End Sub

    Private Sub grdDetail_keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DetailGrid.KeyDown
        ' Ctrl+C copies DetailGrid.Text; an empty value leaves the clipboard unchanged.
        If e.Control AndAlso e.KeyCode = Keys.C Then
            Dim s As String = DetailGrid.Text
            If Not String.IsNullOrEmpty(s) Then
                Clipboard.SetText(s)
            End If
        End If
    End Sub

    Private Sub grdDetail_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DetailGrid.CellClick
        If Me.clickCellToCheck Then
            If DetailGrid.Checked(e.RowIndex) Then
                DetailGrid.Checked(e.RowIndex) = False
            Else
                DetailGrid.Checked(e.RowIndex) = True
            End If
        End If
        RaiseEvent CellContentClick()
    End Sub

    Private Sub grdDetail_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DetailGrid.CellEnter
        ' Only picture and link columns are recognised here; any other column is reported with an
        ' empty value and the enum's default kind.
        Dim iRealColIdx As Integer = DetailGrid.RealColumnIndex(e.ColumnIndex)

        Dim iPicOrLink As CESEnum_PicOrLink
        If InStr(1, "," & picColumns & ",", "," & iRealColIdx & ",", CompareMethod.Text) > 0 Then
            iPicOrLink = CESEnum_PicOrLink.EPic
        End If
        If InStr(1, "," & linkColumns & ",", "," & iRealColIdx & ",", CompareMethod.Text) > 0 Then
            iPicOrLink = CESEnum_PicOrLink.ELink
        End If
        Dim picOrLinkVal As String = ""
        If iPicOrLink = CESEnum_PicOrLink.ELink Then
            Dim cid As Integer = PubFunc.ItemExistsIndex(CStr(iRealColIdx), Me.linkColumns, ","c)
            If Not Me.linkNumbers Is Nothing AndAlso cid <> -1 Then
                Dim clientRowId As String = CStr(DetailGrid.Rows(e.RowIndex).Cells("__clientsysrowid__").Value)    '客户端唯一的行号
                If Me.linkValues.ContainsKey(clientRowId & "," & iRealColIdx) AndAlso Not Me.linkValues(clientRowId & "," & iRealColIdx) Is Nothing Then
                    picOrLinkVal = Me.linkValues(clientRowId & "," & iRealColIdx)
                End If
            End If
        ElseIf iPicOrLink = CESEnum_PicOrLink.EPic Then
            picOrLinkVal = DetailGrid.Text(e.RowIndex, iRealColIdx)
        End If

        RaiseEvent CellEnter(e.RowIndex, e.ColumnIndex, picOrLinkVal, iPicOrLink)
    End Sub

    Private Sub grdDetail_columnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DetailGrid.ColumnHeaderMouseClick
        Try
            ' Right-clicks show the header menu at the cursor and set which of the lock and unlock
            ' items are visible for the clicked column.
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                If Not headerMenu Is Nothing Then
                    headerMenu.Show(MousePosition.X, MousePosition.Y)
                    '设置菜单是否可用
                    If DetailGrid.Columns(e.ColumnIndex).Frozen Then
                        headerMenu.Items("mPopLockCol").Visible = False
                        headerMenu.Items("mPopUnLockCol").Visible = True
                    Else
                        headerMenu.Items("mPopLockCol").Visible = True
                        '是否有已锁定列，要加上多选列
                        Dim blocked As Boolean = False
                        ' Looks for a frozen column from index 0 to the clicked one, skipping
                        ' column 0 when the multi-select column is shown because FrozenSelCol
                        ' freezes it; Unlock is offered only when such a column is found.
                        For iColIdx As Integer = 0 To e.ColumnIndex
                            If iColIdx = 0 AndAlso DetailGrid.ChkMultiSelect Then
                                Continue For
                            End If
                            If DetailGrid.Columns(iColIdx).Frozen Then
                                blocked = True
                                Exit For
                            End If
                        Next
                        headerMenu.Items("mPopUnLockCol").Visible = blocked
                    End If
                    ' The menu's handlers can reach the grid through headerMenu.Tag and the
                    ' clicked column through DetailGrid.Tag.
                    headerMenu.Tag = DetailGrid
                    DetailGrid.Tag = e.ColumnIndex
                End If

            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Draws marks in each row header after the grid paints: a blue dot when _read is "0",
    ''' PageIcons image 2 when _reldoc is not "0", and image 0 when _state1 is "2". Returns at once
    ''' when none of those columns exists.
    ''' </summary>
    Private Sub grdDetail_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles DetailGrid.Paint
        If readColumnIndex = -1 AndAlso stateColumnIndex = -1 AndAlso relDocColumnIndex = -1 Then
            Exit Sub
        End If

        Dim lastHeight As Integer = -1
        Using dotBrush As New SolidBrush(Color.Blue)
            For Each row As DataGridViewRow In DetailGrid.Rows
                If readColumnIndex <> -1 Then
                    Dim value As String = row.Cells(readColumnIndex).Value.ToString
                    If value = "0" Then
                        Dim rec As Rectangle = DetailGrid.GetCellDisplayRectangle(-1, row.Index, True)

                        ' Example: top 30 and height 22 give 30 + 11 - 3 = 38, a 6 px dot centred
                        ' on the row. A row whose dot would sit at 0 or above is skipped, and
                        ' Continue For also skips its other marks.
                        If rec.Top + rec.Height / 2 - 3 <= 0 Then
                            Continue For
                        End If

                        ' The first dotted row sets the reference height; a row of a different
                        ' height gets no dot and none of its later marks.
                        If lastHeight = -1 Then
                            lastHeight = rec.Height
                        ElseIf rec.Height <> lastHeight Then
                            Continue For
                        End If

                        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                        e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                        e.Graphics.FillEllipse(dotBrush, New Rectangle(New Point(rec.Left + 14, rec.Top + rec.Height / 2 - 3), New Size(6, 6)))
                    End If
                End If

                If relDocColumnIndex <> -1 Then
                    Dim value As String = row.Cells(relDocColumnIndex).Value.ToString
                    If value <> "0" Then
                        Dim rec As Rectangle = DetailGrid.GetCellDisplayRectangle(-1, row.Index, True)

                        If rec.Top + rec.Height / 2 - 3 <= 0 Then
                            Continue For
                        End If

                        Dim img As Image = Me.PageIcons.Images(2)
                        e.Graphics.DrawImage(img, rec.Left + 6, rec.Top + 2)
                    End If
                End If

                If stateColumnIndex <> -1 Then
                    ' Convert.ToString turns a Nothing cell into an empty string, unlike the
                    ' ToString calls above.
                    Dim v As String = Convert.ToString(row.Cells(stateColumnIndex).Value)
                    If v = "2" Then
                        Dim rec As Rectangle = DetailGrid.GetCellDisplayRectangle(-1, row.Index, True)
                        Dim img As Image = Me.PageIcons.Images(0)
                        e.Graphics.DrawImage(img, rec.Left + 2, rec.Top)
                    End If
                End If
            Next
        End Using

    End Sub

    Private Sub grdDetail_PageFilterChecked(ByVal b As Boolean, ByVal i As Integer, ByVal j As Integer) Handles pgDetail.PageFilterChecked
        ' Forwards the filter toggle with the pager's page index and size plus DetailGrid's
        ' current sort.
        RaiseEvent PageFilterClick(b, i, j, dataGrid.SortName, dataGrid.SortMode)
    End Sub

    Public Sub SearchBoxHideResult()
        Me.SearchBox.HideResult()
    End Sub

    Public Sub CircularSearch(v As Boolean)
        Me.SearchBox.CircularSearch = v
    End Sub

    Public Sub CanUpDownWhenNoResult(v As Boolean)
        Me.SearchBox.CanUpDownWhenNoResult = v
    End Sub

    Private Sub grdDetail_SearchBoxControlUpDownClick(ByVal previousOfFirst As Boolean, ByVal nextOfLast As Boolean) Handles SearchBox.SearchBoxControlUpDownClick
        RaiseEvent SearchBoxControlUpDownClick(previousOfFirst, nextOfLast)
    End Sub

    Private Sub grdDetail_ClearSearch() Handles SearchBox.ClearSearch
        RaiseEvent ClearSearch()
    End Sub

    Public Property ShowSearchBox As Boolean
        Get
            Return Me.SearchBox.Visible
        End Get
        Set(value As Boolean)
            Me.SearchBox.Visible = value
        End Set
    End Property

    Public Property GrdStatisticVisible As Boolean
        Get
            Return Me.StatisticGrid.Visible
        End Get
        Set(value As Boolean)
            ' Also decides whether grdDetail_GridScroll matches column widths between the two
            ' grids.
            Me.StatisticGrid.Visible = value
        End Set
    End Property

End Class
End Namespace
