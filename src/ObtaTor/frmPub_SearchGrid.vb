' Shows a DataTable in a modal grid so the user can pick rows. ShowAndReturn stores the table, the
' hidden-column list and the sort flag in fields. The Load handler uses those fields to fill
' ResultGrid and attach it to SearchBox. Results do not come back as a return value: the OkHandler
' and OperHandler events hand the grid itself to subscribers.
Namespace ObtaTor
Public Class frmPub_SearchGrid
    Public Event OkHandler(ByVal Grid As ControlLibrary.MyGrid)
    Public Event OperHandler(ByVal Grid As ControlLibrary.MyGrid)
    Private MultiSelect As Boolean

    Private data_source As DataTable
    Private hiddenCols As String = ""
    Private colSort As Boolean = False

    ''' <summary>
    ''' 参数：
    '''     hiddenCols  要隐藏的列数字 比如 1,2,3
    '''     colSort  true 表示 列可以拖动，否则不行
    '''  使用方法：
    '''     Dim win As New frmPub_SearchGrid
    '''     win.SetHeader("物料信息")
    '''     If win.ShowAndReturn(dt, "1,2") = DialogResult.OK Then
    '''       
    '''     End If
    ''' </summary>
    ''' <param name="dt"></param>
    ''' <param name="hiddenCols"></param>
    ''' <param name="sort"></param>
    ''' <remarks></remarks>
    Public Overloads Function ShowAndReturn(ByVal dt As DataTable, Optional ByVal hiddenCols As String = "", Optional ByVal sort As Boolean = False) As DialogResult
        data_source = dt
        Me.hiddenCols = hiddenCols
        Me.colSort = sort

        Dim ret As DialogResult
        ret = Me.ShowDialog()

        Return ret
    End Function
    Public Sub SetHeader(ByVal headerName As String)
        Me.Text = headerName
    End Sub
    Public Sub SetMultiSelect(ByVal flag As Boolean)
        MultiSelect = flag
    End Sub

    Private Sub SetDataSource(ByVal data As DataTable, Optional ByVal hiddenCols As String = "")
        ' With the sort flag set, unbound text columns are built by hand and rows are filled one
        ' by one; otherwise the grid's own SetDataSource binds the table.
        If Me.colSort Then
            ResultGrid.ClearCols()

            ResultGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
            ResultGrid.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None

            Dim i As Integer
            For i = 0 To data.Columns.Count - 1
                Dim aColumn As New DataGridViewTextBoxColumn
                ' Column numbers are checked 1-based: table column 0 is looked up as "1", so a
                ' hiddenCols of "1,2" targets the first two columns.
                If PubFunc.ItemExists(CStr(i + 1), hiddenCols, ",") Then
                    aColumn.Visible = False
                End If
                aColumn.HeaderText = data.Columns(i).ColumnName
                aColumn.ReadOnly = True
                ' Hidden columns are also made non-resizable.
                aColumn.Resizable = IIf(aColumn.Visible, DataGridViewTriState.True, DataGridViewTriState.[False])
                aColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                If data.Columns(i).DataType.Equals(System.Type.GetType("System.Decimal")) Then
                    aColumn.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                End If
                ResultGrid.Columns.Add(aColumn)
            Next

            Dim j As Integer
            For j = 0 To data.Rows.Count - 1
                ' A blank row is added first so that row j exists before SetRow fills it with that
                ' table row's values.
                ResultGrid.Rows.Add()
                ResultGrid.SetRow(j, data.Rows(j).ItemArray)
            Next

            ' The automatic sizing modes were set to None, so columns are sized once here, after
            ' all rows are added.
            ResultGrid.AutoResizeColumns()
        Else
            ResultGrid.SetDataSource(data, hiddenCols, "", SortOrder.None, Nothing, True, Nothing)
        End If

        ' The extra operation button is enabled only when the grid has at least one row, so it
        ' stays disabled for an empty table.
        OperButton.Enabled = ResultGrid.RowCount > 0
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '设置默认数据
        SetDataSource(data_source, Me.hiddenCols)
        ' MultiSelect is read here in Load, so SetMultiSelect only takes effect if it is called
        ' before ShowAndReturn.
        ResultGrid.MultiSelect = MultiSelect
        ResultGrid.ChkMultiSelect = MultiSelect
        ResultGrid.AllowDrop = Me.colSort
        SearchBox.Grid = ResultGrid
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Subscribers run before DialogResult is set and the form closes, so they read the grid
        ' while the user's selection is still in place.
        RaiseEvent OkHandler(ResultGrid)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Closing a modal form without setting DialogResult makes ShowDialog return Cancel, and
        ' OkHandler is not raised on this path.
        Me.Close()
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ResultGrid.CellDoubleClick
        ' A double-click acts as OK only in single-select mode and only on a data row; a header
        ' click gives a RowIndex of -1.
        If MultiSelect Then
            Exit Sub
        End If
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        cmdOk_Click(OkButton, New System.EventArgs)
    End Sub
    
    Private Sub btnOper_Click(sender As Object, e As EventArgs) Handles OperButton.Click
        RaiseEvent OperHandler(ResultGrid)
    End Sub
    ''' <summary>
    ''' Calling this shows the extra button; clicking it raises OperHandler without closing the
    ''' dialog.
    ''' </summary>
    Public Sub SetBtnOperText(ByVal txt As String)
        OperButton.Text = txt
        OperButton.Visible = True
    End Sub
End Class
End Namespace
