Imports CLDBCommon

''' <summary>
''' The standard-definition editors through their entries: a definition saved with OK and read
''' back through its repository.
''' </summary>
Public Class StdEditorTests

    <Fact>
    Public Sub ClassEditor_SavesAClassUnderItsParentAndReadsItBack()
        TestSession.SignIn()
        Dim r As New ESStdClassRepo
        r.Connect(SessionContext.ConnState)
        Dim top As New ESStdClassItem With {.Name = "Top" & Guid.NewGuid().ToString("N").Substring(0, 6), .StdType = CESEnum_StdType.StdList}
        top.FullName = top.Name
        Assert.True(r.Save(top), r.ErrDescription)
        Dim frm As New frmAdm_StdClass
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               If Not frm.Visible Then Exit Sub
                               t.Stop()
                               frm.NameBox.Text = "Sub"
                               frm.OkButton.PerformClick()
                               If frm.Visible Then frm.Close()
                           End Sub
        t.Start()
        Dim id As Integer = 0, superId As Integer = top.Id, name As String = ""
        Assert.Equal(DialogResult.OK, frm.ShowAndReturn(id, superId, CESEnum_StdType.StdList, name))
        Dim c As ESStdClassItem = r.GetOne(id)
        Assert.Equal({"Sub", top.Name & ",Sub", "." & top.Id & "." & id & "."}, {c.Name, c.FullName, c.Path})
        Assert.Contains(TemplateService.LoadStdClass(CStr(CInt(CESEnum_StdType.StdList))), Function(x) x.Id = id)
    End Sub

    ''' <summary>A control of the form by its name (WithEvents controls are properties).</summary>
    Private Shared Function F(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(o, Nothing)
    End Function

    ''' <summary>Opens an editor through open(), fills it once it is up and presses its OK button; fails with the text of any message shown instead of saving.</summary>
    Private Shared Sub Edit(ByVal frm As Form, ByVal okName As String, ByVal fill As Action, ByVal open As Func(Of Boolean))
        Dim failure As String = Nothing, done As Boolean
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                               If top IsNot frm Then
                                   failure &= String.Join(" ", top.Controls.Cast(Of Control).Select(Function(c) c.Text)) & "; "
                                   top.Close() : frm.Close() : Exit Sub
                               End If
                               If Not frm.Visible OrElse done Then Exit Sub
                               done = True
                               Try
                                   fill()
                                   frm.BeginInvoke(New MethodInvoker(AddressOf CType(F(frm, okName), IButtonControl).PerformClick))
                               Catch ex As Exception
                                   failure = ex.ToString : frm.Close()
                               End Try
                           End Sub
        AddHandler frm.FormClosed, Sub() t.Stop()
        t.Start()
        Dim ok As Boolean = open()
        If Not ok OrElse failure IsNot Nothing Then Throw New Exception("not saved: " & failure)
    End Sub

    ''' <summary>Chooses fixed values (optDs0) and types them into grdval, a row each, adding rows with cmdAdd.</summary>
    Private Shared Sub FillValues(ByVal frm As Form, ByVal ParamArray vals() As String)
        CType(F(frm, "optDs0"), RadioButton).Checked = True
        Dim g As ControlLibrary.MyGrid = F(frm, "grdval")
        For Each v As String In vals
            If g.Text(g.RowCount - 1, 1) <> "" Then CType(F(frm, "cmdAdd"), IButtonControl).PerformClick()
            g.Text(g.RowCount - 1, 1) = v
        Next
    End Sub

    <Fact>
    Public Sub DropdownEditor_SavesFixedValuesAndReadsThemBack()
        TestSession.SignIn()
        Dim name As String = "D" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim frm As New frmAdm_StdDropdown
        Dim res As String = ""
        Edit(frm, "btnOK", Sub()
                                           CType(F(frm, "txtName"), Control).Text = name
                                           FillValues(frm, "Red", "Blue")
                                       End Sub, Function() frm.ShowAndReturn(res, 0) = DialogResult.OK)
        Dim r As New ESStdDropdownRepo
        r.Connect(SessionContext.ConnState)
        Assert.Equal(name, res)
        Assert.Equal({"Red", "Blue"}, r.GetOne(name).ValSet.Select(Function(x) x.Val).ToArray())
    End Sub
    <Fact>
    Public Sub TreeEditor_SavesFixedNodesAndReadsThemBack()
        TestSession.SignIn()
        Dim name As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim frm As New frmAdm_StdTree
        Dim res As String = ""
        Edit(frm, "btnOK", Sub()
                                           CType(F(frm, "txtStdName"), Control).Text = name
                                           CType(F(frm, "optDs0"), RadioButton).Checked = True
                                           CType(F(frm, "tvValues"), TreeView).Nodes.Add("NF", "Fruit").Nodes.Add("NF1", "Apple")
                                       End Sub, Function() frm.ShowAndReturn(res, 0) = DialogResult.OK)
        Dim r As New ESStdTreeRepo
        r.Connect(SessionContext.ConnState)
        Assert.Equal({"Fruit||F", "Apple|F|F1"}, r.GetOne(res).ValSet.Select(Function(x) x.Val & "|" & x.Fkey & "|" & x.Key).ToArray())
    End Sub

    <Fact>
    Public Sub TreeEditor_KeepsPathsApartWhoseTextsJoinAlike()
        TestSession.SignIn()
        Dim name As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim msgs As New List(Of String), res As String = ""
        Dim click = Sub(f As Form, btn As String) CType(FieldTests.Member(f, btn), IButtonControl).PerformClick()
        Dim input = Sub(f As Form, txt As String)
                        CType(FieldTests.Member(f, "txtContent"), Control).Text = txt
                        click(f, "cmdOk")
                    End Sub
        ' Roots 1 and 11 (each added node is selected), and under them 11 and 1: both paths read "111".
        Using FieldTests.Drive("frmAdm_StdTree|FrmPubInput", msgs,
                    Sub(f)
                        CType(FieldTests.Member(f, "txtStdName"), Control).Text = name
                        CType(FieldTests.Member(f, "optDs0"), RadioButton).Checked = True
                        click(f, "cmdAddNode")
                    End Sub,
                    Sub(f) input(f, "1"), Sub(f) click(f, "cmdAddSon"), Sub(f) input(f, "11"),
                    Sub(f) click(f, "cmdAddNode"), Sub(f) input(f, "11"), Sub(f) click(f, "cmdAddSon"), Sub(f) input(f, "1"),
                    Sub(f) click(f, "btnOK"))
            Assert.True(New frmAdm_StdTree().ShowAndReturn(res, 0) = DialogResult.OK, String.Join(" | ", msgs))
        End Using
        Dim r As New ESStdTreeRepo
        r.Connect(SessionContext.ConnState)
        Assert.Equal({"1||1", "11|1|1|11", "11||11", "1|11|11|1"}, r.GetOne(res).ValSet.Select(Function(x) x.Val & "|" & x.Fkey & "|" & x.Key).ToArray())
    End Sub

    <Fact>
    Public Sub TreeEditor_OffersATablesUsableFieldsForItsGrades()
        TestSession.SignIn()
        Dim tb As String = "tree_t" & Guid.NewGuid().ToString("N").Substring(0, 6)
        TestSession.Exec("insert into es_dt (DtName, RealName, Created) values (?, ?, 1)", tb, tb)
        Dim dtId As Integer = CInt(TestSession.Dba.LastInsertId)
        ' A picture field, which no tree level can take, before a text field.
        TestSession.Exec("insert into es_dtf (DtId, FldName, RealName, BaseType, OrdNo) values (?, 'photo', 'photo', 5, 1), (?, 'code', 'code', 1, 2)", dtId, dtId)
        Dim msgs As New List(Of String), offered As String = Nothing, res As String = ""
        Using FieldTests.Drive("frmAdm_StdTree", msgs,
                    Sub(f) CType(FieldTests.Member(f, "optDs1"), RadioButton).Checked = True,
                    Sub(f) CType(FieldTests.Member(f, "cboDatatables"), ControlLibrary.MyCbo).ItemData = dtId,
                    Sub(f)
                        Dim grd As ControlLibrary.MyGrid = FieldTests.Member(f, "grd")
                        offered = String.Join(",", CType(grd.Columns(grd.ColumnIndex(1)), DataGridViewComboBoxColumn).Items.Cast(Of ControlLibrary.CboItem).Select(Function(i) i.Text))
                        f.Close()
                    End Sub)
            Call New frmAdm_StdTree().ShowAndReturn(res, 0)
        End Using
        Assert.True("code" = offered, offered & " | " & String.Join(" | ", msgs))
    End Sub

    <Fact>
    Public Sub AutoIdEditor_SavesItsPartsAndReadsThemBack()
        TestSession.SignIn()
        Dim name As String = "A" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim frm As New frmAdm_StdAutoId
        Dim res As String = ""
        Edit(frm, "OkButton", Sub()
                                              frm.NameTextBox.Text = name
                                              With frm.PartsGrid
                                                  .RowCount = 2
                                                  .SetRow(0, CInt(CESEnum_IdPartType.FixText), "INV", 0, "1")
                                                  .SetRow(1, CInt(CESEnum_IdPartType.NumLen), "4", 0, "4")
                                              End With
                                          End Sub, Function() frm.ShowAndReturn(res, 0) = DialogResult.OK)
        Dim r As New ESStdAutoIdRepo
        r.Connect(SessionContext.ConnState)
        Assert.Equal({"1:INV:0", "4::4"}, r.GetOne(res).Parts.Select(Function(p) CInt(p.PartType) & ":" & p.FixText & ":" & p.NumLen).ToArray())
    End Sub
    <Fact>
    Public Sub FormControlEditor_SavesFixedValuesAndReadsThemBack()
        TestSession.SignIn()
        Dim name As String = "C" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim frm As New frmAdm_StdFormControl
        Dim res As String = ""
        Edit(frm, "btnOK", Sub()
                               CType(F(frm, "txtName"), Control).Text = name
                               FillValues(frm, "Yes", "No")
                           End Sub, Function() frm.ShowAndReturn(res, 0) = DialogResult.OK)
        Dim r As New ESStdFormControlRepo
        r.Connect(SessionContext.ConnState)
        Assert.Equal({"Yes", "No"}, r.GetOne(res).ValSet.Select(Function(x) x.Val).ToArray())
    End Sub
    <Fact>
    Public Sub ListEditor_SavesTableAndFieldsAndReadsThemBack()
        TestSession.SignIn()
        Dim tb As String = "edt_t" & Guid.NewGuid().ToString("N").Substring(0, 8)
        TestSession.Exec("create table " & tb & " (code varchar(20))")
        TestSession.Exec("insert into es_dt (DtName, RealName, Created) values (?, ?, 1)", tb, tb)
        Dim dtId As Integer = CInt(TestSession.Dba.LastInsertId)
        TestSession.Exec("insert into es_dtf (DtId, FldName, RealName) values (?, 'code', 'code')", dtId)
        Dim fldId As Integer = CInt(TestSession.Dba.LastInsertId)
        Dim frm As New frmAdm_StdList
        Dim res As String = ""
        Edit(frm, "btnOK", Sub()
                               CType(F(frm, "txtName"), Control).Text = "L" & tb
                               CType(F(frm, "cboDatatables"), Control).Text = tb
                               CType(F(frm, "cmdAdd"), IButtonControl).PerformClick()
                               Dim g As ControlLibrary.MyGrid = F(frm, "grd")
                               g.Text(0, 2) = CStr(fldId) : g.Text(0, 6) = "Code"
                               ' Paging off after the page size was emptied: the size box is not read.
                               CType(F(frm, "txtPageSize"), Control).Text = ""
                               CType(F(frm, "chkByPage"), CheckBox).Checked = False
                           End Sub, Function() frm.ShowAndReturn(res, 0) = DialogResult.OK)
        Dim r As New ESStdListRepo
        r.Connect(SessionContext.ConnState)
        Dim l As ESStdList = r.GetOne(res)
        Assert.Equal({dtId, fldId}, {l.Ds.DtId, l.ListFld(0).FldId})
        Assert.Equal({"L" & tb, "Code"}, {l.Name, l.ListFld(0).DispName})
        Assert.Equal({True, 50}, {CObj(l.NoPage), CObj(l.PageSize)})
    End Sub
    <Fact>
    Public Sub BarcodeEditor_SavesItsPartsAndReadsThemBack()
        TestSession.SignIn()
        Dim name As String = "B" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim frm As New frmAdm_Std2dBarcode
        Dim res As String = ""
        Edit(frm, "cmdOk", Sub()
                               CType(F(frm, "txtName"), Control).Text = name
                               CType(F(frm, "txtPartNum"), Control).Text = "1"
                               Dim g As ControlLibrary.MyGrid = F(frm, "grd")
                               If g.RowCount = 0 Then g.RowCount = 1
                               g.Text(0, 1) = "Serial"
                           End Sub, Function() frm.ShowAndReturn(0, 0, False, res))
        Dim r As New ESStd2dBarCodeRepo
        r.Connect(SessionContext.ConnState)
        Dim b As ESStd2dBarCode = r.GetOne(res)
        Assert.Equal({name, "Serial"}, {b.Name, b.Parts(0).PartName})
    End Sub
    <Fact>
    Public Sub WebApiEditor_TopTableTakesAndSavesTheSuccessCode()
        TestSession.SignIn()
        Dim name As String = "W" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim frm As New ExcelUI.frmAdm_WebApi
        Dim res As String = ""
        Edit(frm, "btnOK", Sub()
                               CType(F(frm, "txtName"), Control).Text = name
                               CType(F(frm, "txtApiUrl"), Control).Text = "http://localhost/api"
                               frm.RequestRichBox.Text = "{""q"":1}"
                               CType(F(frm, "btnRequestNext"), IButtonControl).PerformClick()
                               CType(F(frm, "SSTab1"), TabControl).SelectedIndex = 1
                               frm.ResponseRichBox.Text = "{""code"":0,""data"":[{""id"":1}]}"
                               CType(F(frm, "btnResponseNext"), IButtonControl).PerformClick()
                               Dim tabs As ControlLibrary.MyGrid = F(frm, "grdResponseTab"), flds As ControlLibrary.MyGrid = F(frm, "grdResponseFld")
                               TestSession.ClickCell(tabs, 1, tabs.ColumnIndex(2))
                               TestSession.ClickCell(tabs, 0, tabs.ColumnIndex(2))
                               TestSession.ClickCell(flds, 0, flds.ColumnIndex(5))
                               TestSession.Type(frm, "0")
                               CType(F(frm, "btnOK"), Control).Focus()
                           End Sub, Function() frm.ShowAndReturn(res, 0) = DialogResult.OK)
        Dim r As New ESWebApiRepo
        r.Connect(SessionContext.ConnState)
        Dim code As ESWebApiFld = r.GetOne(res).ResponseTabs.GetTabByFldPath("code").Flds.GetFldByPath("code")
        Assert.Equal("0", code.SuccCode)
    End Sub
    <Fact>
    Public Sub WebApiEditor_SavesARequestEditMadeAfterAResponseTableWasPicked()
        TestSession.SignIn()
        Dim api As New ESWebApi With {.Name = "W" & Guid.NewGuid().ToString("N").Substring(0, 6), .ApiUrl = "http://localhost/api"}
        Assert.True(api.JsonValueTraverse("{""q"":""""}", True))
        Assert.True(api.JsonValueTraverse("{""code"":0,""data"":[{""id"":1}]}", False))
        api.ResponseTabs.GetTabByPath("$").Flds.GetFldByPath("code").SuccCode = "0"
        Dim r As New ESWebApiRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.Add(api), r.ErrDescription)
        Dim frm As New ExcelUI.frmAdm_WebApi
        Dim name As String = api.Name
        ' The request's fields are edited after a look at the response's second table.
        Edit(frm, "btnOK", Sub()
                               Dim pages As TabControl = F(frm, "SSTab1")
                               CType(F(frm, "btnRequestNext"), IButtonControl).PerformClick()
                               pages.SelectedIndex = 1
                               CType(F(frm, "btnResponseNext"), IButtonControl).PerformClick()
                               Dim tabs As ControlLibrary.MyGrid = F(frm, "grdResponseTab"), flds As ControlLibrary.MyGrid = F(frm, "grdRequestFld")
                               TestSession.ClickCell(tabs, 1, tabs.ColumnIndex(2))
                               pages.SelectedIndex = 0
                               TestSession.ClickCell(flds, 0, flds.ColumnIndex(5))
                               TestSession.Type(frm, "7")
                               CType(F(frm, "btnOK"), Control).Focus()
                           End Sub, Function() frm.ShowAndReturn(name, 0) = DialogResult.OK)
        Assert.Equal("7", r.GetOne(name).RequestTabs.GetTabByFldPath("q").Flds.GetFldByPath("q").DefaultVal)
    End Sub
End Class
