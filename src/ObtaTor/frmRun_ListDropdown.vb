' Shows a borderless drop-down popup below an anchor rectangle. The popup lists the rows of a
' standard list in a grid and lets the user filter them. The user can pick one row by click or
' Enter, or check several rows. The chosen field values go back to the caller as a two-dimensional
' string array. ShowAndReturn stores the parameters and installs a global mouse hook; Form_Load
' then connects the repository, loads column formats (GetDsMaps), runs the query and binds the
' grid (InitMode, LoadData), and sizes the popup (AdjustSize), in that order. CloseWindows fills
' m_selectedItems and closes with OK, while a click outside the form or a load error closes with
' Cancel; Option Compare Text makes "=" string comparisons such as the "_rowNum" checks
' case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports MetroFramework.Controls
Imports ControlLibrary

Namespace ObtaTor
Partial Public Class frmRun_ListDropdown
    Inherits BaseDialogForm
    ''' <summary>
    ''' Installed in ShowAndReturn and removed there once ShowDialog returns; its MouseEvent drives
    ''' m_hook_MouseEvent.
    ''' </summary>
    Private m_hook As NativeMethods.MouseHook = New NativeMethods.MouseHook
    ''' <summary>
    ''' Scale factor from NativeMethods.Zoom, applied to the form bounds in IsInRect before they are
    ''' compared with hook coordinates.
    ''' </summary>
    Private m_ratio As Integer
    Private m_rtId As String
    Private m_kk As String
    Private m_stdName As String
    Private m_list_spec As String
    Private m_grp_spec As String
    Private m_listFill As String
    Private m_multiSelect As Boolean
    Private ReadOnly m_repo As ESStdListRepo = New ESStdListRepo
    Private m_list As ESStdList
    Private m_conn As String
    ''' <summary>
    ''' Filled only by CloseWindows. Dimension 0 is the fill column and dimension 1 the row, which
    ''' is a single row in merge-fill mode.
    ''' </summary>
    Private m_selectedItems As String(,) = Nothing
    Private m_rs As CLDBCommon.IESRecordset
    ''' <summary>
    ''' Grid row of the last mouse-down, or -1 for the header row. CellMouseUp uses it, and so does
    ''' CloseWindows as a fallback.
    ''' </summary>
    Private m_cursorIndex As Integer
    ''' <summary>
    ''' Largest number of rows returned; 0 or less means no limit.
    ''' </summary>
    Private m_limitNum As Integer = -1
    ''' <summary>
    ''' Maps a display name to a data format. GetDsMaps builds it and LoadData passes it to the grid
    ''' binding; the first format found for a name wins.
    ''' </summary>
    Private m_displayed As Dictionary(Of String, String) = New Dictionary(Of String, String)
    Private m_isMergeFill As Boolean
    Private m_separator As String
    Private m_shiftIsDown As Boolean = False
    Private m_controlIsDown As Boolean = False
    ''' <summary>
    ''' When True the hook ignores every mouse event, so clicking outside does not close the popup.
    ''' </summary>
    Private m_noRowSelect As Boolean = False
    ''' <summary>
    ''' Anchor rectangle given to ShowAndReturn; AdjustSize uses it to flip the popup above the
    ''' anchor or right-align it.
    ''' </summary>
    Private m_screenRect As Rectangle

    ''' <summary>
    ''' Checked rows are kept by DataRow rather than grid index, so checks survive refiltering; the
    ''' list keeps the order in which rows were checked.
    ''' </summary>
    Private m_checkedRows As List(Of DataRow) = New List(Of DataRow)
    ''' <summary>
    ''' Holds the display name of every visible Image field; LoadData fills it and
    ''' TranslateImageFieldIfExists converts those columns.
    ''' </summary>
    Private m_mergeFillColNames As List(Of String) = New List(Of String)
    Private m_cachedPicToolTip As Form
    ''' <summary>
    ''' Maps the hash code of each thumbnail byte array to its picture key and full-size file. Array
    ''' hash codes follow identity, so a lookup matches only the same array instance that was put
    ''' into the table.
    ''' </summary>
    Private m_cachedPicInfo As Dictionary(Of Integer, ThumbnailEntry) = New Dictionary(Of Integer, ThumbnailEntry)
    ''' <summary>
    ''' Edges count as inside. Form bounds are multiplied by m_ratio to match the hook's point, e.g.
    ''' Left 100 at ratio 2 puts the left edge at 200.
    ''' </summary>
    Private Function IsInRect(p As Point) As Boolean
        If p.X < Me.Left * m_ratio OrElse p.X > (Me.Left + Me.Width) * m_ratio Then Return False
        If p.Y < Me.Top * m_ratio OrElse p.Y > (Me.Top + Me.Height) * m_ratio Then Return False
        Return True
    End Function
    Private Sub SetScreenSizeRect(rectLeft As Integer, rectTop As Integer, rectWidth As Integer, rectHeight As Integer)
        m_screenRect = New Rectangle()
        m_screenRect.Y = rectTop
        m_screenRect.X = rectLeft
        m_screenRect.Width = rectWidth
        m_screenRect.Height = rectHeight
    End Sub
    ''' <summary>
    ''' Events of type 512 are ignored; any other hooked mouse event outside the form cancels the
    ''' dialog, and events inside are left to the grid.
    ''' </summary>
    Private Sub m_hook_MouseEvent(type As Integer, p As Point)
        If m_noRowSelect Then Return
        If type = 512 Then Return
        If Not IsInRect(p) Then
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The hook is set before ShowDialog and removed however it ends. selectedItems is written
    ''' only on OK, so on Cancel the caller's array is left as it was.
    ''' </summary>
    Public Overloads Function ShowAndReturn(left As Integer, top As Integer, width As Integer, height As Integer,
                                        rtId As String, kk As String, stdName As String, v As String, spec As String, listFill As String, multiSelect As Boolean, grpSpec As String, conn As String, list As ESStdList, ByRef selectedItems(,) As String, Optional limitNum As Integer = -1, Optional mergeFill As Boolean = False, Optional separatorChar As String = "") As DialogResult
        ' The ratio and hook are set up before the dialog shows, because outside clicks close it
        ' through the hook.
        m_ratio = NativeMethods.Zoom
        AddHandler m_hook.MouseEvent, AddressOf m_hook_MouseEvent
        m_hook.SetHook()
        SetScreenSizeRect(left, top, width, height)
        m_list_spec = spec
        m_stdName = stdName
        m_listFill = listFill
        m_rtId = rtId
        m_kk = kk
        m_multiSelect = multiSelect
        m_limitNum = limitNum
        m_list = list
        m_isMergeFill = mergeFill
        m_separator = separatorChar
        ' A passed-in list gets the spec overrides here only when they are non-empty; a list
        ' loaded in Form_Load gets them there unconditionally.
        If Not m_list_spec = "" AndAlso m_list IsNot Nothing Then
            m_list.ExpSpec = m_list_spec
        End If
        m_grp_spec = grpSpec
        If Not m_grp_spec = "" AndAlso m_list IsNot Nothing Then
            m_list.GrpSpec = m_grp_spec
        End If
        m_conn = conn

        ' Non-positive coordinates keep the form's default position; otherwise the popup sits
        ' directly below the anchor, e.g. top 200 and height 25 put it at 225.
        If left > 0 Then
            Me.Left = left
        End If
        If top > 0 Then
            Me.Top = top + height
        End If
        ' The popup starts at the anchor width; AdjustSize may widen it but never narrows it.
        Me.Width = width
        Dim r As DialogResult
        Try
            r = ShowDialog()
        Finally
            m_hook.Unhook()
        End Try
        If r = DialogResult.OK Then
            selectedItems = m_selectedItems
        End If
        Return r
    End Function

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any failure, including an error raised for a missing list or recordset, jumps to errH.
        On Error GoTo errH
        '所有自定义Repository，必须先connect否则使用时解析不到svc地址
        m_repo.Connect(SessionContext.ConnState, "", "")
        ' With no list passed in, the list is read by stdName, and a failed read is raised as the
        ' repository's error.
        If m_list Is Nothing Then
            m_list = m_repo.GetOne(m_stdName)
            If m_list Is Nothing Then Err.Raise(m_repo.ErrNumber, Nothing, m_repo.ErrDescription)
            m_list.ExpSpec = m_list_spec
            m_list.GrpSpec = m_grp_spec
        End If
        ' GetDsMaps must fill m_displayed before InitMode binds the grid with it. AdjustSize
        ' measures the rows only after they exist.
        GetDsMaps()
        InitMode()
        AdjustSize()
        Return
errH:
        ' Setting DialogResult on a modal form closes it after loading, so ShowDialog returns
        ' Cancel; Resume leaves the handler.
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Me.DialogResult = DialogResult.Cancel
        Resume L1
L1:
    End Sub

    ''' <summary>
    ''' 自动调整lst宽 高，以显示全部字段值
    ''' </summary>
    Private Sub AdjustSize()
        Dim colsWidth = grd.Columns.GetColumnsWidth(DataGridViewElementStates.Visible)
        Dim rowsHeight = grd.Rows.GetRowsHeight(DataGridViewElementStates.Visible)
        ' With no rows, one template row's height is used so the popup does not collapse.
        If rowsHeight = 0 Then rowsHeight = grd.RowTemplate.Height
        ' Evaluated against the height before shrinking: rows that do not fit below the grid top
        ' need a vertical scroll bar.
        Dim showScroll As Boolean = (rowsHeight + grd.Location.Y + 1) > Me.Height
        ' Height only shrinks, to fit the rows plus 3 px. For example, form 300, grid 250 and rows
        ' 100 give 153, while taller content keeps 300.
        Me.Height = Math.Min(Me.Height, Me.Height - grd.Height + rowsHeight + 3)
        ' Width only grows, to fit all visible columns plus 3 px. When scrolling, it also adds a
        ' 20 px bar allowance scaled by DPI, which is 30 px at 144 DPI.
        Me.Width = Math.Max(Me.Width, Me.Width - grd.Width + colsWidth + 3 + IIf(showScroll, 20.0F * MetroFramework.DpiHelper.DpiX / 96, 0))


        ' Overflow past the size of the screen holding the form either puts the popup's bottom at
        ' the anchor's top or aligns its right edge with the anchor's right edge.
        Dim curScreen = Screen.FromControl(Me)
        If Me.Bottom > curScreen.Bounds.Height Then '底部显示不下，往上移动
            Me.Top = m_screenRect.Y - Me.Height
        End If
        If Me.Right > curScreen.Bounds.Width Then
            Me.Left = m_screenRect.X + m_screenRect.Width - Me.Width
        End If
    End Sub

    Private Sub LoadData()
        ' Headers are hidden, and multi-select is switched on for the grid before binding.
        grd.RowHeadersVisible = False
        grd.ColumnHeadersVisible = False
        grd.ChkMultiSelect = m_multiSelect
        Dim i As Integer
        Dim hideIndexes As String = ""
        Dim hideIndexOffset = 0
        ' A leading _rowNum field is hidden as grid column 1 and shifts list field i to position
        ' i+1 in hideIndexes, which is a comma list of 1-based positions ("1" here).
        If m_rs.fieldName(0) = "_rowNum" Then
            hideIndexOffset = 1
            hideIndexes = 1
        End If
        m_mergeFillColNames.Clear()
        m_checkedRows.Clear()
        visibledStdCols.Clear()
        ' Hidden fields only go into hideIndexes. Visible fields become filterable through
        ' visibledStdCols, except image fields shown as thumbnails, and every visible image field
        ' is queued for thumbnail conversion.
        For i = 1 To m_list.CountListFld
            Dim lstFld As CESType_ListFld = m_list.ListFld(i - 1)
            Dim dispName As String = IIf(String.IsNullOrEmpty(lstFld.DispName), lstFld.FldName, lstFld.DispName)
            If lstFld.Hidden Then
                PubFunc.AppItemToList(i + hideIndexOffset, hideIndexes, ",", False)
            Else
                If Not (m_list.ThumbShowInGrid AndAlso lstFld.BaseType = CESEnum_BaseType.Image) Then
                    visibledStdCols.Add(dispName)
                End If
            End If

            If lstFld.BaseType = CESEnum_BaseType.Image AndAlso Not lstFld.Hidden Then
                m_mergeFillColNames.Add(dispName)
            End If
            lstFld = Nothing
        Next
        ' Image columns are converted to bytes before binding so the grid can show them as image
        ' columns.
        Dim data = TransData.TransRs(m_rs, "", Nothing, 0, 0)
        TranslateImageFieldIfExists(data)
        ' m_data is passed here; the rest of the form indexes it by grid row.
        grd.SetDataSource(data, hideIndexes, "", SortOrder.None, m_displayed, True, m_data)
        grd.ClearSelection()
        ' In single-select, rows highlight under the mouse because one click picks the row.
        If Not m_multiSelect Then
            AddHandler grd.CellMouseEnter, Sub(s, e)
                                               grd.Rows(e.RowIndex).DefaultCellStyle.BackColor = grd.DefaultCellStyle.SelectionBackColor
                                           End Sub
            AddHandler grd.CellMouseLeave, Sub(s, e)
                                               grd.Rows(e.RowIndex).DefaultCellStyle.BackColor = grd.DefaultCellStyle.BackColor
                                           End Sub
        End If
        If Not m_list.ThumbShowInGrid Then Return
        If m_mergeFillColNames.Count = 0 Then Return

        ' Zoom fits thumbnails into cells, and a Nothing NullValue leaves cells without a
        ' thumbnail blank instead of showing the default missing-image icon.
        For Each colName In m_mergeFillColNames
            Dim col = grd.Columns(colName)
            Dim EsGridCol = TryCast(col, DataGridViewImageColumn)
            If EsGridCol IsNot Nothing Then
                EsGridCol.ImageLayout = DataGridViewImageCellLayout.Zoom
                EsGridCol.DefaultCellStyle.NullValue = Nothing
            End If
        Next
    End Sub
    ''' <summary>
    ''' 将图片字段转换为图片，以便表格控件正确显示
    ''' </summary>
    Private Sub TranslateImageFieldIfExists(dt As DataTable)
        ' The cache is rebuilt on every load, before the early returns, so stale keys never match.
        m_cachedPicInfo.Clear()
        Dim rows = dt.Rows.Count
        Dim thumbBuffer = New Dictionary(Of String, Byte())
        If Not m_list.ThumbShowInGrid Then Return
        If m_mergeFillColNames.Count = 0 Then Return
        Dim fld As String
        Dim dr As DataRow
        Dim strKeys As String = ""
        For Each colName In m_mergeFillColNames
            ' Only non-null values starting with "P" count as picture keys; they are gathered into
            ' one comma list for a single service call.
            For i As Integer = 0 To rows - 1
                dr = dt.Rows(i)
                If IsDBNull(dr(colName)) Then Continue For
                fld = dr(colName)
                If Not fld.StartsWith("P") Then Continue For
                PubFunc.AppItemToList(fld, strKeys, ",", False)
            Next
        Next

        If Not String.IsNullOrEmpty(strKeys) Then
            Dim picSvc = New ESCasePic()
            picSvc.Connect(SessionContext.ConnState, "", "")
            ' Fetches each thumbnail, and the original when hover preview is on, into the
            ' session's work folder. The result maps a key to a (thumbnail path, original path)
            ' pair.
            Dim tuple = picSvc.GetThumbAndOriToLocal(strKeys, SessionContext.ConnState.loginInfo.workDir & "\" & SessionContext.ConnState.loginInfo.sesId, m_list.MouseEnterShowPic)
            If tuple IsNot Nothing AndAlso tuple.Count > 0 Then
                For Each key In tuple.Keys
                    If Not tuple.ContainsKey(key) Then Continue For
                    Dim imgFile = tuple(key)
                    Dim smallImg As Image = Nothing
                    Dim thumbByteArr As Byte() = Nothing
                    Dim bigPicFile As String = ""
                    ' The original is kept only for hover preview and only if its file exists;
                    ' otherwise the entry has an empty path and no preview shows.
                    If m_list.MouseEnterShowPic AndAlso IO.File.Exists(imgFile.Item2) Then
                        bigPicFile = imgFile.Item2
                    End If
                    If IO.File.Exists(imgFile.Item1) Then
                        ' The thumbnail is re-encoded to bytes in its own format so the image can
                        ' be disposed. The same array goes into thumbBuffer and, under its hash,
                        ' into m_cachedPicInfo.
                        smallImg = Image.FromFile(imgFile.Item1)
                        Using ms = New IO.MemoryStream()
                            smallImg.Save(ms, smallImg.RawFormat)
                            thumbByteArr = ms.ToArray()
                            thumbBuffer.Add(key, thumbByteArr)

                            Dim entry = New ThumbnailEntry()
                            entry._imagePath = bigPicFile
                            entry._cellKey = key
                            m_cachedPicInfo.Add(thumbByteArr.GetHashCode, entry)
                        End Using
                    End If
                    If smallImg IsNot Nothing Then smallImg.Dispose()
                Next
            End If
        End If
        Dim destColName As String
        Dim oldOrdinal As Integer
        ' When no thumbnail loaded, the image columns keep their key strings.
        If m_cachedPicInfo.Count > 0 Then
            ' Each image column is swapped for a Byte[] column, and values without a thumbnail
            ' stay DBNull. For example, "Pic" at ordinal 2 holding "P1" becomes a Byte[] "Pic" at
            ' ordinal 2 holding P1's thumbnail.
            For Each colName In m_mergeFillColNames
                destColName = colName
                Dim oldCol = dt.Columns(colName)
                oldOrdinal = oldCol.Ordinal
                Dim col = New DataColumn()
                col.DataType = System.Type.GetType("System.Byte[]")
                dt.Columns.Add(col)
                For i As Integer = 0 To rows - 1
                    dr = dt.Rows(i)
                    If IsDBNull(dr(colName)) Then Continue For
                    fld = dr(colName)
                    If thumbBuffer.ContainsKey(fld) Then
                        ' The new column is the last one until it is renamed and moved below.
                        dr(dt.Columns.Count - 1) = thumbBuffer(fld)
                    End If
                Next
                dt.Columns.Remove(oldCol)
                col.ColumnName = destColName
                col.SetOrdinal(oldOrdinal)
            Next
        End If


    End Sub

    ''' <summary>
    ''' Returns the cell text to hand back. Thumbnail bytes map back to their picture key through
    ''' the cached hash; nulls and unknown arrays give "".
    ''' </summary>
    Private Function GetColName(colValues As Object) As String
        If colValues Is Nothing OrElse IsDBNull(colValues) Then Return String.Empty
        If colValues.GetType = Type.GetType("System.Byte[]") Then
            Dim rowStr As String = ""
            Dim key = colValues.GetHashCode
            rowStr = If(m_cachedPicInfo.ContainsKey(key), m_cachedPicInfo(key)._cellKey, String.Empty)
            Return rowStr
        End If
        Return colValues.ToString
    End Function
    Private Sub grd_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellMouseEnter
        '缩略图
        If e.RowIndex >= 0 Then
            If e.ColumnIndex < 0 Then Return
            ' Preview needs thumbnails in the grid and MouseEnterShowPic. The cell value's hash
            ' finds the entry, so only thumbnail cells stored by TranslateImageFieldIfExists
            ' match.
            If Not m_list.ThumbShowInGrid Then Return
            If Not m_list.MouseEnterShowPic Then Return
            Dim colVals = grd.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If colVals Is Nothing Then Return
            Dim key As Integer = colVals.GetHashCode
            If m_cachedPicInfo.ContainsKey(key) Then
                Dim picInfo = m_cachedPicInfo(key)
                If IO.File.Exists(picInfo._imagePath) Then
                    ShowPicBox(Image.FromFile(m_cachedPicInfo(key)._imagePath))
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' One thumbnail's full-size file path, which may be empty, and its picture key.
    ''' </summary>
    Private Structure ThumbnailEntry
        Public _imagePath As String
        Public _cellKey As String
    End Structure
    ''' <summary>
    ''' Hides the preview form but keeps it for reuse.
    ''' </summary>
    Public Sub HidePicBox()
        If m_cachedPicToolTip IsNot Nothing Then
            m_cachedPicToolTip.Hide()
        End If
    End Sub
    ''' <summary>
    ''' A single borderless, topmost form without a taskbar entry is created on first use and
    ''' reused; each call replaces its picture box.
    ''' </summary>
    Private Sub ShowPicToolTip(img As Image, picLocation As Point, picWidth As Integer, picHeight As Integer)
        If m_cachedPicToolTip Is Nothing Then
            m_cachedPicToolTip = New Form
            With m_cachedPicToolTip
                .FormBorderStyle = FormBorderStyle.None
                .ShowInTaskbar = False
                .TopMost = True
            End With
        End If
        Dim pic = New PictureBox()
        With pic
            .Image = img
            .Dock = DockStyle.Fill
            .SizeMode = PictureBoxSizeMode.Zoom
            .BorderStyle = BorderStyle.Fixed3D
        End With

        With m_cachedPicToolTip
            .Width = picWidth
            .Height = picHeight
            .Controls.Clear()
            .Controls.Add(pic)
            .Location = picLocation
            .Show()
        End With

    End Sub
    Private Sub grd_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellMouseLeave
        HidePicBox()
    End Sub
    Private Sub ShowPicBox(img As Image)
        ' The preview is half the working area in each dimension and sits 10 px from the cursor,
        ' toward the far half. For example, with area 1920x1040 and cursor (1500, 300), X becomes
        ' 1500-960-10 = 530 and Y becomes 310, at size 960x520.
        Dim screenPosPoint = Control.MousePosition
        Dim curScreen = Screen.FromPoint(screenPosPoint)
        Dim w = curScreen.WorkingArea.Width
        Dim h = curScreen.WorkingArea.Height
        Dim newWidth As Integer = 10
        Dim newHeight As Integer = 10
        Dim picLocation As Point = New Point
        If screenPosPoint.X > w / 2 Then
            picLocation.X = screenPosPoint.X - w / 2 - newWidth
        Else
            picLocation.X = screenPosPoint.X + newWidth
        End If
        If screenPosPoint.Y > h / 2 Then
            picLocation.Y = screenPosPoint.Y - h / 2 - newHeight
        Else
            picLocation.Y = screenPosPoint.Y + newHeight
        End If
        ShowPicToolTip(img, picLocation, w / 2, h / 2)

    End Sub
    Private Sub InitMode()
        Me.DisplayHeader = False
        Me.ControlBox = False
        ' Single-select closes on a click, so the OK button is hidden and the filter box takes the
        ' grid width.
        If Not m_multiSelect Then
            OkButton.Visible = False
            txtFilter.Width = grd.Width
        End If

        Dim totalRows As Integer
        ' A Nothing recordset is raised as the repository's error, so Form_Load shows it and
        ' closes the popup instead of showing an empty grid.
        m_rs = m_repo.Execute(m_list, totalRows, 0, 1, Nothing, Nothing, "", "", CESEnum_OrdType.ESOT_ASC, m_rtId, m_kk, "")
        If m_rs Is Nothing Then Err.Raise(m_repo.ErrNumber, Nothing, m_repo.ErrDescription)
        LoadData()
    End Sub

    Private Sub Form_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        If eventArgs.KeyCode = Keys.Enter Then eventArgs.Handled = True
    End Sub

    Private Sub grd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles grd.KeyDown
        ' Each key-down overwrites both flags, so they tell whether the last key pressed was Shift
        ' or Ctrl; any key-up clears both.
        m_shiftIsDown = (eventArgs.KeyCode = Keys.ShiftKey)
        m_controlIsDown = (eventArgs.KeyCode = Keys.ControlKey)
    End Sub

    Private Sub grd_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        m_shiftIsDown = False
        m_controlIsDown = False
    End Sub
    Private Sub grd_KeyPress(sender As Object, e As KeyPressEventArgs) Handles grd.KeyPress
        ' Enter returns the current selection.
        If e.KeyChar = vbCr Then
            CloseWindows()
        End If
    End Sub
    Private Sub grd_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grd.CellMouseDown
        '当选择的下拉项，不是刚打开下拉框时的选中项时，点击行需要更新当前行到选定项
        m_cursorIndex = e.RowIndex
        ' In single-select, a click on a data row makes it current and closes at once with it.
        If Not m_multiSelect Then
            If e.RowIndex >= 0 Then
                grd.SelectedRow(e.RowIndex)
                CloseWindows()
            End If
        End If
    End Sub
    Private Sub grd_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles grd.CellValueChanged
        ' In multi-select, column 0 holds the check boxes. Check changes are mirrored in
        ' m_checkedRows through the m_data row at that grid index.
        If Not m_multiSelect Then Return
        If e.ColumnIndex <> 0 Then Return
        Dim curRow = m_data(e.RowIndex).Row
        If grd.Checked(e.RowIndex) Then
            If Not m_checkedRows.Contains(curRow) Then m_checkedRows.Add(curRow)
        Else
            If m_checkedRows.Contains(curRow) Then m_checkedRows.Remove(curRow)
        End If

    End Sub
    Private Sub grd_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grd.CellMouseUp
        If Not m_multiSelect Then Return
        If m_cursorIndex < 0 Then Return
        ' Clicks on the check box column are left to the check box itself.
        If e.ColumnIndex = 0 Then Return

        For i As Integer = 0 To grd.RowCount - 1
            If Not grd.Rows(i).Selected Then Continue For
            Dim selected As Boolean = False
            ' A plain click that ends on the row where it started toggles each selected row,
            ' reading EditedFormattedValue to include an uncommitted check. A drag or a Shift/Ctrl
            ' click only checks selected rows and never unchecks them; pressing row 2 and
            ' releasing on row 5 checks rows 2 to 5.
            If m_cursorIndex = e.RowIndex AndAlso Not m_shiftIsDown AndAlso Not m_controlIsDown Then
                grd.Checked(i) = Not grd.EditedFormattedValue(i, 0)
                selected = True
            Else
                If Not grd.EditedFormattedValue(i, 0) Then
                    grd.Checked(i) = True
                    selected = True
                End If
            End If

        Next
    End Sub

    Private m_data As DataView

    Private Sub txtFilter_TextChanged(sender As Object, e As EventArgs) Handles txtFilter.TextChanged
        Dim txt As String = EscapeLikeValue(txtFilter.Text)
        ' A row matches if any visible column contains the text. With empty text, rows whose
        ' visible columns are all null do not match. With no visible columns the filter is empty
        ' and all rows show. Column names are bracketed ("\" and "]" escaped), so any display name
        ' works, and each column is compared as text, so binary (file) columns do not throw.
        m_data.RowFilter = String.Join(" or ", visibledStdCols.Select(Function(c) String.Format("Convert([{0}], 'System.String') like '%{1}%'", c.Replace("\", "\\").Replace("]", "\]"), txt)))
        txtFilter.Refresh()
        ' Refiltering shifts view indices, so check marks are reapplied from m_checkedRows by row
        ' identity. Rows filtered out stay in m_checkedRows and CloseWindows still returns them.
        If Not m_multiSelect OrElse m_checkedRows.Count <= 0 Then Return
        For i As Integer = 0 To grd.RowCount - 1
            If m_checkedRows.Contains(m_data(i).Row) Then
                grd.Checked(i) = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Escapes text for a DataView LIKE pattern by wrapping wildcards and brackets in brackets and
    ''' doubling single quotes. For example, "50%" becomes "50[%]" and "O'Neil" becomes "O''Neil".
    ''' </summary>
    Private Shared Function EscapeLikeValue(value As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each ch As Char In value
            Select Case ch
                Case "*"c, "%"c, "["c, "]"c
                    sb.Append("[").Append(ch).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function

    Private visibledStdCols As List(Of String) = New List(Of String)
    Private Sub GetDsMaps()
        '取数据集字段，应用结构库字段到标准引用
        Dim DTsvc As ESDBTableRepo = New ESDBTableRepo
        DTsvc.Connect(SessionContext.ConnState, "", "")
        Dim ds As ESDBTable = DTsvc.GetOne(m_list.Ds.DtId, False, True, False)
        Dim mapByRtIds = ds.MapByRtIds
        ' Formats apply only when the list's data set names mapped structure tables.
        If String.IsNullOrEmpty(mapByRtIds) Then Return
        '取结构分类
        Dim filter As CESType_FilterRtTable = New CESType_FilterRtTable
        filter.CreatedOnly = True
        filter.RtId = mapByRtIds
        Dim sbRtTblsvc As ESRtTableRepo = New ESRtTableRepo
        sbRtTblsvc.Connect(SessionContext.ConnState, "", "")
        Dim rts As ESRtTables = sbRtTblsvc.GetAll(filter, True, False, False)
        If rts.Count = 0 Then Return

        ' Only tables of the same data set count. A field must opt in with DFApplyToStdList and
        ' have a format, and it is matched to a list field by BaseFldId; a display name already
        ' mapped keeps its first format.
        For Each rt In rts
            If rt.DtId <> m_list.Ds.DtId Then Continue For
            For Each field As ESRtField In rt.Fields
                If Not field.DFApplyToStdList Then Continue For
                If String.IsNullOrEmpty(field.DataFormat) Then Continue For
                Dim listFld = m_list.ListFld(field.BaseFldId.ToString)
                If listFld Is Nothing Then Continue For
                If m_displayed.ContainsKey(listFld.DispName) Then Continue For
                m_displayed.Add(listFld.DispName, field.DataFormat)
            Next
        Next
    End Sub
    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        CloseWindows()
    End Sub

    ''' <summary>
    ''' Hands back the chosen rows and closes with OK: the checked rows in multi-selection (at
    ''' most m_limitNum of them when it is above 0), else the current row. selectedItems(i, r) is
    ''' the value of the list field x of the i-th "x->fieldId" pair of m_listFill in row r; with
    ''' no listFill, (0, r) is the returned-text field (else the first column). Merge fill joins
    ''' the rows into (i, 0) with m_separator. With nothing chosen the popup stays open.
    ''' </summary>
    Private Sub CloseWindows()
        ' m_checkedRows keeps check order, so a limit keeps the earliest checks; a limit of 2 with
        ' three checked rows drops the third.
        Dim rows As New List(Of DataRow)
        If m_multiSelect Then
            rows.AddRange(m_checkedRows)
        ElseIf grd.CurrentRow IsNot Nothing AndAlso grd.CurrentRow.Index >= 0 Then
            rows.Add(m_data(grd.CurrentRow.Index).Row)
        ElseIf m_cursorIndex >= 0 AndAlso m_cursorIndex < m_data.Count Then
            rows.Add(m_data(m_cursorIndex).Row)
        End If
        If rows.Count = 0 Then Return
        If m_limitNum > 0 AndAlso rows.Count > m_limitNum Then rows.RemoveRange(m_limitNum, rows.Count - m_limitNum)

        Dim cols As New List(Of String)
        ' The text before "->" names the list field. An unknown field gives an empty column name,
        ' which later yields "" in that position.
        For Each pair As String In Split(m_listFill, ",")
            If pair = "" Then Continue For
            Dim fld As CESType_ListFld = m_list.ListFld(Split(pair, "->")(0))
            cols.Add(If(fld Is Nothing, "", IIf(String.IsNullOrEmpty(fld.DispName), fld.FldName, fld.DispName)))
        Next
        ' Without listFill, the field marked IsReturnText is returned; if there is none, the first
        ' data column after any _rowNum is returned.
        If cols.Count = 0 Then
            Dim rtn As CESType_ListFld = m_list.ListFlds.Find(Function(f) f.IsReturnText)
            cols.Add(If(rtn Is Nothing, m_data.Table.Columns(If(m_data.Table.Columns(0).ColumnName = "_rowNum", 1, 0)).ColumnName, IIf(String.IsNullOrEmpty(rtn.DispName), rtn.FldName, rtn.DispName)))
        End If

        Dim sep As String = IIf(String.IsNullOrEmpty(m_separator), ",", m_separator)
        ' In merge fill, two rows with "A" and "B" and no separator give (i, 0) = "A,B".
        If m_isMergeFill Then ReDim m_selectedItems(cols.Count - 1, 0) Else ReDim m_selectedItems(cols.Count - 1, rows.Count - 1)
        For i As Integer = 0 To cols.Count - 1
            For r As Integer = 0 To rows.Count - 1
                ' Values go through GetColName, so thumbnail columns return picture keys rather
                ' than bytes.
                Dim v As String = If(m_data.Table.Columns.Contains(cols(i)), GetColName(rows(r)(cols(i))), "")
                If m_isMergeFill Then
                    m_selectedItems(i, 0) = IIf(r = 0, v, m_selectedItems(i, 0) & sep & v)
                Else
                    m_selectedItems(i, r) = v
                End If
            Next
        Next
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
End Namespace
