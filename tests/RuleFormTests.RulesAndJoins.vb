Imports CLDBCommon
Imports ClESRule

''' <summary>The rule jobs through CMControl (SelectRules, ShowForm_RuleInput) and the join dialog.</summary>
Partial Public Class RuleFormTests
    Private Shared Function NewRule(ByVal rtId As String, ByVal name As String, ByVal type As Enum_RuleType, ByVal op As String, ByVal order As Integer, Optional ByVal vba As Boolean = False) As cRuleBase
        Dim r As cRuleBase = If(cRuleBase.IsQueryType(type), New cRuleQry With {.Dts = "x"}, New cRuleBase)
        r.RtId = rtId : r.RuleName = name : r.RuleType = type : r.Op = op : r.AppOrder = order : r.AppVBA = vba
        Dim repo As New cRuleQryRepo
        repo.Connect(SessionContext.ConnState, "", "")
        Assert.True(repo.Add(r), repo.ErrDescription)
        Return r
    End Function

    <Fact>
    Public Sub SelectRulesOffersQueryAndUpdateRulesInRunOrderWithoutVba()
        TestSession.SignIn()
        Dim rtId As String = CStr(New Random().Next(100000, 999999))
        Dim late As cRuleBase = NewRule(rtId, "late", Enum_RuleType.RT_GetData, "0", 3)
        NewRule(rtId, "vba", Enum_RuleType.RT_GetData, "0,4", 1, True)
        Dim upd As cRuleBase = NewRule(rtId, "upd", Enum_RuleType.RT_ModiData, "4", 2)
        NewRule(rtId, "other", Enum_RuleType.RT_ModiData, "1", 0)
        Dim repo As New cRuleQryRepo
        repo.Connect(SessionContext.ConnState, "", "")
        Dim qrys As cRuleQrys = repo.GetAll(New CESType_FilterRule With {.rtIds = rtId, .SuperRuleType = Enum_SuperRuleType.SRT_Query})
        Dim upds As cRules = CType(repo, cRuleBaseRepo).GetAll(New CESType_FilterRule With {.rtIds = rtId, .SuperRuleType = Enum_SuperRuleType.SRT_Update})
        Dim ids As String = "", rows As Integer = -1
        Dim res As Boolean = Drive(Function() ObtaTor.CMControl.SelectRules(qrys, rtId, ids, upds),
                                        Sub(f)
                                            Dim g As ControlLibrary.MyGrid = C(Of ControlLibrary.MyGrid)(f, "grd")
                                            rows = g.RowCount
                                            For i As Integer = 0 To g.RowCount - 1
                                                g.Checked(i) = True
                                            Next
                                            Click(f, "OKButton")
                                        End Sub)
        Assert.True(res)
        Assert.Equal(2, rows)
        Assert.Equal(upd.RuleId & "," & late.RuleId, ids)
    End Sub

    <Fact>
    Public Sub RuleInputFormGivesNameValueList()
        TestSession.SignIn()
        Dim vals As String = ""
        Dim res As Boolean = Drive(Function() ObtaTor.CMControl.ShowForm_RuleInput("输入.n:2,输入.d:3,输入.s:1", vals),
                                        Sub(f)
                                            Dim g As ControlLibrary.MyGrid = C(Of ControlLibrary.MyGrid)(f, "grd")
                                            g.Text(0, 2) = "12" : g.Text(1, 2) = "2024-01-02" : g.Text(2, 2) = "abc"
                                            Click(f, "btnOk")
                                        End Sub)
        Assert.True(res)
        Assert.Equal("输入.n:12,输入.d:2024-01-02,输入.s:abc", vals)
    End Sub

    <Fact>
    Public Sub RuleInputFormTakesTypedValues()
        TestSession.SignIn()
        Dim vals As String = "", n As Integer = 0
        Assert.True(Drive(Function() ObtaTor.CMControl.ShowForm_RuleInput("qty:2,day:4", vals),
                          Sub(f)
                              n += 1
                              If n > 1 Then Exit Sub
                              Dim g As ControlLibrary.MyGrid = C(Of ControlLibrary.MyGrid)(f, "grd")
                              TestSession.ClickCell(g, 0, g.ColumnIndex(2))
                              TestSession.Type(f, "12")
                              TestSession.ClickCell(g, 1, g.ColumnIndex(2))
                              TestSession.Type(f, "2024-05-06")
                              C(Of Button)(f, "btnOk").Focus()
                              Click(f, "btnOk")
                          End Sub))
        Assert.Equal("qty:12,day:2024-05-06", vals)
    End Sub


    <Fact>
    Public Sub JoinDialogGivesTablesAndJoinXml()
        Dim a As String = RuleTests.NewOrders(), b As String = RuleTests.NewOrders()
        Dim tables As String = a & "," & b
        Dim joins As String = "<joins><join left=""" & a & ".Id"" op=""="" right=""" & b & ".Id"" leftT=""0"" rightT=""0"" /></joins>"
        Dim res As DialogResult = Drive(Function() New JoinTableDialog().ShowJoinDialog(tables, joins),
                                        Sub(f) Click(f, "cmdOk"))
        Assert.Equal(DialogResult.OK, res)
        Assert.Equal(a & "," & b, tables)
        Assert.Equal("<joins><join left=""" & a & ".Id"" op=""="" right=""" & b & ".Id"" leftT=""0"" rightT=""0"" /></joins>", joins)
    End Sub

    <Fact>
    Public Sub JoinDialogKeepsTheFieldsOfATablePickedAgain()
        Dim a As String = RuleTests.NewOrders(), b As String = RuleTests.NewOrders()
        Dim tables As String = a & "," & b, n As Integer = 0
        Dim joins As String = "<joins><join left=""" & a & ".Id"" op=""="" right=""" & b & ".Id"" leftT=""0"" rightT=""0"" /></joins>"
        Dim res As DialogResult = Drive(Function() New JoinTableDialog().ShowJoinDialog(tables, joins),
                                        Sub(f)
                                            n += 1
                                            If n > 1 Then Exit Sub
                                            Dim g As ControlLibrary.MyGrid = C(Of ControlLibrary.MyGrid)(f, "grd")
                                            ' The 左表 and 右表 cells: a click starts the drop-down, whose open list takes a click on the same table (Mono reports that pick again).
                                            For Each col As Integer In {0, 3}
                                                TestSession.ClickCell(g, 0, col)
                                                Dim cb As ComboBox = CType(g.EditingControl, ComboBox)
                                                cb.DroppedDown = True
                                                Dim lb As Control = CType(GetType(ComboBox).GetField("listbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(cb), Control)
                                                Dim e As New MouseEventArgs(MouseButtons.Left, 1, 5, cb.FindStringExact(If(col = 0, a, b)) * cb.ItemHeight + 3, 0)
                                                For Each m As String In {"OnMouseDown", "OnMouseUp"}
                                                    lb.GetType().GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {GetType(MouseEventArgs)}, Nothing).Invoke(lb, New Object() {e})
                                                Next
                                            Next
                                            Click(f, "cmdOk")
                                        End Sub)
        Assert.Equal(DialogResult.OK, res)
        Assert.Equal("<joins><join left=""" & a & ".Id"" op=""="" right=""" & b & ".Id"" leftT=""0"" rightT=""0"" /></joins>", joins)
    End Sub

    <Fact>
    Public Sub JoinDialogSavesAJoinMadeByClickKeysAndTab()
        Dim a As String = RuleTests.NewOrders(), b As String = RuleTests.NewOrders()
        Dim tables As String = a & "," & b, joins As String = "", n As Integer = 0
        Dim res As DialogResult = Drive(Function() New JoinTableDialog().ShowJoinDialog(tables, joins),
                                        Sub(f)
                                            n += 1
                                            If n > 1 Then Exit Sub
                                            Dim g As ControlLibrary.MyGrid = C(Of ControlLibrary.MyGrid)(f, "grd")
                                            ' A key as Mono delivers it: the grid gets Tab through ProcessDialogKey, the drop-down its arrows through KeyDown.
                                            Dim key = Sub(c As Control, k As Keys) c.GetType().GetMethod(If(TypeOf c Is DataGridView, "ProcessDialogKey", "OnKeyDown"), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {If(TypeOf c Is DataGridView, CObj(k), New KeyEventArgs(k))})
                                            C(Of Button)(f, "cmdAddJoin").PerformClick()
                                            TestSession.ClickCell(g, 0, 0)
                                            key(g.EditingControl, Keys.Down)
                                            key(g, Keys.Tab) : TestSession.Type(f, "Id")
                                            key(g, Keys.Tab) : key(g, Keys.Tab)
                                            key(g.EditingControl, Keys.Down) : key(g.EditingControl, Keys.Down)
                                            key(g, Keys.Tab) : TestSession.Type(f, "Id")
                                            key(g, Keys.Tab)
                                            Click(f, "cmdOk")
                                        End Sub)
        Assert.Equal(DialogResult.OK, res)
        Assert.Equal("<joins><join left=""" & a & ".Id"" op=""="" right=""" & b & ".Id"" leftT=""0"" rightT=""0"" /></joins>", joins)
    End Sub

    <Fact>
    Public Sub JoinDialogOpensAJoinOfATableNoLongerAmongTheDataTables()
        Dim a As String = RuleTests.NewOrders(), gone As String = "gone" & a
        Dim tables As String = a, n As Integer = 0, boxes As Integer = 0, popupError As String = ""
        Dim joins As String = "<joins><join left=""" & a & ".Id"" op=""="" right=""" & gone & ".Id"" /></joins>"
        Dim res As DialogResult = Drive(Function() New JoinTableDialog().ShowJoinDialog(tables, joins),
                                        Sub(f)
                                            If Not TypeOf f Is JoinTableDialog Then boxes += 1 : f.Close() : Exit Sub
                                            n += 1
                                            If n > 1 Then Exit Sub
                                            ' The popup of the right field (column 5) lists the fields of the right table.
                                            Try
                                                f.GetType().GetMethod("grd_PopUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {Nothing, New ControlLibrary.BtnPopupEventArgs(0, 5)})
                                            Catch ex As Exception
                                                popupError = ex.GetBaseException().Message
                                            End Try
                                            Click(f, "cmdOk")
                                        End Sub)
        Assert.Equal(0, boxes)
        Assert.Equal("", popupError)
        Assert.Equal(DialogResult.OK, res)
        Assert.Equal("<joins><join left=""" & a & ".Id"" op=""="" right=""" & gone & ".Id"" leftT=""0"" rightT=""1"" /></joins>", joins)
    End Sub

    <Fact>
    Public Sub JoinDialogRefusesAJoinWithoutItsLeftTable()
        Dim a As String = RuleTests.NewOrders(), b As String = RuleTests.NewOrders()
        Dim tables As String = a & "," & b, joins As String = "", n As Integer = 0, boxes As Integer = 0
        Dim res As DialogResult = Drive(Function() New JoinTableDialog().ShowJoinDialog(tables, joins),
                                        Sub(f)
                                            If Not TypeOf f Is JoinTableDialog Then boxes += 1 : f.Close() : Exit Sub
                                            n += 1
                                            If n > 1 Then Click(f, "cmdCancel") : Exit Sub
                                            ' A join with its fields, operator and right table, but no left table.
                                            Dim g As ControlLibrary.MyGrid = C(Of ControlLibrary.MyGrid)(f, "grd")
                                            C(Of Button)(f, "cmdAddJoin").PerformClick()
                                            g.Text(0, 2) = "Id" : g.Text(0, 4) = b : g.Text(0, 5) = "Id"
                                            Click(f, "cmdOk")
                                        End Sub)
        Assert.Equal(DialogResult.Cancel, res)
        Assert.Equal(1, boxes)
    End Sub
End Class
