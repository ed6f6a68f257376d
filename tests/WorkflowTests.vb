Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' The workflow jobs (the designer drawing, saving and loading a workflow; the save choice of a
''' filled form), then the checks a workflow must pass and a task's rights and deadline kept.
''' </summary>
Partial Public Class WorkflowTests
    ''' <summary>A template with one table and one field, as the task dialog needs fields.</summary>
    Private Shared Function NewTemplate() As String
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        TestSession.Exec("insert into es_tmp (RtNo, RtName) values (?, ?)", "W" & k, "WF" & k)
        Dim rtId As Long = TestSession.Dba.LastInsertId
        TestSession.Exec("insert into es_dt (DtName, RealName) values (?, ?)", "dt" & k, "dt" & k)
        Dim dtId As Long = TestSession.Dba.LastInsertId
        TestSession.Exec("insert into es_dtf (DtId, FldName, RealName) values (?, ?, ?)", dtId, "f1", "f1")
        Dim dtfId As Long = TestSession.Dba.LastInsertId
        TestSession.Exec("insert into es_rtt (RtId, DtId) values (?, ?)", rtId, dtId)
        TestSession.Exec("insert into es_rtf (RttId, RtId, DtfId) values (?, ?, ?)", TestSession.Dba.LastInsertId, rtId, dtfId)
        Return CStr(rtId)
    End Function

    Private Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o, Nothing)
    End Function

    Private Shared Sub Press(ByVal f As Object, ByVal name As String)
        CallByName(Member(f, name), "PerformClick", CallType.Method)
    End Sub

    <Fact>
    Public Sub CaseSaveChoiceGivesTheExecutorsOfTheNextTasks()
        Dim s As ESCore3.ESLogin = TestSession.SignIn("审批人")
        Dim frm As New WorkflowSaveForm
        Dim pick As New Timer With {.Interval = 150}
        AddHandler pick.Tick, Sub()
                                  Dim d As UserSelectDialog = TryCast(Application.OpenForms(Application.OpenForms.Count - 1), UserSelectDialog)
                                  If d Is Nothing Then Exit Sub
                                  d.SelectedGrid.RowCount = 1
                                  d.SelectedGrid.SetRow(0, New Object() {s.User.Id, s.User.Name})
                                  d.OkButton.PerformClick()
                              End Sub
        AddHandler frm.Shown, Sub()
                                  Dim g As ControlLibrary.MyGrid = CType(Member(frm, "grd"), ControlLibrary.MyGrid)
                                  For r As Integer = 0 To 1
                                      TestSession.ClickCell(g, r, g.ColumnIndex(3))
                                      frm.GetType().GetMethod("Grd_Popup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {Nothing, New ControlLibrary.BtnPopupEventArgs(r, 3)})
                                  Next
                                  Press(frm, "cmdOk")
                              End Sub
        Dim tasks As String = "<Tasks><Task Id='5' Name='审批' ExceptCom='False' AllUser='True' AssignedInOther='False' AssignedUsers='' Roles='' Depts=''/>" &
                              "<Task Id='6' Name='会签' ExceptCom='False' AllUser='True' AssignedInOther='False' AssignedUsers='' Roles='' Depts=''/></Tasks>"
        Dim users As String = "", choice As CESEnum_SaveChoice, local As Boolean
        pick.Start()
        frm.ShowWorkflowSaveDialog("", "表单", 12, tasks, local, "", 0, False, choice, False, users)
        pick.Stop() : pick.Dispose()
        Assert.Equal(CESEnum_SaveChoice.eChoiceSave, choice)
        Assert.Equal("5-" & s.User.Id & "|6-" & s.User.Id, tasks)
        Assert.Equal("5-" & s.User.Id & "-审批人|6-" & s.User.Id & "-审批人", users)
    End Sub

    <Fact>
    Public Sub ExecutorPickerTakesTwoUsersOfOneName()
        Dim s As ESCore3.ESLogin = TestSession.SignIn("同名")
        TestSession.Exec("insert into es_user (LoginName, UserName, DeptId) values (?, '同名', ?)", "t" & Guid.NewGuid().ToString("N").Substring(0, 12), s.User.DeptId)
        Dim other As Long = TestSession.Dba.LastInsertId
        Dim picked As String = ""
        Dim d As New UserSelectDialog
        AddHandler d.Shown, Sub()
                                Dim n As TreeNode = d.UserTree.GetNode("D" & s.User.DeptId)
                                n.Checked = True
                                GetType(TreeView).GetMethod("OnAfterCheck", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(d.UserTree, {New TreeViewEventArgs(n, TreeViewAction.ByMouse)})
                                For r As Integer = 0 To 1
                                    d.CandidateGrid.CurrentCell = d.CandidateGrid.Rows(r).Cells(2)
                                    d.SelectButton.PerformClick()
                                Next
                                d.OkButton.PerformClick()
                            End Sub
        Assert.Equal(DialogResult.OK, d.ShowSelector(picked))
        Assert.Equal({CStr(s.User.Id), CStr(other)}, picked.Split("|"c)(0).Split(","c).OrderBy(Function(x) CInt(x)))
        Assert.EndsWith("|同名,同名", picked)
    End Sub

    Private Shared Function Task(ByVal wf As cWorkflow, ByVal name As String, Optional ByVal type As CESEnum_wfTaskType = CESEnum_wfTaskType.Exec) As cWfTask
        Dim t As New cWfTask With {.TName = name, .ShapeName = "Task" & (wf.Tasks.Count + 1), .TType = type}
        wf.AddTask(t)
        Return t
    End Function

    Private Shared Sub Route(ByVal wf As cWorkflow, ByVal key As String, ByVal fromName As String, ByVal toName As String)
        wf.AddRoute(New cWfLink With {.ShapeName = key, .FromTaskName = fromName, .ToTaskName = toName})
    End Sub

    <Fact>
    Public Sub ChecksRefuseLoopsLoneJointsAndASecondStart()
        Dim wf As New cWorkflow
        Task(wf, "A") : Task(wf, "B") : Task(wf, "J", CESEnum_wfTaskType.eJoint) : Task(wf, "1", CESEnum_wfTaskType.wfTT_log)
        Route(wf, "L1", "A", "B") : Route(wf, "L2", "A", "J") : Route(wf, "L3", "B", "J") : Route(wf, "L4", "J", "1")
        Assert.True(wf.CheckWF(), wf.ErrDescription)
        Assert.True(wf.CheckJoint("J"))
        Assert.False(wf.CheckCycle("Task4", "Task1"))
        Assert.False(wf.CheckCycle("Task2", "Task2"))
        wf.DeleteRoute("L2")
        Assert.False(wf.CheckJoint("J"))
        Assert.False(wf.CheckWF())
        Route(wf, "L2", "A", "J") : Task(wf, "C")
        Assert.False(wf.CheckWF())
        Assert.Contains("C", wf.ErrDescription)
    End Sub

    <Fact>
    Public Sub TaskRightsAndDeadlineAreSavedAndLoaded()
        TestSession.SignIn()
        Dim rtId As String = NewTemplate()
        Dim wf As New cWorkflow With {.RtId = rtId, .PName = "wf"}
        Dim t As cWfTask = Task(wf, "A")
        t.Auth.LogicAnd = True : t.Auth.ExceptCom = 1
        t.Auth.Scopes.Add(New CESType_wftAuthScope With {.ScopeType = CESEnum_wfScopeType.Users, .UserIds = "3,4"})
        t.Auth.Roles.Add(New CESType_wftRole With {.RoleId = 5, .DeptScope = CESEnum_wfDeptScope.wfDeptSpecified, .DeptIds = "2"})
        t.DLType.IfDeadLine = CESEnum_wfdlType.WfdlType_TmFromR : t.DLType.TdNum = 3 : t.DLType.TdUnit = CESEnum_wftimeUnit.Wftu_Week
        t.DLType.IfRemind = CESEnum_wfrmdManner.Reminded : t.DLType.RmdNum = 1
        Dim repo As New cWorkflowRepo
        repo.Connect(SessionContext.ConnState)
        Assert.True(repo.Save(wf), repo.ErrDescription)
        Assert.True(repo.Save(wf), repo.ErrDescription)
        Dim back As cWfTask = repo.GetOne(rtId).Tasks(0)
        Assert.Equal(t.TId, back.TId)
        Assert.True(back.Auth.LogicAnd)
        Assert.Equal(1, back.Auth.ExceptCom)
        Assert.Equal("3,4", Assert.Single(back.Auth.Scopes).UserIds)
        Assert.Equal("2", Assert.Single(back.Auth.Roles).DeptIds)
        Assert.Equal(CESEnum_wfdlType.WfdlType_TmFromR, back.DLType.IfDeadLine)
        Assert.Equal(3, back.DLType.TdNum)
        Assert.Equal(CESEnum_wftimeUnit.Wftu_Week, back.DLType.TdUnit)
        Assert.Equal(CESEnum_wfrmdManner.Reminded, back.DLType.IfRemind)
    End Sub
End Class
