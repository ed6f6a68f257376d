Imports CLDBCommon
Imports ClESRule

''' <summary>The dialogs of the rule, expression, join and view jobs, driven from a timer as a user would.</summary>
Partial Public Class RuleFormTests
    ''' <summary>
    ''' Shows the dialog through show() while a timer hands the top open form to act until show
    ''' returns; the ticks go on while a message box of the dialog is open.
    ''' </summary>
    Private Shared Function Drive(Of T)(ByVal show As Func(Of T), ByVal act As Action(Of Form)) As T
        Using tm As New Timer With {.Interval = 300}
            Dim seen As Form = Nothing
            AddHandler tm.Tick, Sub()
                                    ' A form is handed on from its second tick, once its Load (which may pump messages) is over.
                                    Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible)
                                    If f IsNot Nothing AndAlso f Is seen Then act(f)
                                    seen = f
                                End Sub
            tm.Start()
            Return show()
        End Using
    End Function

    ''' <summary>The control of the form by its name.</summary>
    Private Shared Function C(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks the button from the form's message loop, so the timer ticks on while the click waits.</summary>
    Private Shared Sub Click(ByVal f As Form, ByVal name As String, Optional ByVal after As Action = Nothing)
        Dim b As Button = C(Of Button)(f, name)
        f.BeginInvoke(Sub()
                          b.PerformClick()
                          If after IsNot Nothing Then after()
                      End Sub)
    End Sub

    <Fact>
    Public Sub ExpressionEditorRejectsBadAndReturnsGoodExpression()
        Dim t As String = RuleTests.NewOrders()
        Dim exp As String = "", isFld As Boolean, dataType As Enum_ExpDataType = Enum_ExpDataType.None
        Dim n As Integer = 0, inBadOk As Boolean = False, boxes As Integer = 0, tableNode As Boolean = False
        Dim ok As Boolean = Drive(Function() RuleFormulaHelper.ShowExpressionEditor(exp, isFld, dataType, Enum_esExpUseFor.DataFilter, Enum_ExpDataType.Bool, t, "", "", False, 0, "", ""),
                                  Sub(f)
                                      ' While OK on the bad expression waits in its message box, the box (the top form) is closed.
                                      If inBadOk Then boxes += 1 : f.Close() : Exit Sub
                                      n += 1
                                      tableNode = C(Of ControlLibrary.MyTree)(f, "tvType").GetNode("dt." & t) IsNot Nothing
                                      C(Of Control)(f, "txtExp").Text = If(n = 1, t & ".Nope > 1", t & ".Amount > 10")
                                      inBadOk = (n = 1)
                                      Click(f, "cmdOk", Sub() inBadOk = False)
                                  End Sub)
        Assert.True(ok)
        Assert.True(tableNode)
        Assert.Equal(2, n)
        Assert.True(boxes > 0)
        Assert.Equal(t & ".Amount > 10", exp)
        Assert.Equal(Enum_ExpDataType.Bool, dataType)
    End Sub

    <Fact>
    Public Sub ExpressionEditorInsertsFieldAndDateFormatOnDoubleClick()
        Dim t As String = RuleTests.NewOrders()
        Dim exp As String = "", isFld As Boolean, dataType As Enum_ExpDataType = Enum_ExpDataType.None
        Dim texts As New List(Of String), formats As Integer = 0, started As Boolean = False
        Dim dbl As Reflection.MethodInfo = GetType(TreeView).GetMethod("OnNodeMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Drive(Function() RuleFormulaHelper.ShowExpressionEditor(exp, isFld, dataType, Enum_esExpUseFor.DataFilter, Enum_ExpDataType.Bool, t, "", "", False, 0, "", ""),
              Sub(f)
                  ' The date-format dialog: OK with its default format.
                  If TypeOf f Is frmDgn_Exp_DateStyle Then formats += 1 : Click(f, "cmdOk") : Exit Sub
                  If texts.Count = 2 Then Click(f, "cmdCancel")
                  If started Then Exit Sub
                  started = True
                  Dim types As ControlLibrary.MyTree = C(Of ControlLibrary.MyTree)(f, "tvType"), opts As ControlLibrary.MyNewTree = C(Of ControlLibrary.MyNewTree)(f, "tvOption")
                  ' Double-clicks a field, then the to-text function, from the form's message loop.
                  f.BeginInvoke(Sub()
                                    For Each pick As String() In {New String() {"dt." & t, t & ".Amount"}, New String() {"esFuncD", "ToChar(<日期或数值>,<格式>)"}}
                                        types.SelectedNode = types.GetNode(pick(0))
                                        opts.SelectedNode = opts.GetNode(pick(1))
                                        dbl.Invoke(opts.MyTree1, {New TreeNodeMouseClickEventArgs(opts.SelectedNode, MouseButtons.Left, 2, 0, 0)})
                                        texts.Add(C(Of Control)(f, "txtExp").Text)
                                    Next
                                End Sub)
              End Sub)
        Assert.Equal({t & ".Amount", t & ".Amount ToChar(<日期或数值>,'YYYYMMDD')"}, texts)
        Assert.Equal(1, formats)
    End Sub

    <Fact>
    Public Sub ViewEditorSavesViewAndCreatesItInTheDatabase()
        Dim t As String = RuleTests.NewOrders()
        Dim v As New ESDBView With {.Name = "V" & t, .BaseTables = t, .Filter = t & ".Cust = 'a'", .Description = "d"}
        v.Fields.Add(New ESDBField With {.Name = "Amt", .Expr = t & ".Amount", .BaseType = CESEnum_BaseType.Number})
        Assert.True(SessionContext.Esm.SaveView(v), SessionContext.Esm.ErrDescription)
        Dim id As Integer = v.Id, name As String = v.Name
        Dim boxes As Integer = 0
        Dim ok As Boolean = Drive(Function() New ViewDefineForm().ShowEditor(id, name) = DialogResult.OK,
                                  Sub(f)
                                      Dim ed As ViewDefineForm = TryCast(f, ViewDefineForm)
                                      If ed Is Nothing Then boxes += 1 : f.Close() : Exit Sub
                                      C(Of Control)(f, "txtName").Text = "W" & t
                                      Click(f, "cmdOK")
                                  End Sub)
        Assert.True(ok)
        Assert.Equal(0, boxes)
        Assert.Equal(v.Id, id)
        Assert.Equal("W" & t, name)
        Using rs As IESRecordset = TestSession.Query("select Amt from `W" & t & "` order by Amt")
            Assert.Equal(2, rs.rowCount)
            Assert.Equal(5D, CDec(rs.fields("Amt")))
        End Using
    End Sub

    <Fact>
    Public Sub ViewEditorSaveAsStoresTheCopyWithTheEditedRemark()
        Dim t As String = RuleTests.NewOrders()
        Dim v As New ESDBView With {.Name = "S" & t, .BaseTables = t, .Remark = "old"}
        v.Fields.Add(New ESDBField With {.Name = "Amt", .Expr = t & ".Amount", .BaseType = CESEnum_BaseType.Number})
        Assert.True(SessionContext.Esm.SaveView(v), SessionContext.Esm.ErrDescription)
        Dim id As Integer = v.Id, name As String = v.Name, asked As Boolean = False
        Drive(Function() New ViewDefineForm().ShowEditor(id, name),
              Sub(f)
                  ' The copy's name is asked for; the offered S<t>_1 is taken.
                  If TypeOf f Is ObtaTor.FrmPubInput Then Click(f, "cmdOk") : Exit Sub
                  If asked Then Exit Sub
                  asked = True
                  C(Of Control)(f, "txtRemark").Text = "new"
                  Click(f, "cmdSaveAs")
              End Sub)
        Using rs As IESRecordset = TestSession.Query("select Remark from es_view where ViewName = ?", "S" & t & "_1")
            Assert.Equal(1, rs.rowCount)
            Assert.Equal("new", CStr(rs.fields("Remark")))
        End Using
    End Sub

    <Fact>
    Public Sub ViewWithDateAndTextFunctionsSavesAndSelectsTheirValues()
        Dim t As String = RuleTests.NewOrders()
        TestSession.Exec("alter table t_" & t & " add OrdDate date")
        TestSession.Exec("update t_" & t & " set OrdDate = '2026-03-05'")
        TestSession.Exec("insert into es_dtf (DtId, FldName, RealName, BaseType, OrdNo) select DtId, 'OrdDate', 'OrdDate', 3, 3 from es_dt where DtName = ?", t)
        Dim v As New ESDBView With {.Name = "F" & t, .BaseTables = t, .Filter = t & ".Id = 1"}
        For Each f As String() In {New String() {"N", "Now()"}, New String() {"D", "ToChar(" & t & ".OrdDate,'YYYY-MM-DD')"}, New String() {"A", "DateAdd('d', 1, " & t & ".OrdDate)"},
                                   New String() {"M", "DateDiff('m', " & t & ".OrdDate, ToDate('05/06/2026','DD/MM/YYYY'))"},
                                   New String() {"T", "ToChar(ToDate('2026-03-05 14:07:09','YYYY-MM-DD HH:MM:SS'),'HH:MM:SS:MMM')"}}
            v.Fields.Add(New ESDBField With {.Name = f(0), .Expr = f(1)})
        Next
        Assert.True(SessionContext.Esm.SaveView(v), SessionContext.Esm.ErrDescription)
        Using rs As IESRecordset = TestSession.Query("select timestampdiff(minute, N, now()) as N, D, A, M, T from `F" & t & "`")
            Assert.Equal({"0", "2026-03-05", "2026-03-06", "3", "14:07:09:000"}, {CStr(rs.fields("N")), CStr(rs.fields("D")), CDate(rs.fields("A")).ToString("yyyy-MM-dd"), CStr(rs.fields("M")), CStr(rs.fields("T"))})
        End Using
    End Sub

    <Fact>
    Public Sub ListEditorTakesAViewFromTheTablePickerWithItsFields()
        Dim t As String = RuleTests.NewOrders()
        Dim v As ESDBView = RuleTests.NewView(t)
        Dim res As String = "", stage As Integer = 0, boxes As Integer = 0
        ' The list editor's 选择 opens the table picker; the view picked there gives the editor its fields.
        Dim ok As Boolean = Drive(Function() New frmAdm_StdList().ShowAndReturn(res, 0) = DialogResult.OK,
                                  Sub(f)
                                      If TypeOf f Is ExcelUI.frmAdm_StdDropDown_SelTable AndAlso stage = 1 Then
                                          Dim g As ControlLibrary.MyGrid = C(Of ControlLibrary.MyGrid)(f, "grdSelTable")
                                          g.SelectedRow(g.FindRow(1, v.Name))
                                          stage = 2 : Click(f, "cmdOk")
                                      ElseIf TypeOf f Is frmAdm_StdList AndAlso stage = 0 Then
                                          stage = 1 : Click(f, "cmdSelect")
                                      ElseIf TypeOf f Is frmAdm_StdList AndAlso stage = 2 Then
                                          stage = 3
                                          C(Of Control)(f, "txtName").Text = "L" & t
                                          C(Of Button)(f, "cmdAdd").PerformClick()
                                          Dim g As ControlLibrary.MyGrid = C(Of ControlLibrary.MyGrid)(f, "grd")
                                          Dim amt = CType(g.Columns(g.ColumnIndex(2)), DataGridViewComboBoxColumn).Items.Cast(Of ControlLibrary.CboItem)().Single(Function(x) x.Text = "Amt")
                                          g.Text(0, 2) = CStr(amt.Item) : g.Text(0, 6) = "Amt"
                                          Click(f, "btnOK")
                                      ElseIf Not TypeOf f Is frmAdm_StdList AndAlso Not TypeOf f Is ExcelUI.frmAdm_StdDropDown_SelTable Then
                                          boxes += 1 : f.Close()
                                      End If
                                  End Sub)
        Assert.True(ok)
        Assert.Equal(0, boxes)
        Dim r As New ESStdListRepo
        r.Connect(SessionContext.ConnState)
        Dim l As ESStdList = r.GetOne(res)
        Assert.Equal({v.Name, "Amt"}, {l.Ds.DtName, l.ListFld(0).DispName})
        Assert.Equal(v.Id, l.Ds.DtId)
    End Sub

    <Fact>
    Public Sub CopyRuleStoresTheRuleUnderTheNewName()
        TestSession.SignIn()
        Dim rtId As String = CStr(New Random().Next(100000, 999999))
        Dim rule As New cRuleQry With {.RtId = rtId, .RuleName = "r1", .Op = "0", .Dts = "x", .FilterCond = "x.a = 1"}
        Dim repo As New cRuleQryRepo
        repo.Connect(SessionContext.ConnState, "", "")
        Assert.True(repo.Add(rule))
        Dim oldId As String = rule.RuleId
        Using host As New Form
            Drive(Function()
                      RuleFormulaHelper.CopyRule(host, rule, "r1")
                      Return True
                  End Function,
                  Sub(f)
                      C(Of Control)(f, "txtContent").Text = "r2"
                      Click(f, "cmdOk")
                  End Sub)
        End Using
        Dim rules As cRuleQrys = repo.GetAll(New CESType_FilterRule With {.rtIds = rtId})
        Assert.Equal("r1,r2", String.Join(",", rules.Select(Function(r) r.RuleName)))
        Assert.Equal("x.a = 1", rules(1).FilterCond)
        Assert.NotEqual(oldId, rule.RuleId)
    End Sub

End Class
