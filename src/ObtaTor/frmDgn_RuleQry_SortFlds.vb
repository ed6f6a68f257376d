' A modal dialog edits an ordered list of sort fields, passed in and handed back as XML: a root
' holding sort elements whose fld attribute is "table.column", with desc="1" for descending.
' ShowAndReturn stores the table names and the XML, then ShowDialog raises Load. Load fetches
' those tables' definitions and calls LoadData to build the grid. The user picks a table from a
' drop-down and a column from a popup list, and can add, delete and reorder rows. OK rebuilds the
' XML from the grid, and only then is it written back to the caller. Text comparison makes every =
' and <> on strings here case-insensitive.
Option Compare Text

Imports ControlLibrary
Imports lorraRio3.DbType
Imports EsBarcode
Imports ESCore3
Imports System.Xml
Imports lorraRio2

Namespace ObtaTor
Public Class frmDgn_RuleQry_SortFlds
    Inherits BaseDialogForm

    ''' <summary>
    ''' Holds the incoming sort XML until OK replaces it with the rebuilt string, which
    ''' ShowAndReturn then returns.
    ''' </summary>
    Private strxml As String = ""       '主返回值
    Private dts As String = ""          '可用的表
    Private tables As ESDBTables        '可用的表

    Sub New()
        MyBase.New()
        '在 InitializeComponent() 调用之后添加任何初始化。
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' 显示并返回结果
    ''' </summary>
    ''' <param name="dts">可用表名集合</param>
    ''' <param name="sort">排序／分组字段集合</param>
    ''' <remarks>排序字段attr:fld/desc</remarks>
    Public Overloads Function ShowAndReturn(ByVal dts As String, _
                                  ByRef sort As String) As DialogResult

        Me.dts = dts
        strxml = sort

        Dim dr As DialogResult
        dr = ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            ' The ByRef sort is only overwritten on OK, so cancelling leaves the caller's value as
            ' it was.
            sort = strxml
        End If
        Return dr

    End Function

    Private Sub frmDgn_RuleQry_SortFlds_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Dim repoT As New ESDBTableRepo
            repoT.Connect(SessionContext.ConnState, "", "")
            ' With no table names the collection stays empty, so LoadData sets no table drop-down.
            If String.IsNullOrEmpty(Me.dts) Then
                Me.tables = New ESDBTables
            Else
                Me.tables = repoT.GetAll(New CESType_FilterTable With {.dtNames = Me.dts}, True, True)
            End If
            '装入数据
            LoadData()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    ''' <summary>
    ''' 装入数据
    ''' </summary>
    Private Sub LoadData()
        '列初始化
        grd.AutoSort = False
        With grd
            ' Text and SetDropDown take column numbers counted from 1 here: 1 is the table, 2 the
            ' column name and 3 the order; the fourth column has zero width.
            .AddCol(DpiScaler.LocalizeText("R59917", "表名"), 150, MyGrid.CESEnum_GridColEditStyle.CboList, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R59918", "列名"), 150, MyGrid.CESEnum_GridColEditStyle.BtnPopup, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R39967", "排序"), 80, MyGrid.CESEnum_GridColEditStyle.CboList, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol("t", 0, MyGrid.CESEnum_GridColEditStyle.Input, MyGrid.CESEnum_GridColDataType.Text, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            ' One blank row is shown by default; when XML is present, RowCount is reset to the
            ' number of sort nodes.
            .RowCount = 1
            .SetRow(0, "", "", 0)
        End With
        Dim cbo As ArrayList
        cbo = New ArrayList
        ' Ascending is stored as 0 and descending as 1, and OK writes desc="1" only when cell 3
        ' reads "1".
        cbo.Add(New CboItem(DpiScaler.LocalizeText("R39968", "升序"), 0))
        cbo.Add(New CboItem(DpiScaler.LocalizeText("R39969", "降序"), 1))
        grd.SetDropDown(3, cbo)
        cbo = New ArrayList
        For Each table As ESDBTable In Me.tables
            cbo.Add(New CboItem(table.Name))
        Next
        If cbo.Count <> 0 Then
            grd.SetDropDown(1, cbo)
        End If
        Dim xdoc As New XmlDocument
        Dim root As XmlElement
        Dim i As Integer = -1
        If strxml <> "" Then
            ' With no resolver, LoadXml does not fetch external resources referenced by the
            ' string.
            xdoc.XmlResolver = Nothing
            xdoc.LoadXml(strxml)
            root = xdoc.DocumentElement
            grd.RowCount = root.ChildNodes.Count
            For Each node As XmlElement In root.ChildNodes
                Dim tmps() As String
                ' The fld attribute must contain a dot: "Orders.Amount" gives "Orders" and
                ' "Amount". A value without one fails on tmps(1), and the Load handler reports the
                ' error. Parts after a second dot are dropped.
                tmps = Split(node.GetAttribute("fld"), ".")
                Dim fld As String = tmps(0)             '字段信息
                Dim fldn As String = tmps(1)
                Dim desc As Boolean = (node.GetAttribute("desc") = "1")
                i = i + 1
                grd.SetRow(i, fld, fldn, IIf(desc, 1, 0))
            Next
            ' Delete is enabled only when the first loaded row names a table.
            btnDel.Enabled = False
            If grd.RowCount > 0 AndAlso grd.Text(0, 1) <> "" Then
                btnDel.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try
            grd.RowCount = grd.RowCount + 1
            grd.SetRow(grd.RowCount - 1, "", "", 0)
            btnDel.Enabled = True
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click

        Try
            If grd.RowCount = 0 Then Exit Sub
            ' Removing a row also drops it from SelectedRows, so walking from the last selected
            ' item down keeps the lower positions valid.
            For i As Long = grd.SelectedRows.Count - 1 To 0 Step -1
                grd.Rows.RemoveAt(grd.SelectedRows.Item(CInt(i)).Index)
            Next
            If grd.RowCount = 0 Then
                btnDel.Enabled = False
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    ''' <summary>
    ''' When a row's table changes, its column name is kept only if the newly chosen table has a
    ''' field with that name; otherwise it is cleared. For example, "Amount" survives a switch to a
    ''' table with an Amount field. It is also cleared when no table matches NewValue.
    ''' </summary>
    Private Sub grd_SelectedIndexChanged(ByVal RowIndex As Integer, ByVal ColIndex As Integer, ByVal Value As Object, ByVal NewValue As String) Handles grd.SelectedIndexChanged

        '检验输入
        If ColIndex <> 1 Then Exit Sub  '仅当表名输入时, 检查表中列, 对于英文的情况
        If String.IsNullOrEmpty(grd.Text(RowIndex, 2)) Then Exit Sub
        Dim fldn As String = grd.Text(RowIndex, 2)
        For Each table As ESDBTable In Me.tables
            If table.Name <> NewValue Then Continue For
            For Each fld As ESDBField In table.Fields
                If fldn = fld.Name Then Exit Sub
            Next
            Exit For
        Next
        '清空
        grd.Text(RowIndex, 2) = ""

    End Sub

    Private Sub grd_popClear(ByVal row As Integer, ByVal col As Integer) Handles grd.popClear
        ' Clears the column name of the current row; the row and col arguments are not used.
        grd.Text(grd.CurrentRowIndex, 2) = ""
    End Sub

    Private Sub grd_popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles grd.popup

        Try
            ' Column names already used with the same table in other rows are gathered, so the
            ' picker does not offer them twice.
            Dim tblName As String = grd.Text(grd.CurrentRowIndex, 1)
            If String.IsNullOrEmpty(tblName) Then Exit Sub
            Dim list As New List(Of String)
            For i As Integer = 0 To grd.RowCount - 1
                If grd.Text(i, 1) = tblName AndAlso i <> grd.CurrentRowIndex Then
                    list.Add(grd.Text(i, 2))
                End If
            Next
            Dim tableFlds As New DataTable
            tableFlds.Columns.Add(DpiScaler.LocalizeText("R59918", "列名"))
            Dim dr As DataRow
            '自定义字段
            Dim table As ESDBTable = Me.tables.Item(tblName)
            For Each fld As ESDBField In table.Fields
                If list.Contains(fld.Name) Then Continue For
                ' Virtual fields are left out of the picker.
                If fld.IsVirtual Then Continue For
                dr = tableFlds.NewRow
                dr.Item(0) = fld.Name
                tableFlds.Rows.Add(dr)
            Next
            '系统字段
            If Not String.IsNullOrEmpty(table.MapByRtIds) _
                AndAlso Not list.Contains(ExcelServerFieldNames.GetExcelServerFieldName(CESEnum_SysFld.SysRn)) Then
                dr = tableFlds.NewRow
                dr.Item(0) = ExcelServerFieldNames.GetExcelServerFieldName(CESEnum_SysFld.SysRn)
                tableFlds.Rows.Add(dr)
            End If
            ' When every column is already used or none exist, no picker opens.
            If tableFlds.Rows.Count = 0 Then Exit Sub
            Dim frm As New frmPub_SearchGrid
            frm.SetHeader(DpiScaler.LocalizeText("R59919", "选择字段"))
            ' The picker reports its choice through OkHandler rather than through the return value
            ' of ShowAndReturn.
            AddHandler frm.OkHandler, AddressOf OkHandler
            frm.ShowAndReturn(tableFlds, "", False)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    Private Sub OkHandler(ByVal grd As ControlLibrary.MyGrid)
        ' Copies column 1 of the picker's current row into the column-name cell of this grid's
        ' current row.
        Me.grd.Text(Me.grd.CurrentRowIndex, 2) = grd.Text(grd.CurrentRowIndex, 1)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        Try
            '重新构造排序字段串.
            Dim xdoc As New XmlDocument
            Dim root As XmlElement
            Dim child As XmlElement
            Dim fld As String
            Dim fldn As String
            ' Rows missing a table or a column are skipped. For example, rows Orders/Amount
            ' (descending) plus a blank row give <sorts><sort fld="Orders.Amount" desc="1"
            ' /></sorts>. If no rows qualify, the result is an empty string rather than an empty
            ' root.
            root = xdoc.CreateElement("sorts")
            For i As Integer = 0 To grd.RowCount - 1
                fld = grd.Text(i, 1)
                fldn = grd.Text(i, 2)
                '过滤空行
                If String.IsNullOrEmpty(fld) Then Continue For
                If String.IsNullOrEmpty(fldn) Then Continue For
                child = xdoc.CreateElement("sort")
                child.SetAttribute("fld", fld & "." & fldn)
                If grd.Text(i, 3) = "1" Then child.SetAttribute("desc", "1")
                root.AppendChild(child)
            Next
            If root.ChildNodes.Count > 0 Then
                strxml = root.OuterXml
            Else
                strxml = ""
            End If
            ' Setting OK is what lets ShowAndReturn copy strxml back to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without setting OK, so the caller's sort string is kept.
        Me.Close()
    End Sub

    '移动后处理
    Private Sub MovedRow()
        ' With fewer than two rows, nothing can move. Otherwise Up is enabled unless the selection
        ' starts at row 0, and Down unless it ends at the last row.
        If grd.RowCount < 2 Then
            btnUp.Enabled = False
            btnDown.Enabled = False
            Exit Sub
        End If
        btnUp.Enabled = grd.FristSelectedRowIndex > 0
        btnDown.Enabled = grd.LastSelectedRowIndex < grd.RowCount - 1
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click

        grd.UpRow(-1)
        ' The move buttons are refreshed after each move so they match the new position of the
        ' selection.
        MovedRow()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click

        grd.DownRow(-1)
        MovedRow()
    End Sub

End Class
End Namespace
