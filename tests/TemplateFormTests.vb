Imports CLDBCommon
Imports W = DocumentFormat.OpenXml.Wordprocessing

' The jobs whose forms call CMControl (directly or through ReportDialogHelpers and the class picker).
Partial Public Class TemplateTests

    ''' <summary>Answers the dialogs the job opens by itself: the folder chooser with OK, the question after it with No.</summary>
    Private Shared Function AnswerDialogs() As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If Not top.Modal Then Exit Sub
                               Dim b As Button = FindButton(top, "OK")
                               If b Is Nothing Then b = FindButton(top, "No")
                               If b IsNot Nothing Then b.PerformClick() Else top.Close()
                           End Sub
        t.Start()
        Return t
    End Function

    Private Shared Function FindButton(ByVal c As Control, ByVal text As String) As Button
        For Each x As Control In c.Controls
            If TypeOf x Is Button AndAlso x.Text.Replace("&", "") = text Then Return CType(x, Button)
            Dim r As Button = FindButton(x, text)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub TmpNew_StoresTemplateAndRecent()
        TestSession.SignIn()
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim rtId As String = "", rtName As String = "", file As String = ""
        Dim frm As New frmDgn_TmpNew
        WhenShown(frm, Sub(f)
                           CType(Ctl(f, "txtNo"), Control).Text = "N" & k
                           CType(Ctl(f, "txtName"), Control).Text = "新模板" & k
                           Press(f, "cmdOk")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(rtId, rtName, file, CESEnum_fileFormat.Xlsx))
        Assert.Equal("新模板" & k, rtName)
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Dim t As cTmp = r.GetOne(rtId)
        Assert.Equal("N" & k, t.RtNo)
        Assert.True(t.Prop.WebFillable)
        Assert.Equal(SessionContext.User.Id, t.DesignAcl(0).DesignerId)
        Assert.Contains(rtId, SessionContext.Esm.GetURecent(SessionContext.User.Id, Enum_URecType.Tmp))
    End Sub

    <Fact>
    Public Sub TmpProp_SavesNameAndProperties()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp(True)
        Dim name As String = t.RtName
        Dim frm As New frmDgn_TmpProp
        WhenShown(frm, Sub(f)
                           CType(Ctl(f, "txtName"), Control).Text = t.RtName & "x"
                           Press(f, "btnOK")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(0, t.RtId, name))
        Assert.Equal(t.RtName & "x", name)
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Dim saved As cTmp = r.GetOne(t.RtId)
        Assert.Equal(name, saved.RtName)
        Assert.Equal(1, saved.Acl.Count)
    End Sub

    <Fact>
    Public Sub SelectTmpToFill_ReturnsPickedTemplate()
        TestSession.SignIn()
        Dim a As cTmp = NewTmp(), b As cTmp = NewTmp()
        Dim tmps As New TemplateList From {a, b}
        Dim rtId As String = "", rtName As String = ""
        Dim frm As New frmDgn_TmpSelect
        WhenShown(frm, Sub(f)
                           Dim g As DataGridView = CType(Ctl(f, "grd"), DataGridView)
                           For Each row As DataGridViewRow In g.Rows
                               If CStr(row.Cells(g.ColumnCount - 1).Value) = b.RtId Then g.CurrentCell = row.Cells(0)
                           Next
                           Press(f, "btnOK")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(tmps, a.RtId & "," & b.RtId, rtId, rtName, False))
        Assert.Equal(b.RtId, rtId)
        Assert.Equal(b.RtName, rtName)
    End Sub

    <Fact>
    Public Sub SelectTmpToFill_MultiSelectReturnsPreselectedAndTicked()
        TestSession.SignIn()
        Dim a As cTmp = NewTmp(), b As cTmp = NewTmp()
        Dim rtId As String = a.RtId, rtName As String = "", ticked As Boolean
        Dim frm As New frmDgn_TmpSelect
        WhenShown(frm, Sub(f)
                           Dim g As ControlLibrary.MyGrid = CType(Ctl(f, "grd"), ControlLibrary.MyGrid)
                           ticked = g.Checked(g.FindRow(g.ColumnCount - 1, a.RtId))
                           TestSession.ClickCell(g, g.FindRow(g.ColumnCount - 1, b.RtId), 0)
                           Press(f, "btnOK")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(New TemplateList From {a, b}, "", rtId, rtName, True))
        Assert.True(ticked)
        Assert.Equal(a.RtId & "," & b.RtId, rtId)
        Assert.Equal(a.RtName & "," & b.RtName, rtName)
    End Sub

    <Fact>
    Public Sub TmpActionAll_DeleteChangesCallersList()
        TestSession.SignIn()
        Dim acts As New List(Of TmpAction) From {
            New TmpAction With {.ObjName = "A1", .ObjType = CESEnum_TmpActObjType.Field, .Type = CESEnum_TmpActType.Save},
            New TmpAction With {.ObjName = "Shape 1", .ObjType = CESEnum_TmpActObjType.Shape, .Type = CESEnum_TmpActType.Print}}
        Dim frm As New ExcelUI.frmDgn_TmpActionAll
        WhenShown(frm, Sub(f)
                           Dim g As DataGridView = CType(Ctl(f, "grd"), DataGridView)
                           g.CurrentCell = g.Rows(0).Cells(0)
                           Press(f, "cmdDel")
                           Press(f, "cmdCancle")
                       End Sub)
        frm.ShowAndReturn("0", acts, New List(Of String) From {"Sheet1"})
        Assert.Single(acts)
        Assert.Equal("Shape 1", acts(0).ObjName)
    End Sub

    ''' <summary>Runs frmDgn_CreateWord on rt into a folder of its own (the dialogs answered); gives the documents written.</summary>
    Private Shared Function CreateWord(ByVal rt As ESTmpWord) As String()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "cw" & rt.RtName)
        IO.Directory.CreateDirectory(dir)
        IO.File.WriteAllText(IO.Path.Combine(dir, "Settings.xml"), "<Settings/>")
        SettingXmlHelper.SetAppPath(dir)
        SettingXmlHelper.SetDftPath(CESEnum_pathType.CreateWordPath, dir)
        Dim answer As Timer = AnswerDialogs()
        Try
            Assert.Equal(DialogResult.OK, New frmDgn_CreateWord().ShowAndReturn(rt.RtId))
        Finally
            answer.Dispose()
        End Try
        Return IO.Directory.GetFiles(dir, rt.RtName & "_*.docx")
    End Function

    ''' <summary>A query rule of rt that fills field fB2 of table from the same field (the rule XML of the template save-as wizards).</summary>
    Private Shared Function AddFillRule(ByVal rt As ESTmpWord, ByVal table As String) As cRuleQryRepo
        Dim rules As New cRuleQryRepo
        rules.Connect(SessionContext.ConnState, "", "")
        Assert.True(rules.Add(New cRuleQry With {.RtId = rt.RtId, .RuleName = "WordQuery", .Op = "0", .Dts = table, .FilterCond = table & ".fB2 <> 'x'",
            .RuleSpec = "<Rule><Manners DtNameDest=""" & table & """><Manner FldName=""fB2"" expr=""" & table & ".fB2""/></Manners></Rule>"}), rules.ErrDescription)
        Return rules
    End Function

    <Fact>
    Public Sub CreateWord_WritesDocumentAndLogs()
        TestSession.SignIn()
        Dim rt As ESTmpWord = NewWordTmp("Hello")
        Assert.Single(CreateWord(rt))
        Using rs As IESRecordset = TestSession.Query("select count(*) as n from es_log where RtId = ?", rt.RtId)
            Assert.Equal(2L, CLng(rs.fields("n")))
        End Using
    End Sub

    <Fact>
    Public Sub CreateWord_RepeatsTheListRowForEachRecordOfItsRule()
        TestSession.SignIn()
        Dim rt As ESTmpWord = NewWordTmp("List", "{fB2}")
        Dim t As ESRtTable = FieldTests.NewTable(rt.RtId, "L" & rt.RtName)
        TestSession.Exec("update es_rtt set Style = ? where RttId = ?", CInt(CESEnum_TabStyle.byRow), t.Id)
        Assert.True(FieldTests.Repo().CreateTable(t))
        TestSession.Exec("insert into `" & t.Name & "` (ExcelServerRCID, fB2) values ('r', 'a'), ('r', 'b')")
        AddFillRule(rt, t.Name)
        Using d As DocumentFormat.OpenXml.Packaging.WordprocessingDocument = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(CreateWord(rt).Single(), False)
            Assert.Equal({"a", "b"}, d.MainDocumentPart.Document.Body.Descendants(Of W.TableRow)().Select(Function(r) r.InnerText).ToArray())
        End Using
    End Sub

    ''' <summary>Runs frmDgn_TmpWordSaveAs on rt: number X and name Copy plus k, 下一步 twice, then finish.</summary>
    Private Shared Function WordSaveAs(ByVal rt As ESTmpWord, ByVal k As String, ByVal finish As Action(Of Form)) As DialogResult
        Dim frm As New ExcelUI.frmDgn_TmpWordSaveAs
        WhenShown(frm, Sub(f)
                           CType(Ctl(f, "txtRepNo"), Control).Text = "X" & k
                           CType(Ctl(f, "txtRepName"), Control).Text = "Copy" & k
                           Press(f, "cmdNext")
                           Press(f, "cmdNext")
                           finish(f)
                       End Sub)
        Dim id As String = rt.RtId
        Return frm.ShowAndReturn(id)
    End Function

    <Fact>
    Public Sub WordSaveAs_CopiesTemplateFileAndRulesWithTheirTablesRenamed()
        TestSession.SignIn()
        Dim rt As ESTmpWord = NewWordTmp("Hello")
        Dim k As String = rt.RtName.Substring(4)
        Dim rules As cRuleQryRepo = AddFillRule(rt, FieldTests.NewTable(rt.RtId, "S" & k).Name)
        Assert.Equal(DialogResult.OK, WordSaveAs(rt, k, Sub(f) Press(f, "cmdOK")))
        Dim repo As New ESTmpWordRepo
        repo.Connect(SessionContext.ConnState)
        Dim copy As ESTmpWord = repo.GetOne("Copy" & k)
        Assert.NotNull(copy)
        Dim f2 As String = ""
        Assert.True(repo.GetTmpFile(copy.RtId, f2, "docx", 0))
        Assert.True(IO.File.Exists(f2))
        Dim n As String = "Copy" & k & "_1"
        Dim got As cRuleQry = rules.GetAll(New CESType_FilterRule With {.rtIds = copy.RtId}).Single()
        Assert.Equal({"WordQuery", n, n & ".fB2 <> 'x'", "T" & FieldTests.Repo().GetAll(copy.RtId).Single().Id}, {got.RuleName, got.Dts, got.FilterCond, got.DestTabLocalName})
        Assert.Contains("<Manners DtNameDest=""" & n & """><Manner FldName=""fB2"" expr=""" & n & ".fB2"" /></Manners>", got.RuleSpec)
    End Sub

    <Fact>
    Public Sub WordSaveAs_StopsAtATableThatCannotBeMade()
        TestSession.SignIn()
        Dim rt As ESTmpWord = NewWordTmp("Hello")
        Dim k As String = rt.RtName.Substring(4)
        Dim rules As cRuleQryRepo = AddFillRule(rt, FieldTests.NewTable(rt.RtId, "S" & k).Name)
        ' Another designer takes the new table's name before Finish.
        Assert.Equal(DialogResult.Cancel, WordSaveAs(rt, k, Sub(f)
                                                                TestSession.Exec("insert into es_dt (DtName, RealName) values (?, ?)", "Copy" & k & "_1", "Copy" & k & "_1")
                                                                Press(f, "cmdOK")
                                                                f.Close()
                                                            End Sub))
        Dim repo As New ESTmpWordRepo
        repo.Connect(SessionContext.ConnState)
        Assert.Empty(rules.GetAll(New CESType_FilterRule With {.rtIds = repo.GetOne("Copy" & k).RtId}))
    End Sub

    ''' <summary>Runs frmDgn_TmpSaveAs on t with the new number and the name rtName filled in, then steps.</summary>
    Private Shared Function TmpSaveAs(ByVal t As cTmp, ByVal rtName As String, ByVal steps As Action(Of Form)) As DialogResult
        Dim frm As New frmDgn_TmpSaveAs
        WhenShown(frm, Sub(f)
                           CType(Ctl(f, "txtRepNo"), Control).Text = "C" & t.RtNo
                           CType(Ctl(f, "txtRepName"), Control).Text = rtName
                           steps(f)
                       End Sub)
        Dim id As String = t.RtId, newId As String = ""
        Return frm.ShowAndReturn(id, newId)
    End Function

    ''' <summary>A template with table S plus its name, filled by a query rule.</summary>
    Private Shared Function NewTmpWithRule(ByVal rules As cRuleQryRepo) As cTmp
        Dim t As cTmp = NewTmp(True)
        Dim tb As String = FieldTests.NewTable(t.RtId, "S" & t.RtName).Name
        Assert.True(rules.Add(New cRuleQry With {.RtId = t.RtId, .RuleName = "Q", .Op = "0", .Dts = tb,
            .RuleSpec = "<Rule><Manners DtNameDest=""" & tb & """><Manner FldName=""fB2"" expr=""" & tb & ".fB2""/></Manners></Rule>"}), rules.ErrDescription)
        Return t
    End Function

    <Fact>
    Public Sub TmpSaveAs_CopiesTablesAndRulesWithTheirTablesRenamed()
        TestSession.SignIn()
        Dim rules As New cRuleQryRepo
        rules.Connect(SessionContext.ConnState, "", "")
        Dim t As cTmp = NewTmpWithRule(rules)
        ' Field fB2 opens a template with its own value and fills from a list filtered on fB3, each under a condition on fB3.
        Dim tb As ESRtTable = FieldTests.Repo().GetAll(t.RtId).Single(), o As String = tb.Name
        tb.Fields(0).FldLinks.Add(New ESRtFldLink With {.LinkRtName = "R", .LinkPara = o & ".fB2", .OpCond = o & ".fB3 = 'b'"})
        tb.Fields(0).FldStdList.Add(New ESRtFldStd With {.StdId = 7, .StdType = CESEnum_StdType.StdList, .StdName = "L", .StdFilter = o & ".fB3 = 'a'", .OpCond = o & ".fB3 = 'c'"})
        Assert.True(FieldTests.Repo().UpdateFlds(tb))
        Dim n As String = "C" & t.RtName
        Assert.Equal(DialogResult.OK, TmpSaveAs(t, n, Sub(f)
                                                          Press(f, "cmdNext")
                                                          Press(f, "cmdNext")
                                                          Press(f, "cmdOK")
                                                      End Sub))
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Dim c As cTmp = r.GetOneByName(n)
        Dim copied As ESRtTable = FieldTests.Repo().GetAll(c.RtId).Single(Function(x) x.Name = "S" & n)
        Assert.Equal({"fB2", "fB3"}, copied.Fields.Select(Function(x) x.Name).ToArray())
        Dim l As ESRtFldLink = copied.Fields(0).FldLinks.Single(), st As ESRtFldStd = copied.Fields(0).FldStdList.Single()
        Assert.Equal({"R", "S" & n & ".fB2", "S" & n & ".fB3 = 'b'", "L", "S" & n & ".fB3 = 'a'", "S" & n & ".fB3 = 'c'"}, {l.LinkRtName, l.LinkPara, l.OpCond, st.StdName, st.StdFilter, st.OpCond})
        Dim got As cRuleQry = rules.GetAll(New CESType_FilterRule With {.rtIds = c.RtId}).Single()
        Assert.Equal("S" & n, got.Dts)
        Assert.Contains("<Manners DtNameDest=""S" & n & """><Manner FldName=""fB2"" expr=""S" & n & ".fB2"" /></Manners>", got.RuleSpec)
    End Sub

    <Fact>
    Public Sub TmpSaveAs_TableKeptByNameGoesOnWithItsDataTable()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp(True)
        Dim tb As ESRtTable = FieldTests.NewTable(t.RtId, "S" & t.RtName)
        ' A linked server's table keeps its name.
        TestSession.Exec("update es_rtt set InLinkServer = 1 where RttId = ?", tb.Id)
        Assert.Equal(DialogResult.OK, TmpSaveAs(t, "C" & t.RtName, Sub(f)
                                                                       Press(f, "cmdNext")
                                                                       Press(f, "cmdOK")
                                                                   End Sub))
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Dim kept As ESRtTable = FieldTests.Repo().GetAll(r.GetOneByName("C" & t.RtName).RtId).Single()
        Assert.Equal({tb.Name, CStr(tb.DtId)}, {kept.Name, CStr(kept.DtId)})
        Assert.Equal(tb.Fields.Select(Function(x) x.BaseFldId).ToArray(), kept.Fields.Select(Function(x) x.BaseFldId).ToArray())
    End Sub

    <Fact>
    Public Sub TmpSaveAs_AFailedSaveIsNotReportedAsDone()
        TestSession.SignIn()
        Dim rules As New cRuleQryRepo
        rules.Connect(SessionContext.ConnState, "", "")
        Dim t As cTmp = NewTmpWithRule(rules), used As cTmp = NewTmp()
        ' A name already in use, finished on the first page.
        Assert.Equal(DialogResult.Cancel, TmpSaveAs(t, used.RtName, Sub(f)
                                                                        CType(Ctl(f, "chkTable"), CheckBox).CheckState = CheckState.Unchecked
                                                                        Press(f, "cmdOK")
                                                                        f.Close()
                                                                    End Sub))
        ' A new table whose name another designer takes before Finish: the rules are not copied either.
        Dim n As String = "C" & t.RtName
        Assert.Equal(DialogResult.Cancel, TmpSaveAs(t, n, Sub(f)
                                                              Press(f, "cmdNext")
                                                              Press(f, "cmdNext")
                                                              TestSession.Exec("insert into es_dt (DtName, RealName) values (?, ?)", "S" & n, "S" & n)
                                                              Press(f, "cmdOK")
                                                              f.Close()
                                                          End Sub))
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Assert.Empty(rules.GetAll(New CESType_FilterRule With {.rtIds = r.GetOneByName(n).RtId}))
    End Sub

    <Fact>
    Public Sub TmpSaveAs_CopiesTemplate()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp(True)
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Dim xls As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(xls, "book")
        Assert.True(r.SaveFile(t.RtId, xls, "<sheets><sheet name=""S1""/></sheets>", CESEnum_fileFormat.Xlsx))
        Dim frm As New frmDgn_TmpSaveAs
        WhenShown(frm, Sub(f)
                           CType(Ctl(f, "txtRepNo"), Control).Text = "C" & t.RtNo
                           CType(Ctl(f, "txtRepName"), Control).Text = "C" & t.RtName
                           CType(Ctl(f, "chkTable"), CheckBox).CheckState = CheckState.Unchecked
                           Press(f, "cmdOK")
                       End Sub)
        Dim id As String = t.RtId, newId As String = ""
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(id, newId))
        Dim c As cTmp = r.GetOne(newId)
        Assert.Equal("C" & t.RtName, c.RtName)
        Assert.Single(c.Acl)
        Assert.Equal({"S1"}, c.Sheets.Select(Function(s) s.Name).ToArray())
        Dim file As String = "", rid As String = ""
        Assert.True(r.GetTmpFile(newId, file, rid))
        Assert.Equal("book", IO.File.ReadAllText(file))
    End Sub
End Class
