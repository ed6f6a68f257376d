Imports CLDBCommon
Imports ClESRule

''' <summary>
''' Expressions, rules and views: Verify's errors and types, a query rule run against the database,
''' and (RuleFormTests) the dialogs of the jobs.
''' </summary>
Public Class RuleTests
    ''' <summary>A data table "O&lt;n&gt;" (es_dt) over a real table with Id, Amount, Cust and three rows.</summary>
    Friend Shared Function NewOrders() As String
        TestSession.SignIn()
        Dim n As String = "O" & Guid.NewGuid().ToString("N").Substring(0, 8)
        TestSession.Exec("create table t_" & n & " (Id int primary key, Amount decimal(10,2), Cust varchar(20))")
        TestSession.Exec("insert into t_" & n & " values (1, 5, 'a'), (2, 50, 'b'), (3, 500, 'a')")
        TestSession.Exec("insert into es_dt (DtName, RealName, Created) values (?, ?, 1)", n, "t_" & n)
        Dim dtId As Long = TestSession.Dba.LastInsertId
        Dim i As Integer = 0
        For Each f As String() In {New String() {"Id", "2"}, New String() {"Amount", "2"}, New String() {"Cust", "1"}}
            TestSession.Exec("insert into es_dtf (DtId, FldName, RealName, BaseType, OrdNo) values (?, ?, ?, ?, ?)", dtId, f(0), f(0), CInt(f(1)), i)
            i += 1
        Next
        Return n
    End Function

    ''' <summary>A view "V&lt;t&gt;" of the table t (NewOrders): Amount as Amt, Cust as Who; saved as the view editor saves it.</summary>
    Friend Shared Function NewView(ByVal t As String) As ESDBView
        Dim v As New ESDBView With {.Name = "V" & t, .BaseTables = t}
        v.Fields.Add(New ESDBField With {.Name = "Amt", .Expr = t & ".Amount", .BaseType = CESEnum_BaseType.Number})
        v.Fields.Add(New ESDBField With {.Name = "Who", .Expr = t & ".Cust", .BaseType = CESEnum_BaseType.Text})
        Assert.True(SessionContext.Esm.SaveView(v), SessionContext.Esm.ErrDescription)
        Return v
    End Function

    Private Shared Function Wrapper(ByVal dts As String) As cExpressionWrapper
        Dim w As New cExpressionWrapper
        w.Conn(SessionContext.ConnState)
        w.setDts(dts)
        Return w
    End Function

    <Fact>
    Public Sub VerifyGivesTypeAndRejectsUnknownFieldAndBadSyntax()
        Dim t As String = NewOrders()
        Dim w As cExpressionWrapper = Wrapper(t)
        Dim msg As String = "", isFld As Boolean, typ As Integer
        Assert.True(w.Verify(Enum_ExpDataType.Bool, t & ".Amount > 10 and " & t & ".Cust = 'a'", msg, isFld, typ), msg)
        Assert.Equal(CInt(Enum_ExpDataType.Bool), typ)
        Assert.False(isFld)
        Assert.True(w.Verify(Enum_ExpDataType.Any, t & ".Amount", msg, isFld, typ))
        Assert.True(isFld)
        Assert.Equal(CInt(CESEnum_BaseType.Number), typ)

        Assert.False(w.Verify(Enum_ExpDataType.Bool, t & ".Amount > 10 and " & t & ".Nope = 1", msg, isFld, typ))
        Assert.Contains(t & ".Nope", w.ErrDescription)
        Dim unknownField As Integer = w.ErrNumber
        Assert.False(w.Verify(Enum_ExpDataType.Bool, "(" & t & ".Amount > 10", msg, isFld, typ))
        Assert.NotEqual(0, w.ErrNumber)
        Assert.NotEqual(unknownField, w.ErrNumber)
        Assert.Equal(w.ErrDescription, msg)
        Assert.False(w.Verify(Enum_ExpDataType.Bool, t & ".Amount + 1", msg, isFld, typ))
    End Sub

    <Fact>
    Public Sub QueryRuleRunsWithItsJoinFilterAndInput()
        Dim t As String = NewOrders(), u As String = NewOrders()
        TestSession.Exec("update t_" & u & " set Cust = 'z' where Id = 3")
        Dim rule As New cRuleQry With {.Dts = t & "," & u, .FilterCond = u & ".Cust = 'a' and " & t & ".Amount >= 输入.min[N]",
            .JoinCond = "<joins><join left=""" & t & ".Id"" op=""="" right=""" & u & ".Id"" leftT=""0"" rightT=""0""/></joins>"}
        Dim agent As New cRuleAgent
        agent.Connect(SessionContext.ConnState, "", "")
        Assert.Equal("输入.min:2", agent.getInputVar(rule.RuleSpec, Nothing))
        agent.InputVar = "输入.min:10"
        Dim rs As IESRecordset = agent.ApplySimple(rule.RuleSpec, 0, 1, "", "", "", "", Nothing, True)
        Assert.True(rs IsNot Nothing, agent.ErrDescription)
        Assert.Equal(0, rs.rowCount)
        agent.InputVar = "输入.min:1"
        rs = agent.ApplySimple(rule.RuleSpec, 0, 1, "", "", "", "", Nothing, True)
        Assert.Equal(1, rs.rowCount)
        Assert.Equal(5D, CDec(rs.fields("Amount")))
    End Sub
End Class
