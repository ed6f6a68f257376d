Public Class FltDbg
    <Fact>
    Public Sub Dbg()
        Dim dt As New DataTable
        dt.Columns.Add("Name", GetType(String)) : dt.Rows.Add("a")
        Dim f As New frmPub_DataGrid
        f.SetDataSource(dt)
        Dim g As ControlLibrary.MyGrid = FilterTests.Ctl(f, "Grid")
        Dim a = g.ColumnCount
        f.SetColNames("X")
        Dim b = g.Columns(0).HeaderText
        f.Show() : Application.DoEvents()
        IO.File.WriteAllText("/tmp/flt-dbg.out", a & " " & b & " after=" & g.ColumnCount & " " & g.Columns(0).HeaderText & " same=" & (g.Columns(0).HeaderText = b))
    End Sub
End Class
