Imports System.Reflection
Imports CLDBCommon
Imports W = DocumentFormat.OpenXml.Wordprocessing

''' <summary>
''' The template jobs through their forms' entries (create, properties, save choice, pick,
''' operation groups, actions), closed with their own buttons, then the repository rules.
''' </summary>
Partial Public Class TemplateTests

    Private Shared Function Ctl(ByVal o As Object, ByVal name As String) As Object
        Dim p As PropertyInfo = o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Return p.GetValue(o, Nothing)
    End Function

    Private Shared Sub Press(ByVal f As Object, ByVal name As String)
        CallByName(Ctl(f, name), "PerformClick", CallType.Method)
    End Sub

    ''' <summary>Runs act on the dialog once it is up (other dialogs and messages it raises are closed), then lets entry return.</summary>
    Private Shared Sub WhenShown(ByVal frm As Form, ByVal act As Action(Of Form))
        Dim done As Boolean
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If frm.IsDisposed OrElse (done AndAlso Not frm.Visible) Then t.Dispose() : Exit Sub
                               If Not frm.Visible Then Exit Sub
                               Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If top IsNot frm Then top.Close() : Exit Sub
                               If done Then Exit Sub
                               done = True
                               frm.BeginInvoke(act, frm)
                           End Sub
        t.Start()
    End Sub

    Private Shared Function NewTmp(Optional ByVal withAcl As Boolean = False) As cTmp
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim t As New cTmp With {.RtNo = "N" & k, .RtName = "T" & k}
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.Add(t), r.ErrDescription)
        If withAcl Then
            t.Acl.Add(New AclEntry With {.AuthBy = 1, .UserId = SessionContext.User.Id, .C = True, .R = True})
            Assert.True(r.SetAcl(t), r.ErrDescription)
        End If
        Return t
    End Function

    ''' <summary>A Word template (stored through its repository) whose document is one paragraph and, when given, a one-cell table.</summary>
    Private Shared Function NewWordTmp(ByVal text As String, Optional ByVal cell As String = "") As ESTmpWord
        Dim src As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".docx")
        Using d As DocumentFormat.OpenXml.Packaging.WordprocessingDocument = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Create(src, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            d.AddMainDocumentPart()
            Dim body As New W.Body(New W.Paragraph(New W.Run(New W.Text(text))))
            If cell <> "" Then body.Append(New W.Table(New W.TableRow(New W.TableCell(New W.Paragraph(New W.Run(New W.Text(cell)))))))
            d.MainDocumentPart.Document = New W.Document(body)
        End Using
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim repo As New ESTmpWordRepo
        repo.Connect(SessionContext.ConnState)
        Dim doc As New XmlDocument
        doc.LoadXml("<Tmp><TmpProp rtNo=""W" & k & """ rtName=""Word" & k & """/></Tmp>")
        Dim rt As ESTmpWord = Nothing
        Assert.True(repo.FromXml(doc.DocumentElement, rt, ""), repo.ErrDescription)
        Assert.True(repo.SaveFile(rt.RtId, src, 0))
        Return rt
    End Function

    <Fact>
    Public Sub TmpSaveChoice_ReturnsSaveAndSheetProtection()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp()
        Dim shXml As String = "<sheets><sheet name=""S1""/><sheet name=""S2""/></sheets>"
        Dim saveLocal As Boolean, localFile As String = "", makeWeb As Boolean
        Dim fmt As CESEnum_fileFormat = CESEnum_fileFormat.Xlsx, choice As CESEnum_SaveChoice
        Dim frm As New SaveTemplateDialog
        WhenShown(frm, Sub(f)
                           CType(Ctl(f, "cboProtect"), ComboBox).SelectedIndex = CESEnum_ProtectType.eReadOnly
                           Press(f, "cmdSave")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowMe(t.RtName, False, 12, shXml, saveLocal, localFile, makeWeb, fmt, choice))
        Assert.Equal(CESEnum_SaveChoice.eChoiceSave, choice)
        Dim sh As New cTmpSheets
        sh.FromXml(shXml)
        Assert.Equal(2, sh.Count)
        Assert.True(sh.TrueForAll(Function(s) s.IfProtect))
    End Sub

    <Fact>
    Public Sub OperationGroup_SavedFromForm()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp()
        TestSession.Exec("insert into es_rule (RtId, RuleName, RuleType) values (?, ?, 1)", t.RtId, "R" & t.RtNo)
        Dim frm As New frmDgn_OpGrp
        WhenShown(frm, Sub(f)
                           Press(f, "btnAdd")
                           CType(Ctl(f, "txtName"), Control).Text = "G1"
                           CallByName(Ctl(f, "grdRule"), "Checked", CallType.Let, 0, True)
                           Press(f, "btnSave")
                           f.Close()
                       End Sub)
        frm.ShowAndReturn(t.RtId, t.RtName)
        Dim g As List(Of cTmpOpGroup) = TemplateService.GetTmpOpGroup(t.RtId)
        Assert.Single(g)
        Assert.Equal("G1", g(0).OpGroupName)
        Assert.Single(g(0).Rules)
    End Sub

    <Fact>
    Public Sub TmpProtect_SortedListSavesEachSheetsOwnFlag()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp()
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.SaveFile(t.RtId, IO.Path.GetTempFileName(), "<sheets><sheet name=""B""/><sheet name=""A""/></sheets>", CESEnum_fileFormat.Xlsx))
        Dim prt As CESEnum_ProtectType
        Dim frm As New frmDgn_TmpProtect
        WhenShown(frm, Sub(f)
                           Dim g As DataGridView = CType(Ctl(f, "grdProtect"), DataGridView)
                           ' The header click sorts the list by name: A, B.
                           TestSession.ClickCell(g, -1, 0)
                           g.Rows(0).Cells(1).Value = True
                           Press(f, "btnOK")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(t.RtId, prt))
        Assert.True(r.GetSheets(t))
        Assert.Equal({"A"}, t.Sheets.Where(Function(s) s.IfProtect).Select(Function(s) s.Name).ToArray())
    End Sub

    <Fact>
    Public Sub Repo_NumberAndNameStayUnique()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp()
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Dim noFree, nameFree As Boolean
        Assert.True(r.IsUnique(t.RtNo, "other" & t.RtName, noFree, nameFree))
        Assert.False(noFree)
        Assert.True(nameFree)
        Dim msg As String = ""
        Assert.True(r.IsUnique(t, t.RtName, t.RtNo, msg))
        Assert.False(r.IsUnique(New cTmp, t.RtName, "x" & t.RtNo, msg))
        Assert.Contains(t.RtName, msg)
        Assert.False(r.Add(New cTmp With {.RtNo = "y" & t.RtNo, .RtName = t.RtName}))
    End Sub

    <Fact>
    Public Sub Repo_CopyAuthCopiesRights()
        TestSession.SignIn()
        Dim src As cTmp = NewTmp(True), dst As cTmp = NewTmp(), dst2 As cTmp = NewTmp()
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.CopyAuth(src.RtName, dst))
        Assert.True(r.CopyAuth(src, dst2.RtName))
        For Each d As cTmp In {dst, dst2}
            Dim got As cTmp = r.GetOne(d.RtId)
            Assert.Single(got.Acl)
            Assert.Equal(SessionContext.User.Id, got.Acl(0).UserId)
            Assert.True(got.Acl(0).C)
        Next
    End Sub

    <Fact>
    Public Sub Repo_OpGroupSaveUniqueDelete()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp()
        Dim r As New cTmpOpGroupRepo
        r.Connect(SessionContext.ConnState)
        Dim g As New cTmpOpGroup With {.RtId = t.RtId, .OpGroupName = "G", .FormOp = "101000"}
        g.Rules.Add(New cTmpOpGroupRule With {.RuleId = 7, .OrdNo = 2})
        g.Rules.Add(New cTmpOpGroupRule With {.RuleId = 5, .OrdNo = 1})
        Assert.True(r.Save(g), r.ErrDescription)
        Assert.False(r.CheckUnique(New cTmpOpGroup With {.RtId = t.RtId, .OpGroupName = "G"}))
        Dim got As cTmpOpGroup = r.GetAll(t.RtId)(0)
        Assert.Equal({5, 7}, got.Rules.Select(Function(x) x.RuleId).ToArray())
        Assert.Equal("101000", got.FormOp)
        Assert.True(r.Delete(g.OpGroupId))
        Assert.Empty(r.GetAll(t.RtId))
    End Sub

    <Fact>
    Public Sub Repo_SheetProtectionKept()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp()
        Dim r As New cTmpRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.SaveFile(t.RtId, "", "<sheets><sheet name=""A"" protect=""1""/><sheet name=""B""/></sheets>", CESEnum_fileFormat.Xlsx))
        Assert.True(r.GetSheets(t))
        Assert.Equal({True, False}, t.Sheets.Select(Function(s) s.IfProtect).ToArray())
        t.Sheets(0).IfProtect = False : t.Sheets(1).IfProtect = True
        Assert.True(r.UpdateSheetsProtect(t))
        Dim got As cTmp = r.GetOneByName(t.RtName)
        Assert.Equal({"A", "B"}, got.Sheets.Select(Function(s) s.Name).ToArray())
        Assert.Equal({False, True}, got.Sheets.Select(Function(s) s.IfProtect).ToArray())
    End Sub

    <Fact>
    Public Sub Word_FillDataToWordFillsPlaceholders()
        TestSession.SignIn()
        Dim rt As ESTmpWord = NewWordTmp("Name: {f1}", "{f2}")
        Dim repo As New ESTmpWordRepo
        repo.Connect(SessionContext.ConnState)
        Dim data As New Dictionary(Of String, Dictionary(Of String, Object)) From {
            {"T1|1", New Dictionary(Of String, Object) From {{"f1", New ArrayList From {New WordData With {.Val = "abc"}}}}},
            {"T2|2", New Dictionary(Of String, Object) From {{"f2", New ArrayList From {New WordData With {.Val = 1.5, .DataFormat = "0.00"}, New WordData With {.Val = "v2"}}}}}}
        Dim outFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".docx")
        Assert.Equal(0, XmlWord.FillDataToWord(repo.GetOne(rt.RtId), data, outFile, SessionContext.ConnState, True))
        Using d As DocumentFormat.OpenXml.Packaging.WordprocessingDocument = DocumentFormat.OpenXml.Packaging.WordprocessingDocument.Open(outFile, False)
            Dim body As W.Body = d.MainDocumentPart.Document.Body
            Assert.Equal("Name: abc", body.Elements(Of W.Paragraph)().First().InnerText)
            Assert.Equal({"1.50", "v2"}, body.Descendants(Of W.TableRow)().Select(Function(r) r.InnerText).ToArray())
        End Using
        rt.FileFormat = 1
        Assert.Equal(-1, XmlWord.FillDataToWord(rt, data, outFile, SessionContext.ConnState, True))
    End Sub


    <Fact>
    Public Sub Repo_WorkflowCopiedThroughXml()
        TestSession.SignIn()
        Dim a As cTmp = NewTmp(), b As cTmp = NewTmp()
        Dim wr As New cWorkflowRepo
        wr.Connect(SessionContext.ConnState)
        Dim wf As New cWorkflow With {.RtId = a.RtId, .PName = "P1"}
        wf.AddTask(New cWfTask With {.TName = "T1", .ShapeName = "s1", .TType = 1})
        wf.AddTask(New cWfTask With {.TName = "T2", .ShapeName = "s2", .TType = 6})
        wf.AddRoute(New cWfLink With {.ShapeName = "l1", .FromTaskName = "T1", .ToTaskName = "T2", .HasExp = True, .ExpDesc = "x"})
        Assert.True(wr.Save(wf), wr.ErrDescription)
        Dim xml As String = ""
        Assert.True(wr.GetOne(a.RtId).ToXml(xml))
        Dim d As New XmlDocument
        d.LoadXml(xml)
        Assert.Equal("True", CType(d.SelectSingleNode("workFlow/Links/Link"), XmlElement).GetAttribute("hasExp"))
        Assert.True(wr.FromSXml(xml, b.RtId, True), wr.ErrDescription)
        Dim c As cWorkflow = wr.GetOne(b.RtId)
        Assert.Equal({"T1", "T2"}, c.Tasks.Select(Function(t) t.TName).ToArray())
        Assert.Equal("x", c.Links(0).ExpDesc)
        Assert.Equal(2, wr.GetOne(a.RtId).Tasks.Count)
    End Sub

    <Fact>
    Public Sub TmpAuth_DeletingTheLastRowLeavesAnEmptyList()
        TestSession.SignIn()
        Dim t As cTmp = NewTmp(True)
        Dim tmpAcl As New AclList
        Dim frm As New frmDgn_TmpAuth
        WhenShown(frm, Sub(f)
                           Press(f, "btnDelRole")
                           Press(f, "btnOk")
                       End Sub)
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(t.RtId, t.RtName, t.Acl, False, tmpAcl))
        Assert.Empty(tmpAcl)
    End Sub
End Class
