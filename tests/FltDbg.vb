Public Class FltDbg
    <Fact>
    Public Sub Dbg()
        Dim f As New Form, u As New ExcelUI.uo_DataFilter With {.Dock = DockStyle.Fill}
        f.Controls.Add(u)
        u.Init("<tabs><tab id='5' name='T'><fld id='11' name='A' dataType='2'/><fld id='12' name='B' dataType='1'/></tab></tabs>", "", CesEnum_FilterType.CesTmp, False)
        f.Show()
        Dim g As ControlLibrary.MyGrid = CType(FilterTests.Ctl(u, "grd"), ControlLibrary.MyGrid)
        g.Value(0, 5) = 8 : g.Text(0, 6) = "ab" : g.Value(1, 5) = 1 : g.Text(1, 6) = "3"
        CType(FilterTests.Ctl(u, "ChkAdv"), CheckBox).Checked = True
        g.Text(0, 1) = "("
        Console.WriteLine("L0=[" & g.Text(0, 1) & "] R1=[" & g.Text(1, 8) & "] fv=" & CStr(g.FormattedValue(1, 5)) & " cell=" & g.Rows(1).Cells(g.ColumnIndex(5)).GetType().Name & " items=" & CType(g.Columns(g.ColumnIndex(5)), DataGridViewComboBoxColumn).Items.Count & " vt=" & g.Rows(1).Cells(g.ColumnIndex(5)).Value.GetType().Name)
        Dim x As String = ""
        Console.WriteLine(u.BuildFilterXml(x) & " " & x)
    End Sub
End Class
