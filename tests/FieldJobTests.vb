Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' The field jobs through CMControl: defining fields from selected cells, the table designer, the
''' field picker. The dialogs are driven by their own buttons; message boxes are answered Yes.
''' </summary>
Public Class FieldJobTests
    ''' <summary>A click on a toolbar button as the toolbar reports it (Mono's PerformClick raises only the item's Click).</summary>
    Private Shared Sub Tool(ByVal f As Object, ByVal name As String)
        Dim strip As ToolStrip = CType(FieldTests.Member(f, "MainToolStrip"), ToolStrip)
        GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(strip, New Object() {New ToolStripItemClickedEventArgs(strip.Items(name))})
    End Sub

    Private Shared Sub Press(ByVal f As Object, ByVal name As String)
        CallByName(FieldTests.Member(f, name), "PerformClick", CallType.Method)
    End Sub

    <Fact>
    Public Sub DefineFldsMakesANewTableFromTheSelectedCells()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim cells As String = "<root sheetId=""0"" cells=""C2:C3""><simple><c address=""C2"" left=""客户""/><c address=""C3"" left=""金额""/></simple></root>"
        Dim msgs As New List(Of String), id As Integer
        Dim nxt As Action(Of Form) = Sub(f) Press(f, "NextButton")
        Using FieldTests.Drive("FieldDefinitionDialog", msgs, nxt, nxt, nxt, nxt, nxt, nxt)
            id = CMControl.DefineFlds(rtId, "订单" & rtId, cells, True)
        End Using
        Assert.True(id > 0, String.Join(" | ", msgs))
        Dim t As ESRtTable = FieldTests.Repo().GetAll(rtId).ItemById(id)
        Assert.Equal({"客户|C2|2|3|文本", "金额|C3|3|3|数值"}, t.Fields.Select(Function(f) f.Name & "|" & f.DataRng & "|" & f.Rf & "|" & f.Cf & "|" & f.DataType).ToArray())
        Using rs As IESRecordset = TestSession.Query("select Ver from es_tmp where RtId = ?", CInt(rtId))
            Assert.Equal(1, CInt(rs.fields("Ver")))
        End Using
    End Sub

    <Fact>
    Public Sub DefineFldsNamesACellWithoutLabel()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim cells As String = "<root sheetId=""0"" cells=""C2,G2""><simple><c address=""C2"" left=""客户""/><c address=""G2""/></simple></root>"
        Dim msgs As New List(Of String), id As Integer
        Dim nxt As Action(Of Form) = Sub(f) Press(f, "NextButton")
        Dim grid = Function(f As Form) CType(FieldTests.Member(f, "Grid"), ControlLibrary.MyGrid)
        Using FieldTests.Drive("FieldDefinitionDialog", msgs, nxt, nxt,
                    Sub(f)
                        ' G2's type picked, its name typed into its name cell, then a click on another cell
                        TestSession.ClickCell(grid(f), 1, grid(f).ColumnIndex(4))
                        CType(grid(f).EditingControl, ComboBox).SelectedIndex = 0
                        TestSession.ClickCell(grid(f), 1, grid(f).ColumnIndex(2))
                        CType(grid(f).EditingControl, ComboBox).Text = "备注"
                        TestSession.ClickCell(grid(f), 0, grid(f).ColumnIndex(1))
                    End Sub, nxt, nxt, nxt, nxt)
            id = CMControl.DefineFlds(rtId, "单" & rtId, cells, True)
        End Using
        Assert.True(id > 0, String.Join(" | ", msgs))
        Assert.Equal({"客户|C2", "备注|G2"}, FieldTests.Repo().GetAll(rtId).ItemById(id).Fields.Select(Function(f) f.Name & "|" & f.DataRng).ToArray())
    End Sub

    <Fact>
    Public Sub ShowTablesCreatesRenamesAndDeletesATable()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "T" & rtId)
        Dim renamed As String = "R" & rtId, created As Boolean, deleteIds As String = "", changed As Boolean
        Dim msgs As New List(Of String)
        Dim tableNode As Action(Of Form) = Sub(f) CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree).SelectedNode = CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree).GetNode("N1_" & t.Id)
        Using FieldTests.Drive("AttchFieldDialog", msgs,
                    tableNode,
                    Sub(f) CType(FieldTests.Member(f, "TableNameTextBox"), Control).Text = renamed,
                    Sub(f) Tool(f, "save"),
                    Sub(f) Tool(f, "create"),
                    Sub(f) created = FieldTests.TableExists(renamed),
                    Sub(f) Tool(f, "delete"),
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Assert.True(created, String.Join(" | ", msgs))
        Assert.Empty(msgs.Where(Function(m) m.Contains("错误")))
        Assert.Equal(CStr(t.Id), deleteIds)
        Assert.False(FieldTests.TableExists(renamed))
        Assert.Equal(0, FieldTests.Repo().GetAll(rtId).Count)
    End Sub

    <Fact>
    Public Sub ShowTablesSavesTheFieldsPage()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "P" & rtId)
        Dim deleteIds As String = "", changed As Boolean, msgs As New List(Of String)
        Dim tree = Function(f As Form) CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree)
        Dim grid = Function(f As Form) CType(FieldTests.Member(f, "FieldGrid"), ControlLibrary.MyGrid)
        Using FieldTests.Drive("AttchFieldDialog", msgs,
                    Sub(f) tree(f).SelectedNode = tree(f).GetNode("N2_" & t.Id),
                    Sub(f) grid(f).Text(1, 3) = "B5",
                    Sub(f)
                        ' the type cell (column 4) opened and 整数 picked from its list
                        TestSession.ClickCell(grid(f), 1, grid(f).ColumnIndex(4))
                        Dim cb As ComboBox = CType(grid(f).EditingControl, ComboBox)
                        cb.SelectedIndex = cb.FindStringExact("整数")
                    End Sub,
                    Sub(f) Tool(f, "save"),
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Dim fld As ESRtField = FieldTests.Repo().GetAll(rtId).ItemById(t.Id).Fields(1)
        Assert.Equal("B5|5|整数", fld.DataRng & "|" & fld.Rf & "|" & fld.DataType)
        Assert.Empty(msgs.Where(Function(m) m.Contains("错误")))
    End Sub

    <Fact>
    Public Sub ShowTablesAsksToSaveAnEditMadeAfterClearingAnEmptyFormatCell()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "E" & rtId)
        Dim deleteIds As String = "", changed As Boolean, msgs As New List(Of String)
        Dim tree = Function(f As Form) CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree)
        Dim grid = Function(f As Form) CType(FieldTests.Member(f, "FieldGrid"), ControlLibrary.MyGrid)
        Using FieldTests.Drive("AttchFieldDialog", msgs,
                    Sub(f) tree(f).SelectedNode = tree(f).GetNode("N2_" & t.Id),
                    Sub(f)
                        ' Delete on the empty 数据格式 cell (column 30) clears it
                        grid(f).CurrentCell = grid(f).Rows(1).Cells(grid(f).ColumnIndex(30))
                        GetType(DataGridView).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid(f), New Object() {New KeyEventArgs(Keys.Delete)})
                    End Sub,
                    Sub(f) grid(f).Text(1, 3) = "B5",
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Assert.Equal("B5", FieldTests.Repo().GetAll(rtId).ItemById(t.Id).Fields(1).DataRng)
    End Sub

    <Fact>
    Public Sub ShowTablesOpensTheRequiredConditionOfAFieldMadeRequiredInTheGrid()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "Q" & rtId)
        Dim deleteIds As String = "", changed As Boolean, msgs As New List(Of String), locked As Boolean = True
        Dim tree = Function(f As Form) CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree)
        Dim grid = Function(f As Form) CType(FieldTests.Member(f, "FieldGrid"), ControlLibrary.MyGrid)
        Using FieldTests.Drive("AttchFieldDialog", msgs,
                    Sub(f) tree(f).SelectedNode = tree(f).GetNode("N2_" & t.Id),
                    Sub(f)
                        ' 必填 (column 6) set to True through its drop-down, as the user picks it
                        grid(f).CurrentCell = grid(f).Rows(1).Cells(grid(f).ColumnIndex(6))
                        grid(f).BeginEdit(True)
                        Dim cb As ComboBox = CType(grid(f).EditingControl, ComboBox)
                        cb.SelectedIndex = cb.FindStringExact("True")
                        locked = grid(f).CellReadonly(1, 7)
                    End Sub,
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Assert.False(locked, String.Join(" | ", msgs))
    End Sub

    <Fact>
    Public Sub AFieldBoundToATreeShowsItsDataSpecAgain()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "B" & rtId)
        Dim tree As New ESStdTree With {.Name = "T" & rtId}
        tree.ValSet.Add("North", "N", "")
        Dim r As New ESStdTreeRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.Add(tree), r.ErrDescription)
        Dim msgs As New List(Of String), ok As Boolean
        ' The tree is picked as the user picks it: 选择, 树形选择, the tree, 确定; then OK.
        Using FieldTests.Drive("ComboGridDialog|StdSelectDialog", msgs,
                    Sub(x) Press(x, "SelectStdButton"),
                    Sub(x)
                        Dim tv As ControlLibrary.MyTree = CType(FieldTests.Member(x, "tv"), ControlLibrary.MyTree)
                        Dim grd As ControlLibrary.MyGrid = CType(FieldTests.Member(x, "grd"), ControlLibrary.MyGrid)
                        tv.SelectedNode = tv.GetNode("k" & CInt(CESEnum_StdType.StdTree))
                        grd.SelectedRow(grd.FindRow(1, tree.Name))
                        Press(x, "cmdOk")
                    End Sub,
                    Sub(x) Press(x, "OkButton"))
            ok = ReportDialogHelpers.ShowFieldOverlapDialog(t, FieldTests.Repo().GetAll(rtId), t.Fields(0))
        End Using
        Assert.True(ok, String.Join(" | ", msgs))
        Assert.Equal(tree.Name, FieldTests.Repo().GetAll(rtId).ItemById(t.Id).Fields(0).StdName)
    End Sub

    <Fact>
    Public Sub ShowTablesShowsTheNameOfAComputedFieldAddedWithRowsTicked()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "C" & rtId)
        Dim msgs As New List(Of String), name As String = "", deleteIds As String = "", changed As Boolean
        Dim tree = Function(f As Form) CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree)
        Dim grid = Function(f As Form) CType(FieldTests.Member(f, "FieldGrid"), ControlLibrary.MyGrid)
        Using FieldTests.Drive("AttchFieldDialog|frmDgn_AttchFldCompute", msgs,
                    Sub(f) tree(f).SelectedNode = tree(f).GetNode("N2_" & t.Id),
                    Sub(f) CType(FieldTests.Member(f, "MultiSelectCheck"), CheckBox).Checked = True,
                    Sub(f) CType(FieldTests.Member(f, "AddComputeFieldItem"), ToolStripMenuItem).PerformClick(),
                    Sub(f)
                        CType(FieldTests.Member(f, "txtName"), Control).Text = "合计"
                        CType(FieldTests.Member(f, "txtExpr"), Control).Text = "1+1"
                        Press(f, "cmdOk")
                    End Sub,
                    Sub(f) name = grid(f).Text(2, 2),
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Assert.True("合计" = name, String.Join(" | ", msgs))
    End Sub

    <Fact>
    Public Sub ShowTablesBindsTwoComputedFieldsToFieldsNotCreated()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "V" & rtId)
        TestSession.Exec("update es_dtf set IsVirtual = 1 where DtfId in (select DtfId from es_rtf where RttId = ?)", t.Id)
        Dim msgs As New List(Of String), deleteIds As String = "", changed As Boolean
        Dim tree = Function(f As Form) CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree)
        ' 计算字段, 绑定到本表上的未创建字段, the field, its formula, 确定
        Dim bind = Function(fld As ESRtField) Sub(f As Form)
                                                   CType(FieldTests.Member(f, "rboAttchBind"), RadioButton).Checked = True
                                                   CType(FieldTests.Member(f, "cboFlds"), ControlLibrary.MyNoEditCbo).ItemData = fld.Id
                                                   CType(FieldTests.Member(f, "txtExpr"), Control).Text = "1+" & fld.Id
                                                   Press(f, "cmdOk")
                                               End Sub
        Dim add As Action(Of Form) = Sub(f) CType(FieldTests.Member(f, "AddComputeFieldItem"), ToolStripMenuItem).PerformClick()
        Using FieldTests.Drive("AttchFieldDialog|frmDgn_AttchFldCompute", msgs,
                    Sub(f) tree(f).SelectedNode = tree(f).GetNode("N2_" & t.Id),
                    add, bind(t.Fields(0)), add, bind(t.Fields(1)),
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Assert.Empty(msgs.Where(Function(m) m.Contains("已定义")))
        Dim bound As New List(Of String)
        Using rs As IESRecordset = TestSession.Query("select BindRtfId, AttchExpr from es_rt_attch where RttId = ? order by AfId", t.Id)
            Do While Not rs.eof
                bound.Add(CStr(rs.fields("BindRtfId")) & "|" & CStr(rs.fields("AttchExpr")))
                rs.MoveNext()
            Loop
        End Using
        Assert.Equal(t.Fields.Select(Function(x) x.Id & "|1+" & x.Id).ToArray(), bound.ToArray())
    End Sub

    <Fact>
    Public Sub FieldLinkOfAComputedFieldStaysOpenWhenItsSaveFails()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "L" & rtId)
        Dim a As New ESAttchField With {.RttId = t.Id, .RtId = rtId, .Name = "合计", .AttchType = CESEnum_AttchFldType.AutoCal, .AttchExpr = "1+1"}
        Dim r As New ESAttchFieldRepo
        r.Connect(SessionContext.ConnState)
        Assert.True(r.Save(a), r.ErrDescription)
        t.AttchFields.Add(a)
        Dim msgs As New List(Of String), ok As Boolean, db As String = SessionContext.ConnState.db
        ' A link to a url, saved while the database refuses the connection; then 取消.
        Try
            Using FieldTests.Drive("FieldLinkDialog", msgs,
                        Sub(f)
                            CType(FieldTests.Member(f, "cboLinkType"), ControlLibrary.MyNoEditCbo).ItemData = Enum_LinkType.ltUrl
                            CType(FieldTests.Member(f, "txtUrl"), Control).Text = "http://example.com/"
                            SessionContext.ConnState.db = "gone" & rtId
                            Press(f, "cmdOk")
                        End Sub,
                        Sub(f) Press(f, "cmdCancel"))
                ok = ReportDialogHelpers.ShowTableSettingsDialog(t, a.Id)
            End Using
        Finally
            SessionContext.ConnState.db = db
        End Try
        Assert.NotEmpty(msgs)
        Assert.False(ok)
    End Sub

    ''' <summary>A template with a created table, so every open type of a link to it is offered.</summary>
    Private Shared Function LinkedTemplate() As ESRtTable
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "K" & rtId)
        Assert.True(FieldTests.Repo().CreateTable(t))
        Return t
    End Function

    ''' <summary>The template picker's step: each template's row clicked (which ticks it), then OK.</summary>
    Private Shared Function PickTemplates(ByVal ParamArray tabs() As ESRtTable) As Action(Of Form)
        Return Sub(x)
                   Dim g As ControlLibrary.MyGrid = CType(FieldTests.Member(x, "grd"), ControlLibrary.MyGrid)
                   For Each tb As ESRtTable In tabs
                       TestSession.ClickCell(g, g.FindRow(g.ColumnCount - 1, tb.RtId), 0)
                   Next
                   Press(x, "btnOK")
               End Sub
    End Function

    <Fact>
    Public Sub FieldLinkKeepsTheOptionsOfALinkWhileTheTemplatePickerIsOpen()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "L" & rtId), a As ESRtTable = LinkedTemplate()
        ' The field opens the case of its value in the other template (open type 1), for users with
        ' the right only, closing the case it is opened from.
        Dim fld As ESRtField = t.Fields(0)
        fld.FldLinks.Add(New ESRtFldLink With {.LinkRtId = a.RtId, .LinkRtName = "FT" & a.RtId, .LinkEditMode = 1,
                                                .LinkPara = a.Fields(0).Id & "=" & fld.Id, .CheckAuth = True, .CloseOriCase = True})
        fld.FldLinks.LinkType = Enum_LinkType.ltR : fld.LinkType = Enum_LinkType.ltR
        Dim msgs As New List(Of String), ok As Boolean
        ' 选择 opened and cancelled, then 确定.
        Using FieldTests.Drive("FieldLinkDialog|frmDgn_TmpSelect", msgs,
                    Sub(f) Press(f, "cmdSelTmp"),
                    Sub(x) Press(x, "btnCancel"),
                    Sub(f) Press(f, "cmdOk"))
            ok = ReportDialogHelpers.ShowTableSettingsDialog(t, fld.Id)
        End Using
        Assert.True(ok, String.Join(" | ", msgs))
        Dim r As New ESRtFieldRepo
        r.Connect(SessionContext.ConnState)
        Dim l As ESRtFldLink = r.GetOne(fld.Id).FldLinks(0)
        Assert.Equal("1|True|True", l.LinkEditMode & "|" & l.CheckAuth & "|" & l.CloseOriCase)
    End Sub

    <Fact>
    Public Sub FieldLinkShowsTheTemplatesPickedAfterTheLinkTypeChangedWithTheirOwnOptions()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "L" & rtId)
        Dim a As ESRtTable = LinkedTemplate(), c As ESRtTable = LinkedTemplate(), d As ESRtTable = LinkedTemplate()
        ' The field opens the case of its value in one template, closing the case it is opened from.
        Dim fld As ESRtField = t.Fields(0)
        fld.FldLinks.Add(New ESRtFldLink With {.LinkRtId = a.RtId, .LinkRtName = "FT" & a.RtId, .LinkEditMode = 1,
                                                .LinkPara = a.Fields(0).Id & "=" & fld.Id, .CloseOriCase = True})
        fld.FldLinks.LinkType = Enum_LinkType.ltR : fld.LinkType = Enum_LinkType.ltR
        Dim msgs As New List(Of String), closeOri As Boolean = True
        ' 按条件链接到模板, 选择 two other templates: the first is shown.
        Using FieldTests.Drive("FieldLinkDialog|frmDgn_TmpSelect", msgs,
                    Sub(f)
                        CType(FieldTests.Member(f, "cboLinkType"), ControlLibrary.MyNoEditCbo).ItemData = Enum_LinkType.ltMixR
                        Press(f, "cmdSelTmp")
                    End Sub,
                    PickTemplates(c, d),
                    Sub(f)
                        closeOri = CType(FieldTests.Member(f, "chkCloseOriCase"), CheckBox).Checked
                        Press(f, "cmdCancel")
                    End Sub)
            ReportDialogHelpers.ShowTableSettingsDialog(t, fld.Id)
        End Using
        Assert.False(closeOri, String.Join(" | ", msgs))
    End Sub

    <Fact>
    Public Sub FieldLinkKeepsTheOptionsOfEachTemplateWhenAnEarlierOneIsNoLongerPicked()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "L" & rtId)
        Dim a As ESRtTable = LinkedTemplate(), b As ESRtTable = LinkedTemplate(), c As ESRtTable = LinkedTemplate()
        ' Links by condition to two templates; the second closes the case it is opened from.
        Dim fld As ESRtField = t.Fields(0)
        For Each x As ESRtTable In {a, b}
            fld.FldLinks.Add(New ESRtFldLink With {.LinkRtId = x.RtId, .LinkRtName = "FT" & x.RtId, .LinkEditMode = 1, .OpCond = "1=1",
                                                    .LinkPara = x.Fields(0).Id & "=" & fld.Id, .CloseOriCase = x Is b})
        Next
        fld.FldLinks.LinkType = Enum_LinkType.ltMixR : fld.LinkType = Enum_LinkType.ltMixR
        Dim msgs As New List(Of String), closeOri As Boolean = True
        Dim tmpl = Function(f As Form) CType(FieldTests.Member(f, "TmplGrid"), ControlLibrary.MyGrid)
        ' The second template's row clicked, then 选择: the first unticked, a third ticked; the third's row clicked.
        Using FieldTests.Drive("FieldLinkDialog|frmDgn_TmpSelect", msgs,
                    Sub(f)
                        TestSession.ClickCell(tmpl(f), 1, tmpl(f).ColumnIndex(2))
                        Press(f, "cmdSelTmp")
                    End Sub,
                    PickTemplates(a, c),
                    Sub(f) TestSession.ClickCell(tmpl(f), tmpl(f).FindRow(1, c.RtId), tmpl(f).ColumnIndex(2)),
                    Sub(f)
                        closeOri = CType(FieldTests.Member(f, "chkCloseOriCase"), CheckBox).Checked
                        Press(f, "cmdCancel")
                    End Sub)
            ReportDialogHelpers.ShowTableSettingsDialog(t, fld.Id)
        End Using
        Assert.False(closeOri, String.Join(" | ", msgs))
    End Sub

    <Fact>
    Public Sub ShowTablesGoesToFieldsAndBackWithoutChanges()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "T" & rtId)
        Dim msgs As New List(Of String), name As String = "", deleteIds As String = "", changed As Boolean
        ' A click on a tree node: the tree takes the focus, then the node is selected.
        Dim node As Func(Of String, Action(Of Form)) = Function(key) Sub(f)
                                                                    Dim tree As ControlLibrary.MyNewTree = CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree)
                                                                    tree.Focus()
                                                                    tree.SelectedNode = tree.GetNode(key)
                                                                End Sub
        Using FieldTests.Drive("AttchFieldDialog", msgs, node("N2_" & t.Id), node("N0_0"),
                    Sub(f) name = CType(FieldTests.Member(f, "TableGrid"), ControlLibrary.MyGrid).Text(0, 1),
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Assert.Empty(msgs)
        Assert.Equal(t.Name, name)
    End Sub

    <Fact>
    Public Sub ShowTablesOpensATableRenamedInTheListFromItsNode()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "T" & rtId)
        Dim msgs As New List(Of String), shown As String = "", deleteIds As String = "", changed As Boolean
        Dim tree = Function(f As Form) CType(FieldTests.Member(f, "TableTree"), ControlLibrary.MyNewTree)
        Using FieldTests.Drive("AttchFieldDialog", msgs,
                    Sub(f) CType(FieldTests.Member(f, "TableGrid"), ControlLibrary.MyGrid).Text(0, 1) = "N" & rtId,
                    Sub(f) tree(f).SelectedNode = tree(f).GetNode("N1_" & t.Id),
                    Sub(f) shown = CType(FieldTests.Member(f, "TableNameTextBox"), Control).Text,
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Assert.True("N" & rtId = shown, String.Join(" | ", msgs))
    End Sub

    <Fact>
    Public Sub ShowTablesSavesATableRenamedInTheList()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "T" & rtId)
        ' a second table, stored with order 0 as the first: the save renumbers it and rebuilds the tree
        FieldTests.NewTable(rtId, "U" & rtId)
        Dim msgs As New List(Of String), deleteIds As String = "", changed As Boolean
        Using FieldTests.Drive("AttchFieldDialog", msgs,
                    Sub(f) CType(FieldTests.Member(f, "TableGrid"), ControlLibrary.MyGrid).Text(0, 1) = "N" & rtId,
                    Sub(f) Tool(f, "save"),
                    Sub(f) f.Close())
            CMControl.ShowTables(rtId, deleteIds, changed)
        End Using
        Assert.Empty(msgs)
        Assert.Equal("N" & rtId, FieldTests.Repo().GetAll(rtId).ItemById(t.Id).Name)
    End Sub

    <Fact>
    Public Sub AttchFldJoinSavesAJoinedFieldOfTheChosenTable()
        Dim src As String = RuleTests.NewOrders()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "J" & rtId)
        Dim dtId As Integer
        Using rs As IESRecordset = TestSession.Query("select DtId from es_dt where DtName = ?", src)
            dtId = CInt(rs.fields("DtId"))
        End Using
        Dim msgs As New List(Of String), tabCell As String = "", flds As Integer
        Using FieldTests.Drive("frmDgn_AttchFldJoin", msgs,
                    Sub(f)
                        Dim join As ControlLibrary.MyGrid = CType(FieldTests.Member(f, "grdJoin"), ControlLibrary.MyGrid)
                        Dim fld As ControlLibrary.MyGrid = CType(FieldTests.Member(f, "grdFld"), ControlLibrary.MyGrid)
                        CType(FieldTests.Member(f, "cboDatatables"), ControlLibrary.MyNoEditCbo).ItemData = dtId
                        tabCell = join.Text(0, 3) : flds = fld.RowCount
                        join.Text(0, 1) = "Cust" : join.Text(0, 4) = t.Fields(0).Name
                        fld.Checked(fld.FindRow(1, "Amount")) = True
                        Press(f, "cmdOk")
                    End Sub)
            Assert.Equal(DialogResult.OK, New frmDgn_AttchFldJoin().ShowAndReturn(t))
        End Using
        Assert.Empty(msgs)
        Assert.Equal(t.Name, tabCell)
        Assert.Equal(3, flds)
        Using rs As IESRecordset = TestSession.Query("select AttchExpr, JoinCond from es_rt_attch where RttId = ?", t.Id)
            Assert.Equal(src & ".Amount", CStr(rs.fields("AttchExpr")))
            Assert.Equal("<joins><join left=""" & src & ".Cust"" op=""="" right=""" & t.Name & ".fB2"" /></joins>", CStr(rs.fields("JoinCond")))
        End Using
    End Sub

    <Fact>
    Public Sub AttchFldJoinTakesATemplateFieldPickedBeforeTheTable()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "K" & rtId)
        Dim msgs As New List(Of String), picked As String = ""
        Dim join = Function(f As Form) CType(FieldTests.Member(f, "grdJoin"), ControlLibrary.MyGrid)
        Using FieldTests.Drive("frmDgn_AttchFldJoin|frmPub_SearchGrid", msgs,
                    Sub(f) f.GetType().GetMethod("grdFld_popup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, New Object() {Nothing, New ControlLibrary.BtnPopupEventArgs(0, 4)}),
                    Sub(x) Press(x, "OkButton"),
                    Sub(f) picked = join(f).Text(0, 4),
                    Sub(f) Press(f, "cmdCancel"))
            Call New frmDgn_AttchFldJoin().ShowAndReturn(t)
        End Using
        Assert.Empty(msgs)
        Assert.Equal(t.Fields(0).Name, picked)
    End Sub

    <Fact>
    Public Sub AttchFldJoinListsTheFieldsOfAPickedView()
        Dim v As ESDBView = RuleTests.NewView(RuleTests.NewOrders())
        Dim t As ESRtTable = FieldTests.NewTable(FieldTests.NewTemplate(), "J" & v.Id)
        Dim msgs As New List(Of String), names As New List(Of String)
        Using FieldTests.Drive("frmDgn_AttchFldJoin", msgs,
                    Sub(f)
                        Dim fld As ControlLibrary.MyGrid = CType(FieldTests.Member(f, "grdFld"), ControlLibrary.MyGrid)
                        CType(FieldTests.Member(f, "cboDatatables"), ControlLibrary.MyNoEditCbo).ItemData = v.Id
                        names.AddRange(Enumerable.Range(0, fld.RowCount).Select(Function(i) fld.Text(i, 1)))
                        Press(f, "cmdCancel")
                    End Sub)
            Assert.Equal(DialogResult.Cancel, New frmDgn_AttchFldJoin().ShowAndReturn(t))
        End Using
        Assert.Empty(msgs)
        Assert.Equal({"Amt", "Who"}, names)
    End Sub

    <Fact>
    Public Sub ShowSelFldsGivesBackTheIdsAndNamesOfTheTickedFields()
        TestSession.SignIn()
        Dim rtId As String = FieldTests.NewTemplate()
        Dim t As ESRtTable = FieldTests.NewTable(rtId, "S" & rtId)
        Dim ids As String = CStr(t.Fields(0).Id), names As String = "", msgs As New List(Of String)
        Using FieldTests.Drive("FieldPickerDialog", msgs,
                    Sub(f) CType(FieldTests.Member(f, "FieldTree"), ControlLibrary.MyNewTree).GetNode(CStr(t.Fields(1).Id)).Checked = True,
                    Sub(f) Press(f, "OkButton"))
            Assert.True(CMControl.ShowSelFlds(rtId, "字段", ids, names, False, True))
        End Using
        Assert.Equal(t.Fields(0).Id & "," & t.Fields(1).Id, ids)
        Assert.Equal(t.Name & ".fB2," & t.Name & ".fB3", names)
    End Sub
End Class
