Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' The filter editor (uo_DataFilter) building its filter XML and reading it back, and the paged
''' data grid (Uo_PageData) with its sum row and its attachment list; then the operator, bracket and paging rules.
''' </summary>
Public Class FilterTests
    Implements IDisposable

    Private ReadOnly opened As New List(Of Form)

    Public Sub Dispose() Implements IDisposable.Dispose
        opened.ForEach(Sub(f) f.Close())
    End Sub

    Private Const Tabs As String = "<tabs><tab id='5' name='T'><fld id='11' name='A' dataType='2'/><fld id='12' name='B' dataType='1'/>" &
                                   "<fld id='13' name='C' dataType='1'/><fld id='14' name='D' dataType='1'/></tab></tabs>"

    Friend Shared Function Ctl(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o, Nothing)
    End Function

    ''' <summary>A filter editor on a shown form, started with tabs and filter.</summary>
    Private Function NewFilter(ByVal filter As String) As ExcelUI.uo_DataFilter
        Dim f As New Form, u As New ExcelUI.uo_DataFilter With {.Dock = DockStyle.Fill}
        f.Controls.Add(u) : opened.Add(f)
        u.Init(Tabs, filter, CesEnum_FilterType.CesTmp, False)
        f.Show()
        Return u
    End Function

    ''' <summary>Sets operator, V1 and V2 of a row (grid columns 5, 6, 7).</summary>
    Private Shared Sub SetCond(ByVal u As ExcelUI.uo_DataFilter, ByVal row As Integer, ByVal op As CESEnum_CompOp, ByVal v1 As String, Optional ByVal v2 As String = "")
        Dim g As ControlLibrary.MyGrid = CType(Ctl(u, "grd"), ControlLibrary.MyGrid)
        g.Value(row, 5) = CInt(op) : g.Text(row, 6) = v1 : g.Text(row, 7) = v2
    End Sub

    ''' <summary>A started timer that closes each error box the code under test shows.</summary>
    Private Shared Function ErrorBoxCloser() As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If TypeOf f Is frmPub_EchoError Then f.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Function Conds(ByVal xml As String) As Xml.XmlElement
        Dim d As New Xml.XmlDocument
        d.LoadXml(xml)
        Return d.DocumentElement
    End Function

    <Fact>
    Public Sub DataFilter_BuildsXmlFromConditionsAndLoadsItBack()
        Dim u = NewFilter("")
        Dim x As String = ""
        SetCond(u, 0, CESEnum_CompOp.CS_Contain, "ab")
        SetCond(u, 1, CESEnum_CompOp.CS_Greater_Eq, "3")
        Assert.True(u.BuildFilterXml(x))
        Dim root = Conds(x)
        Assert.Equal("and", root.GetAttribute("op"))
        Assert.Equal(2, root.ChildNodes.Count)
        Dim c0 = CType(root.ChildNodes(0), Xml.XmlElement), c1 = CType(root.ChildNodes(1), Xml.XmlElement)
        Assert.Equal({"T", "A", "5", "11", "8", "like", "ab"}, {"rtTName", "rtfName", "rttId", "rtfId", "op", "op1", "v1"}.Select(Function(a) c0.GetAttribute(a)).ToArray())
        Assert.Equal({"B", "4", ">=", "3"}, {"rtfName", "op", "op1", "v1"}.Select(Function(a) c1.GetAttribute(a)).ToArray())
        Dim y As String = ""
        Assert.True(NewFilter(x).BuildFilterXml(y))
        Assert.Equal(x, y)
    End Sub

    <Fact>
    Public Sub DataFilter_KeepsValuelessOperatorsAndDropsIncompleteRows()
        Dim u = NewFilter("")
        Dim x As String = ""
        SetCond(u, 0, CESEnum_CompOp.CS_not_null, "")
        SetCond(u, 1, CESEnum_CompOp.CS_Equal, "")
        SetCond(u, 2, CESEnum_CompOp.CS_Between_Equal, "1")
        SetCond(u, 3, CESEnum_CompOp.CS_Between_Equal, "1", "5")
        Assert.True(u.BuildFilterXml(x))
        Dim root = Conds(x)
        Assert.Equal({"A:is not null:", "D:between:5"}, root.ChildNodes.Cast(Of Xml.XmlElement).Select(Function(c) c.GetAttribute("rtfName") & ":" & c.GetAttribute("op1") & ":" & c.GetAttribute("v2")).ToArray())
        Assert.Equal("and", root.GetAttribute("op"))
        ' The count operator takes a sign and a whole number.
        SetCond(u, 1, CESEnum_CompOp.CS_count, ">=2")
        Assert.True(u.BuildFilterXml(x))
        Assert.Equal("count", Conds(x).ChildNodes(1).Attributes("op1").Value)
    End Sub

    <Fact>
    Public Sub DataFilter_AdvancedModeSavesBracketsAndLogicAndRefusesUnmatched()
        Dim u = NewFilter("")
        Dim g As ControlLibrary.MyGrid = CType(Ctl(u, "grd"), ControlLibrary.MyGrid)
        SetCond(u, 0, CESEnum_CompOp.CS_Contain, "ab")
        SetCond(u, 1, CESEnum_CompOp.CS_Equal, "3")
        CType(Ctl(u, "ChkAdv"), CheckBox).Checked = True
        Assert.Equal(2, g.RowCount)
        g.Text(0, 1) = "(" : g.Value(0, 9) = "or" : g.Text(1, 8) = ")"
        Dim x As String = ""
        Assert.True(u.BuildFilterXml(x))
        Dim root = Conds(x)
        Assert.False(root.HasAttribute("op"))
        Assert.Equal({"(||or", "|)|and"}, root.ChildNodes.Cast(Of Xml.XmlElement).Select(Function(c) c.GetAttribute("leftBracket") & "|" & c.GetAttribute("rightBracket") & "|" & c.GetAttribute("logic")).ToArray())
        ' An unmatched bracket is refused (its message box is closed here).
        g.Text(1, 8) = ""
        Dim t As Timer = ErrorBoxCloser()
        Dim z As String = ""
        Assert.False(u.BuildFilterXml(z))
        t.Stop()
        Dim back = NewFilter(x), y As String = ""
        Assert.True(back.AdvChecked())
        Assert.True(back.BuildFilterXml(y))
        Assert.Equal(x, y)
    End Sub

    <Fact>
    Public Sub DataFilter_AddedFieldsTakeClickedPickedAndTypedValues()
        Dim u = NewFilter("")
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms.OfType(Of frmDat_SelectFlds)().FirstOrDefault()
                               If d Is Nothing OrElse Not d.Visible Then Exit Sub
                               t.Stop()
                               TestSession.ClickCell(Ctl(d, "grd"), 0, 0) : TestSession.ClickCell(Ctl(d, "grd"), 1, 0)
                               CType(Ctl(d, "btnOk"), Button).PerformClick()
                           End Sub
        t.Start()
        CType(Ctl(u, "btnAdd"), Button).PerformClick()
        Dim g As ControlLibrary.MyGrid = CType(Ctl(u, "grd"), ControlLibrary.MyGrid)
        TestSession.ClickCell(g, 0, g.ColumnIndex(6))
        TestSession.Type(u.FindForm(), "ab")
        TestSession.ClickCell(g, 1, g.ColumnIndex(5))
        CType(g.EditingControl, ComboBox).SelectedIndex = 2
        TestSession.ClickCell(g, 1, g.ColumnIndex(6))
        TestSession.Type(u.FindForm(), "3")
        TestSession.ClickCell(g, 0, g.ColumnIndex(6))
        Dim x As String = ""
        Assert.True(u.BuildFilterXml(x))
        Assert.Equal({"A:like:ab", "B:>:3"}, Conds(x).ChildNodes.Cast(Of Xml.XmlElement).Select(Function(c) c.GetAttribute("rtfName") & ":" & c.GetAttribute("op1") & ":" & c.GetAttribute("v1")).ToArray())
    End Sub

    Private Function NewPageData() As Uo_PageData
        Dim f As New Form With {.Width = 600, .Height = 400}, p As New Uo_PageData With {.Dock = DockStyle.Fill}
        f.Controls.Add(p) : f.Show() : opened.Add(f)
        Return p
    End Function

    ''' <summary>Clicks the first row's cell of AddCol column col, then the pop button the form lays over it.</summary>
    Private Shared Sub ClickPopButton(ByVal p As Uo_PageData, ByVal col As Integer)
        TestSession.ClickCell(p.dataGrid, 0, p.dataGrid.ColumnIndex(col))
        Dim pop As Control = p.dataGrid.Controls.OfType(Of Panel)().SelectMany(Function(x) x.Controls.OfType(Of ControlLibrary.DataGridViewPopButtonEditingControl)()).Single()
        CType(pop.Controls.OfType(Of Button)().Single(Function(b) b.Text = "..."), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub PageData_ShowsTableWithSumRow()
        Dim p = NewPageData()
        Dim dt As New DataTable
        dt.Columns.Add("Name", GetType(String)) : dt.Columns.Add("Amt", GetType(Decimal))
        dt.Rows.Add("a", 10.5D) : dt.Rows.Add("b", 20D) : dt.Rows.Add("c", 30D)
        p.MultiChecked = True
        p.ShowData(dt, tabName:="T", pageSize:=10, recordNum:=3)
        Assert.Equal(3, p.dataGrid.RowCount)
        For r As Integer = 0 To 2 : p.dataGrid.Checked(r) = True : Next
        Dim s As String = ""
        Assert.True(p.Statistic(0, s, True))
        Dim sg As ControlLibrary.MyGrid = CType(Ctl(p, "StatisticGrid"), ControlLibrary.MyGrid)
        Dim amt As Integer = p.dataGrid.Columns("Amt").Index
        Assert.Equal(p.dataGrid.ColumnCount, sg.ColumnCount)
        ' The copy of the check column has a cell template, which .NET asks of every column a grid takes.
        Assert.NotNull(sg.Columns(0).CellTemplate)
        Assert.EndsWith("60.5", sg.Columns(amt).HeaderText)
        Assert.Equal("", sg.Columns(amt - 1).HeaderText)
        Assert.Equal("Amt", p.dataGrid.Columns(amt).HeaderText)
        Assert.Contains("60.5", s)
    End Sub

    <Fact>
    Public Sub PageData_ClickOnABoxOrACellTicksTheRowOnce()
        Dim p = NewPageData()
        Dim dt As New DataTable
        dt.Columns.Add("Name") : dt.Rows.Add("a") : dt.Rows.Add("b")
        p.ShowData(dt)
        p.MultiChecked = True
        TestSession.ClickCell(p.dataGrid, 0, 0)
        TestSession.ClickCell(p.dataGrid, 1, 1)
        Assert.Equal({True, True}, {p.dataGrid.Checked(0), p.dataGrid.Checked(1)})
    End Sub

    <Fact>
    Public Sub PageData_LinkCellReportsItsStoredValueBesideTheCheckColumn()
        Dim p = NewPageData()
        Dim got As New List(Of String)
        AddHandler p.CellEnter, Sub(r, c, v, style) If style = CESEnum_PicOrLink.ELink Then got.Add(v)
        Dim dt As New DataTable
        dt.Columns.Add("Name") : dt.Columns.Add("Link")
        dt.Rows.Add("a", "L-100")
        p.MultiChecked = True
        p.ShowData(dt, linkCols:="2", linkNos:=New String(,) {{"#1"}})
        p.dataGrid.CurrentCell = p.dataGrid(p.dataGrid.ColumnIndex(2), 0)
        Assert.Equal({"L-100"}, got)
    End Sub

    <Fact>
    Public Sub PageData_PictureCellOpensItsPopButtonOnClick()
        Dim p = NewPageData()
        Dim popups As New List(Of String)
        AddHandler p.PageDataPopup, Sub(r, c) popups.Add(r & "," & c)
        Dim dt As New DataTable
        dt.Columns.Add("Name") : dt.Columns.Add("Doc")
        dt.Rows.Add("a", "")
        p.ShowData(dt, picCols:="2")
        ' The form's own pop button over the clicked picture cell (no picture stored) hands the click to the host.
        ClickPopButton(p, 2)
        Assert.Equal({"0,2"}, popups)
    End Sub

    <Fact>
    Public Sub PageData_AttachmentListShowsTheArchivesFilesAndTakesClicks()
        ' An archive of attachments as Uo_PageData hands it to the file list (a folder entry and a file).
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "pf" & Guid.NewGuid().ToString("N").Substring(0, 8))
        IO.Directory.CreateDirectory(dir)
        IO.File.WriteAllText(IO.Path.Combine(dir, "a.txt"), "A")
        Dim zipPath As String = IO.Path.Combine(dir, "files(1).zip")
        Dim z As ICSharpCode.SharpZipLib.Zip.ZipFile = ICSharpCode.SharpZipLib.Zip.ZipFile.Create(zipPath)
        z.BeginUpdate() : z.AddDirectory("sub") : z.Add(IO.Path.Combine(dir, "a.txt"), "a.txt") : z.CommitUpdate() : z.Close()
        Dim frm As New frmRun_PopFiles, names As New List(Of String), others As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim top As Form = If(Application.OpenForms.Count = 0, frm, Application.OpenForms(Application.OpenForms.Count - 1))
                               If top IsNot frm Then others.Add(top.GetType().Name) : top.Close()
                           End Sub
        AddHandler frm.Shown, Sub()
                                  Dim g As ControlLibrary.MyGrid = CType(frm.Controls.Find("grd", True)(0), ControlLibrary.MyGrid)
                                  For r As Integer = 0 To g.RowCount - 1 : names.Add(g.Text(r, 2)) : Next
                                  TestSession.ClickCell(g, 0, g.ColumnIndex(2))
                                  Application.DoEvents()
                                  frm.Close()
                              End Sub
        t.Start()
        frm.ShowAndReturn(zipPath, "", "", False, False, "", False)
        t.Stop()
        IO.Directory.Delete(dir, True)
        Assert.Equal({"a.txt"}, names)
        Assert.Empty(others)
    End Sub

    <Fact>
    Public Sub PageData_RelatedDocButtonHandsTheHostTheRowNumberColumn()
        Dim p = NewPageData()
        Dim opened As New List(Of String)
        AddHandler p.OpenLinkCase, Sub(r, c, info) opened.Add(r & "," & c)
        Dim dt As New DataTable
        dt.Columns.Add("Name") : dt.Columns.Add("Doc") : dt.Columns.Add("_rn")
        dt.Rows.Add("a", "D-1", "5")
        p.ShowData(dt, fldLinkCols:="0|2")
        Dim t As Timer = ErrorBoxCloser()
        ClickPopButton(p, 2)
        t.Stop()
        ' _rn holds the 1-based record number; the host gets it less one.
        Assert.Equal({"4,2"}, opened)
    End Sub

    <Fact>
    Public Sub PageData_PagingFigures()
        Dim p = NewPageData()
        p.SetPageInfo(True, 10)
        p.ShowPageInfo("T", 10, 25, 2)
        Assert.Equal({3, 2, 10}, {p.PageCount, p.CurrentPageIndex, p.PageSize})
        ' Header clicks sort in the grid only when all rows are on one page.
        Assert.False(p.dataGrid.AutoSort)
        p.ShowPageInfo("T", 10, 10, 1)
        Assert.Equal(1, p.PageCount)
        Assert.True(p.dataGrid.AutoSort)
    End Sub
End Class
