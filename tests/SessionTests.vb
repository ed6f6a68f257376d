Imports CLDBCommon
Imports ESCore3

Public Class SessionTests
    <Fact>
    Public Sub UnlicensedSessionIsRefusedTheRequiredFeature()
        TestSession.SignIn()
        Assert.Equal(CInt(ESFeature.NONE), SessionContext.ConnState.loginInfo.feature)
        Assert.False(SessionContext.HasRequiredFeature())
    End Sub

    <Fact>
    Public Sub UpdateTableBindsSetValuesBeforeWhereValues()
        Dim s As ESLogin = TestSession.SignIn("before")
        Dim setPs As New cESParams, wherePs As New cESParams
        DBHelper.SetCol(setPs, "UserName", "after", ESDataTypes.ES_STRING)
        DBHelper.SetCol(wherePs, "UserId", s.User.Id, ESDataTypes.ES_INT)
        Assert.Equal(1, TestSession.Dba.UpdateTable("es_user", setPs, wherePs, Nothing, Nothing, Nothing))
        Using rs As IESRecordset = TestSession.Query("select UserName from es_user where UserId = ?", s.User.Id)
            Assert.Equal("after", rs.fields("UserName"))
        End Using
    End Sub

    <Fact>
    Public Sub UserListBindsRootAndExceptionInOrder()
        Dim s As ESLogin = TestSession.SignIn()
        TestSession.Exec("insert into es_user (LoginName, UserName, DeptId) values (?, ?, ?)", s.User.LoginName & "b", "second", s.User.DeptId)
        Dim repo As New ESUserRepo
        repo.Connect(SessionContext.ConnState, "", "")
        Dim rs As IESRecordset = repo.GetUserLists(s.User.Id, CStr(s.User.DeptId), CStr(s.User.Id), False, False)
        Assert.Equal(0, rs.rowCount)
        rs = repo.GetUserLists(0, CStr(s.User.DeptId), CStr(s.User.Id), False, False)
        Assert.Equal(1, rs.rowCount)
        Assert.Equal("second", rs.fields(0))
    End Sub

    <Fact>
    Public Sub RecordsetWalksRowsAndGivesTheDefaultForNull()
        TestSession.SignIn()
        Using rs As IESRecordset = TestSession.Query("select 1 as a, null as b union all select 2, 'x'")
            Assert.Equal(2, rs.rowCount)
            Assert.Equal("none", rs.fields("b", "none"))
            Assert.Null(rs.fields(1))
            rs.MoveNext()
            Assert.Equal("x", rs.fields("b", "none"))
            rs.MoveNext()
            Assert.True(rs.eof)
            rs.MoveFirst()
            Assert.Equal(1, CInt(rs.fields("a")))
            Dim rows As Object(,) = rs.GetRows(0, 0, False)
            Assert.Equal(2, CInt(rows(0, 1)))
        End Using
    End Sub

    <Fact>
    Public Sub SetColReplacesAValueSoAListCanBeRefilled()
        Dim s As ESLogin = TestSession.SignIn()
        Dim ps As New cESParams
        For i As Integer = 1 To 2
            DBHelper.SetCol(ps, "UserId", s.User.Id, ESDataTypes.ES_INT, False, Nothing, False, -1)
            DBHelper.SetCol(ps, "RecType", 90 + i, ESDataTypes.ES_INT, False, Nothing, False, -1)
            DBHelper.SetCol(ps, "Items", "r" & i, ESDataTypes.ES_STRING, False, Nothing, False, -1)
            TestSession.Dba.InsertTable("es_urecent", ps, Nothing, Nothing, Nothing)
        Next
        Assert.Equal(3, ps.Count)
        Assert.Equal("r2", SessionContext.Esm.GetURecent(s.User.Id, CType(92, Enum_URecType)))
    End Sub

    <Fact>
    Public Sub RecentListPutsTheNewestFirstAndKeepsTheLimit()
        Dim s As ESLogin = TestSession.SignIn()
        For Each id As String In {"1", "2", "3", "1"}
            Assert.True(SessionContext.Esm.SaveURecent(s.User.Id, Enum_URecType.Tmp, id, 2))
        Next
        Assert.Equal("1,3", SessionContext.Esm.GetURecent(s.User.Id, Enum_URecType.Tmp))
    End Sub
End Class
