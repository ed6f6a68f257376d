Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' Standard data: the pickers and calls through their forms' entries (closed with their own
''' buttons), then the rules they rest on: auto-id numbering, trees from codes, list paging,
''' web-API JSON, barcodes.
''' </summary>
Public Class StdDataTests

    Private Shared Function M(ByVal o As Object, ByVal name As String) As Object
        Dim t As Type = o.GetType()
        Do
            Dim p As PropertyInfo = t.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(o, Nothing)
            Dim f As FieldInfo = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(o)
            t = t.BaseType
        Loop
    End Function

    Private Shared Sub Invoke(ByVal o As Object, ByVal method As String)
        o.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, New Object() {o, EventArgs.Empty})
    End Sub

    Private Shared mFailure As Exception
    Private Shared mClosed As New List(Of String)

    ''' <summary>Runs act once the dialog is up (closing any message it shows first, its type name kept in mClosed); a failure closes the dialog and Check rethrows it.</summary>
    Private Shared Sub WhenShown(ByVal frm As Form, ByVal act As Action(Of Form))
        Dim done As Boolean
        Dim t As New Timer With {.Interval = 200}
        mFailure = Nothing : mClosed.Clear()
        AddHandler t.Tick, Sub()
                               Dim top As Form = If(Application.OpenForms.Count = 0, Nothing, Application.OpenForms(Application.OpenForms.Count - 1))
                               If top IsNot Nothing AndAlso top IsNot frm Then mClosed.Add(top.GetType().Name) : top.Close() : Exit Sub
                               If Not frm.Visible Then Exit Sub
                               If done Then t.Stop() : Exit Sub
                               done = True
                               Try
                                   act(frm)
                               Catch ex As Exception
                                   mFailure = ex : frm.Close()
                               End Try
                           End Sub
        AddHandler frm.FormClosed, Sub() t.Stop()
        t.Start()
    End Sub

    Private Shared Sub Check()
        If mFailure IsNot Nothing Then Throw New Exception("in the dialog: " & mFailure.ToString)
    End Sub

    Private Shared Function Key() As String
        Return Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>A data table with code/name rows, described in es_dt/es_dtf; returns its id and the field ids.</summary>
    Private Shared Function NewTable(ByVal rows As String(,), ByRef codeFld As Integer, ByRef nameFld As Integer) As Integer
        Dim tb As String = "std_t" & Key()
        TestSession.Exec("create table " & tb & " (code varchar(20), name varchar(50))")
        For i As Integer = 0 To rows.GetUpperBound(0)
            TestSession.Exec("insert into " & tb & " values (?, ?)", rows(i, 0), rows(i, 1))
        Next
        TestSession.Exec("insert into es_dt (DtName, RealName, Created) values (?, ?, 1)", tb, tb)
        Dim dtId As Integer = CInt(TestSession.Dba.LastInsertId)
        TestSession.Exec("insert into es_dtf (DtId, FldName, RealName) values (?, 'code', 'code')", dtId)
        codeFld = CInt(TestSession.Dba.LastInsertId)
        TestSession.Exec("insert into es_dtf (DtId, FldName, RealName) values (?, 'name', 'name')", dtId)
        nameFld = CInt(TestSession.Dba.LastInsertId)
        Return dtId
    End Function

    Private Shared Function NewList(ByVal pageRows As String(,)) As ESStdList
        Dim codeFld, nameFld As Integer
        Dim l As New ESStdList With {.Name = "L" & Key()}
        l.Ds.DtId = NewTable(pageRows, codeFld, nameFld)
        l.AddListFld(New CESType_ListFld With {.FldId = codeFld, .FldName = "code", .DispName = "Code", .OrdType = CESEnum_OrdType.Asc})
        l.AddListFld(New CESType_ListFld With {.FldId = nameFld, .FldName = "name", .DispName = "Name", .IsReturnText = True})
        Return Saved(l)
    End Function

    ''' <summary>Stores the list and reads it back as the editors and the drop-down read it.</summary>
    Private Shared Function Saved(ByVal l As ESStdList) As ESStdList
        Dim r As New ESStdListRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.Add(l), r.ErrDescription)
        Return r.GetOne(l.Name)
    End Function

    <Fact>
    Public Sub ListDropdown_ReturnsCheckedRowsPerFillPair()
        TestSession.SignIn()
        Dim l As ESStdList = NewList({{"01", "Apple"}, {"02", "Pear"}, {"03", "Plum"}})
        Dim fill As String = l.ListFld(1).FldId & "->11," & l.ListFld(0).FldId & "->12"
        Dim items As String(,) = Nothing
        Dim frm As New frmRun_ListDropdown
        WhenShown(frm, Sub(f)
                           Dim g As ControlLibrary.MyGrid = M(f, "grd")
                           g.Checked(0) = True : g.Checked(2) = True
                           Invoke(f, "OkButton_Click")
                       End Sub)
        Dim res As DialogResult = frm.ShowAndReturn(0, 0, 300, 20, "", "", l.Name, "", "", fill, True, "", "", l, items)
        Check()
        Assert.Equal(DialogResult.OK, res)
        Assert.Equal({"Apple", "Plum"}, {items(0, 0), items(0, 1)})
        Assert.Equal({"01", "03"}, {items(1, 0), items(1, 1)})
    End Sub

    <Fact>
    Public Sub ListDropdown_LoadsTheNamedListWhenNoneIsGivenAndAppliesTheSpec()
        TestSession.SignIn()
        Dim l As ESStdList = NewList({{"01", "Apple"}, {"02", "Pear"}, {"03", "Plum"}})
        Dim items As String(,) = Nothing, shown As New List(Of String)
        Dim frm As New frmRun_ListDropdown
        WhenShown(frm, Sub(f)
                           Dim g As ControlLibrary.MyGrid = M(f, "grd")
                           For r As Integer = 0 To g.RowCount - 1 : shown.Add(g.Text(r, 2)) : Next
                           g.Checked(0) = True
                           Invoke(f, "OkButton_Click")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(0, 0, 300, 20, "", "", l.Name, "", "code <> '01'", l.ListFld(1).FldId & "->11", True, "", "", Nothing, items))
        Check()
        Assert.Equal({"Pear", "Plum"}, shown)
        Assert.Equal("Pear", items(0, 0))
    End Sub

    <Fact>
    Public Sub ListDropdown_ShowsAndReturnsTheRowsOfAListOnAView()
        Dim v As ESDBView = RuleTests.NewView(RuleTests.NewOrders())
        Dim l As New ESStdList With {.Name = "L" & Key()}
        l.Ds.DtId = v.Id : l.Ds.DtName = v.Name
        l.AddListFld(New CESType_ListFld With {.FldId = TemplateService.GetFlds(v.Id)(1).Id, .FldName = "Who", .DispName = "Who", .OrdType = CESEnum_OrdType.Asc, .IsReturnText = True})
        l = Saved(l)
        Dim items As String(,) = Nothing, rows As Integer
        Dim frm As New frmRun_ListDropdown
        WhenShown(frm, Sub(f)
                           Dim g As ControlLibrary.MyGrid = M(f, "grd")
                           rows = g.RowCount : g.Checked(2) = True
                           Invoke(f, "OkButton_Click")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(0, 0, 300, 20, "", "", l.Name, "", "", l.ListFld(0).FldId & "->11", True, "", "", l, items))
        Check()
        Assert.Equal(3, rows)
        Assert.Equal("b", items(0, 0))
    End Sub

    <Fact>
    Public Sub ListDropdown_ReturnsTheRowTickedByClick()
        TestSession.SignIn()
        Dim l As ESStdList = NewList({{"01", "Apple"}, {"02", "Pear"}})
        Dim items As String(,) = Nothing
        Dim frm As New frmRun_ListDropdown
        WhenShown(frm, Sub(f)
                           TestSession.ClickCell(M(f, "grd"), 1, 0)
                           Invoke(f, "OkButton_Click")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(0, 0, 300, 20, "", "", l.Name, "", "", l.ListFld(1).FldId & "->11", True, "", "", l, items))
        Check()
        Assert.Equal("Pear", items(0, 0))
    End Sub

    <Fact>
    Public Sub ListDropdown_ClickOnARowsTextTicksAndUnticksIt()
        TestSession.SignIn()
        Dim l As ESStdList = NewList({{"01", "Apple"}, {"02", "Pear"}})
        Dim ticks As New List(Of Boolean)
        Dim frm As New frmRun_ListDropdown
        WhenShown(frm, Sub(f)
                           Dim g As ControlLibrary.MyGrid = M(f, "grd")
                           TestSession.ClickCell(g, 1, 1) : ticks.Add(g.Checked(1))
                           TestSession.ClickCell(g, 1, 1) : ticks.Add(g.Checked(1))
                           f.Close()
                       End Sub)
        frm.ShowAndReturn(0, 0, 300, 20, "", "", l.Name, "", "", l.ListFld(1).FldId & "->11", True, "", "", l, Nothing)
        Check()
        Assert.Equal({True, False}, ticks)
    End Sub

    <Fact>
    Public Sub ListDropdown_FilterThenClickReturnsTheRow()
        TestSession.SignIn()
        Dim l As ESStdList = NewList({{"01", "Apple"}, {"02", "Pear"}})
        Dim items As String(,) = Nothing
        Dim frm As New frmRun_ListDropdown
        WhenShown(frm, Sub(f)
                           CType(M(f, "txtFilter"), Control).Focus()
                           TestSession.Type(f, "Pe")
                           TestSession.ClickCell(M(f, "grd"), 0, 1)
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(0, 0, 300, 20, "", "", l.Name, "", "", l.ListFld(1).FldId & "->11", False, "", "", l, items))
        Check()
        Assert.Equal("Pear", items(0, 0))
    End Sub

    <Fact>
    Public Sub ListDropdown_FilterMatchesColumnsWhoseNamesHoldSpacesAndNumbers()
        TestSession.SignIn()
        Dim tb As String = "std_t" & Key()
        TestSession.Exec("create table " & tb & " (name varchar(50), price decimal(18,4), doc longblob)")
        TestSession.Exec("insert into " & tb & " values ('Ann Lee', 12.5, ?), ('Bob Ma', 30, null)", New Byte() {1, 2})
        TestSession.Exec("insert into es_dt (DtName, RealName, Created) values (?, ?, 1)", tb, tb)
        Dim l As New ESStdList With {.Name = "L" & Key()}
        l.Ds.DtId = CInt(TestSession.Dba.LastInsertId)
        For Each c As String() In {({"name", "Full name"}), ({"price", "Price [net]"}), ({"doc", "Doc"})}
            TestSession.Exec("insert into es_dtf (DtId, FldName, RealName) values (?, ?, ?)", l.Ds.DtId, c(0), c(0))
            l.AddListFld(New CESType_ListFld With {.FldId = CInt(TestSession.Dba.LastInsertId), .FldName = c(0), .DispName = c(1)})
        Next
        l.ListFld(0).OrdType = CESEnum_OrdType.Asc
        l = Saved(l)
        Dim items As String(,) = Nothing, shown As New List(Of Integer)
        Dim frm As New frmRun_ListDropdown
        WhenShown(frm, Sub(f)
                           Dim g As ControlLibrary.MyGrid = M(f, "grd"), t As Control = M(f, "txtFilter")
                           t.Focus()
                           TestSession.Type(f, "Lee") : shown.Add(g.RowCount)
                           t.Text = "" : shown.Add(g.RowCount)
                           TestSession.Type(f, "30") : shown.Add(g.RowCount)
                           TestSession.ClickCell(g, 0, 0)
                       End Sub)
        Dim res As DialogResult = frm.ShowAndReturn(0, 0, 300, 20, "", "", l.Name, "", "", l.ListFld(0).FldId & "->11", False, "", "", l, items)
        Check()
        Assert.Equal(DialogResult.OK, res)
        Assert.Equal({1, 2, 1}, shown)
        Assert.Equal("Bob Ma", items(0, 0))
    End Sub

    <Fact>
    Public Sub ListDropdown_DownAndEnterPickTheRowWithoutEditingIt()
        TestSession.SignIn()
        Dim l As ESStdList = NewList({{"01", "Apple"}, {"02", "Pear"}, {"03", "Plum"}})
        Dim items As String(,) = Nothing, editing As Boolean = True
        Dim frm As New frmRun_ListDropdown
        ' Keys as the keyboard gives them to the grid: KeyDown, and for Enter the KeyPress after it.
        Dim key = Sub(g As Control, k As Keys)
                      GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, New Object() {New KeyEventArgs(k)})
                      If k = Keys.Enter Then GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, New Object() {New KeyPressEventArgs(ChrW(13))})
                  End Sub
        WhenShown(frm, Sub(f)
                           Dim g As ControlLibrary.MyGrid = M(f, "grd")
                           key(g, Keys.Down)
                           editing = g.IsCurrentCellInEditMode
                           key(g, Keys.Enter)
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(0, 0, 300, 20, "", "", l.Name, "", "", l.ListFld(1).FldId & "->11", False, "", "", l, items))
        Check()
        Assert.False(editing)
        Assert.Equal("Pear", items(0, 0))
    End Sub

    <Fact>
    Public Sub ListDropdown_AFailedLoadShowsTheErrorAndLeavesNoMouseHook()
        TestSession.SignIn()
        Dim frm As New frmRun_ListDropdown, shown As Boolean, reached As Boolean
        WhenShown(frm, Sub(f)
                           shown = True
                           f.Close()
                       End Sub)
        Assert.Equal(DialogResult.Cancel, frm.ShowAndReturn(0, 0, 300, 20, "", "", "L" & Key(), "", "", "", False, "", "", Nothing, Nothing))
        Check()
        ' The error is shown and the popup closes without showing an empty grid.
        Assert.Equal({"frmPub_EchoError"}, mClosed)
        Assert.False(shown)
        ' A mouse message after the return no longer reaches the popup's hook.
        AddHandler CType(M(frm, "m_hook"), NativeMethods.MouseHook).MouseEvent, Sub(t, p) reached = True
        Application.FilterMessage(New Message With {.Msg = &H201})
        Assert.False(reached)
    End Sub

    <Fact>
    Public Sub TreePicker_PreselectsAndJoinsBySplitChar()
        TestSession.SignIn()
        Dim t As New ESStdTree With {.Name = "T" & Key(), .SplitChar = ";"}
        t.ValSet.Add("Fruit", "F", "") : t.ValSet.Add("Apple", "F1", "F") : t.ValSet.Add("Pear", "F2", "F")
        Dim r As New ESStdTreeRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.Add(t), r.ErrDescription)
        Dim sel As String = "Apple;Pear"
        Dim frm As New TreePickerDialog
        WhenShown(frm, Sub(f) CType(M(f, "cmdOk"), Button).PerformClick())
        Assert.Equal(DialogResult.OK, frm.ShowPicker("", t.Name, "", 0, "", Nothing, sel, True, True))
        Assert.Equal("Apple;Pear", sel)
    End Sub

    <Fact>
    Public Sub PopApi_CallsTheStoredUrlWithMethodHeadersAndBody()
        TestSession.SignIn()
        Dim port As Integer = 18000 + New Random().Next(1000)
        Dim got As String = ""
        Using lsn As New Net.HttpListener
            lsn.Prefixes.Add("http://127.0.0.1:" & port & "/")
            lsn.Start()
            lsn.BeginGetContext(Sub(ar)
                                    Dim c = lsn.EndGetContext(ar)
                                    Using rd As New IO.StreamReader(c.Request.InputStream)
                                        got = c.Request.HttpMethod & " " & c.Request.Url.PathAndQuery & " " & c.Request.Headers("X-Key") & " " & rd.ReadToEnd
                                    End Using
                                    Dim b() As Byte = Text.Encoding.UTF8.GetBytes("{""code"":""0"",""msg"":""done""}")
                                    c.Response.OutputStream.Write(b, 0, b.Length) : c.Response.Close()
                                End Sub, Nothing)
            Dim api As New ESWebApi With {.Name = "A" & Key(), .ApiUrl = "http://127.0.0.1:" & port & "/orders/{id}", .Method = "PUT"}
            Assert.True(api.JsonValueTraverse("{""qty"":1}", True))
            Assert.True(api.JsonValueTraverse("{""code"":""0"",""msg"":""""}", False))
            api.RequestTabs(0).Flds(0).DefaultVal = "5" : api.RequestTabs(0).Flds(0).IgnoreQuotation = True
            api.ResponseTabs(0).Flds.GetFldByPath("code").SuccCode = "0"
            api.PathParams = New ESWebApiTab("pathParam", CESEnum_WebApiTabType.Params)
            api.PathParams.Flds.Add(New ESWebApiFld("{id}") With {.DefaultVal = "7"})
            api.RequestHeaders = New ESWebApiTab("headers", CESEnum_WebApiTabType.Params)
            api.RequestHeaders.Flds.Add(New ESWebApiFld("X-Key") With {.DefaultVal = "k1"})
            Dim r As New ESWebApiRepo
            r.Connect(SessionContext.ConnState)
            Assert.True(r.Add(api), r.ErrDescription)
            Assert.Equal("{""code"":""0"",""msg"":""done""}", r.Execute(api.Name))
            Assert.Equal("PUT /orders/7 k1 {""qty"":5.0}", got)
        End Using
    End Sub

    <Fact>
    Public Sub PopSign_TabletCaptureReturnsTheImage()
        Dim s As ESCore3.ESLogin = TestSession.SignIn()
        SessionContext.ConnState.loginInfo.workDir = IO.Path.GetTempPath()
        Dim id As Integer = -1, name As String = "", path As String = ""
        Dim frm As New frmRun_PopSign
        WhenShown(frm, Sub(f) CType(M(f, "OkButton"), Button).PerformClick())
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(False, True, id, name, path))
        Assert.Equal(0, id)
        Assert.True(IO.File.Exists(path), path)
    End Sub

    <Fact>
    Public Sub PopDate_ReturnsTheDateOnOk()
        TestSession.SignIn()
        Dim v As String = "2024-03-05"
        Dim frm As New frmRun_Date
        WhenShown(frm, Sub(f) CType(M(f, "cmdOk"), Button).PerformClick())
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(0, 0, v, CESEnum_TimeFmt.PureDate))
        Assert.Equal(#3/5/2024#, CDate(v))
    End Sub

    <Fact>
    Public Sub PopDate_KeepsAPureTimeGiven()
        TestSession.SignIn()
        Dim v As String = "9:30:15"
        Dim frm As New frmRun_Date
        WhenShown(frm, Sub(f) CType(M(f, "cmdOk"), Button).PerformClick())
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(0, 0, v, CESEnum_TimeFmt.PureTime))
        Assert.Equal("1899-12-30 9:30:15", v)
    End Sub

    <Fact>
    Public Sub PopOcr_FillsHeaderAndLineItems()
        TestSession.SignIn()
        TestSession.Exec("insert into es_home (HomeId, TencentCloudId, TencentCloudKey) values (1, 'id', 'key') on duplicate key update TencentCloudId = 'id', TencentCloudKey = 'key'")
        Dim name As String = "O" & Key()
        TestSession.Exec("insert into es_std (std_type, name, spec) values (?, ?, ?)", CInt(CESEnum_StdType.StdOcr), name,
            "<ESStdOCR><OCRType>T0</OCRType><ResultParts><ESOCRPart><PartId>1</PartId><PartName>InvoiceNo</PartName><PartType>0</PartType></ESOCRPart>" &
            String.Concat({"LineNo", "Name", "Spec", "Unit", "Quantity", "UnitPrice", "Amount", "TaxRate", "Tax"}.Select(Function(n) "<ESOCRPart><PartName>" & n & "</PartName><PartType>1</PartType></ESOCRPart>")) & "</ResultParts></ESStdOCR>")
        Dim img As String = IO.Path.GetTempFileName()
        IO.File.WriteAllLines(img & ".txt", {"InvoiceNo=A123", "|1|Pen|||2|3|6|13%|0.78"})
        Dim r As New ESStdOCRRepo
        r.Connect(SessionContext.ConnState)
        Dim frm As New frmRun_PopOcr
        Dim no As String = "", line As String = ""
        WhenShown(frm, Sub(f)
                           f.GetType().GetField("FilePath", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, img)
                           CType(M(f, "RecognizeButton"), Button).PerformClick()
                           no = CStr(CType(M(f, "MainResultGrid"), ControlLibrary.MyGrid).Rows(0).Cells(1).Value)
                           line = CStr(CType(M(f, "DetailResultGrid"), ControlLibrary.MyGrid).Rows(0).Cells(1).Value)
                           f.Close()
                       End Sub)
        frm.ShowAndReturn(r.GetOne(name))
        Check()
        Assert.Equal({"A123", "Pen"}, {no, line})
    End Sub

    <Fact>
    Public Sub AutoId_NumbersPerPrefixRestartsAndReusesFreedIds()
        TestSession.SignIn()
        Dim a As New ESStdAutoId With {.Name = "N" & Key(), .Reuse = CESEnum_IdReuse.AnyOne}
        a.AddPart(New CESType_IdPart With {.PartType = CESEnum_IdPartType.FixText, .FixText = "PO-"})
        a.AddPart(New CESType_IdPart With {.PartType = CESEnum_IdPartType.NumLen, .NumLen = 4})
        Assert.True(a.CheckValid(), a.ErrDescription)
        Dim r As New ESStdAutoIdRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.Add(a), r.ErrDescription)
        Assert.Equal("PO-0001", r.GetSample(a))
        Assert.False(r.CheckBeenUsed(a.Id))
        Assert.True(r.ResetStartNo(a, "PO-", 42))
        Assert.Equal("PO-0042", r.GetSample(a))
        Assert.Contains("maxNum=""0041""", r.GetMaxNumbers(a))
        TestSession.Exec("insert into es_std_autoid_free (std_id, id_value) values (?, 'PO-0007')", a.Id)
        Assert.Equal("PO-0007", r.GetSample(a))
        Assert.True(r.DelFreeId("PO-0007", a.Id, ","c))
        Assert.Equal("", r.GetFreeIds(a))
        Assert.Equal("PO-0042", r.GetSample(a))
    End Sub

    <Fact>
    Public Sub Tree_BuildsParentsFromCodeLevels()
        TestSession.SignIn()
        Dim codeFld, nameFld As Integer
        Dim t As New ESStdTree With {.Name = "T" & Key(), .Style = CESEnum_TreeStyle.esRecursive, .CodeLen = "2,3"}
        t.Ds.DsType = 1
        t.Ds.DtId = NewTable({{"01", "A"}, {"01001", "A1"}, {"01001002", "A1b"}, {"02", "B"}}, codeFld, nameFld)
        t.CodeFldId = codeFld : t.DispFldId = nameFld
        Dim r As New ESStdTreeRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.Add(t), r.ErrDescription)
        Dim n As Integer
        Assert.True(r.CreateLocalData("", t, n, "", "", Nothing), r.ErrDescription)
        Assert.Equal(4, n)
        Dim got As New List(Of String)
        Using rs = TestSession.Query("select k, fk, flag from Tree_" & t.Id & " order by k")
            Do Until rs.eof
                got.Add(rs.fields("k") & "<" & rs.fields("fk") & ":" & rs.fields("flag")) : rs.MoveNext()
            Loop
        End Using
        Assert.Equal({"01<:1", "01001<01:1", "01001002<01001:0", "02<:0"}, got.ToArray)
    End Sub

    <Fact>
    Public Sub List_PagesInColumnOrder()
        TestSession.SignIn()
        Dim l As ESStdList = NewList({{"03", "c"}, {"01", "a"}, {"05", "e"}, {"02", "b"}, {"04", "d"}})
        Dim r As New ESStdListRepo
        r.Connect(SessionContext.ConnState)
        Dim total As Integer
        Dim rs As IESRecordset = r.Execute(l, total, 2, 2, Nothing, Nothing, "", "", CESEnum_OrdType.Asc, "", "", "")
        Assert.Equal(5, total)
        Assert.Equal({"03", "04"}, {CStr(rs.fields("Code")), CStr(rs.GetRows()(0, 1))})
    End Sub

    <Fact>
    Public Sub WebApi_JsonTraverseMakesTablesOfObjectsAndArrays()
        Dim api As New ESWebApi
        Assert.True(api.JsonValueTraverse("{""code"":0,""data"":{""total"":2,""items"":[{""id"":1,""name"":""x""},{""id"":2,""tag"":""y""}]}}", False))
        Assert.Equal({"$", "data", "data.items"}, api.ResponseTabs.Select(Function(t) t.TabPath).ToArray)
        Dim items As ESWebApiTab = api.ResponseTabs.GetTabByPath("data.items")
        Assert.Equal(CESEnum_WebApiTabType.List, items.TabType)
        Assert.Equal({"data.items.id", "data.items.name", "data.items.tag"}, items.Flds.Select(Function(f) f.FldPath).ToArray)
        Assert.Same(items, api.ResponseTabs.SimpleTab)
        Assert.False(api.JsonValueTraverse("{oops", False))
    End Sub

    <Fact>
    Public Sub Barcode_EncodesAndDecodesQrAndCode128()
        Dim bh As New EsBarcode.BarcodeHelper
        For Each ct As Integer In {CESEnum_CodeType.enuType_QRCODE, CESEnum_CodeType.enuType_Code128}
            Using img As Drawing.Bitmap = bh.Encode("ORD-42|Pen", ct, 300, 150, False, "", False, "")
                Assert.Equal("ORD-42|Pen", bh.Decode(img))
            End Using
        Next
    End Sub
End Class
