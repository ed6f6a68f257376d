Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' The workflow jobs (the designer drawing, saving and loading a workflow; the save choice of a
''' filled form), then the checks a workflow must pass and a task's rights and deadline kept.
''' </summary>
Public Class WorkflowTests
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

    ''' <summary>A left click on the designer's canvas at x, y.</summary>
    Private Shared Sub ClickAt(ByVal designer As Form, ByVal x As Integer, ByVal y As Integer)
        Dim pic As PictureBox = CType(Member(designer, "picGraphic"), Uo_BaseGraphic).Graphic()
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        For Each m As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(m, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pic, New Object() {e})
        Next
    End Sub

    ''' <summary>A toolbar button, then clicks at x1, y1 and (for a route) x2, y2.</summary>
    Private Shared Sub Tool(ByVal designer As Form, ByVal button As String, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Press(designer, button)
        ClickAt(designer, x1, y1)
        If x2 <> x1 Then ClickAt(designer, x2, y2)
    End Sub

    ''' <summary>
    ''' Opens the designer of rtId and runs steps on it one by one; the dialogs they open are
    ''' confirmed with their own OK buttons (a task given to anyone), messages closed.
    ''' </summary>
    Private Shared Sub RunDesigner(ByVal rtId As String, ByVal ParamArray steps() As Action(Of Form))
        Dim frm As New WorkflowDesignerForm
        Dim todo As New Queue(Of Action(Of Form))(steps)
        Dim busy As Boolean
        ' Mono does not fire a timer again while its Tick runs, so the steps, the dialogs they open
        ' and the messages those show each have their own timer.
        Dim timers As New List(Of Timer)
        For Each kind As Integer In {0, 1, 2}
            Dim k As Integer = kind
            Dim t As New Timer With {.Interval = 150}
            AddHandler t.Tick, Sub()
                                   Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                   Dim name As String = top.GetType().Name
                                   If k = 0 AndAlso name = "WorkflowDesignerForm" AndAlso Not busy AndAlso todo.Count > 0 Then
                                       busy = True
                                       todo.Dequeue()(top)
                                       busy = False
                                   ElseIf k = 1 AndAlso name = "WorkflowTaskDialog" Then
                                       CallByName(Member(top, "TypeComboBox"), "ItemData", CallType.Let, 0)
                                       Press(top, "ActionButton")
                                   ElseIf k = 1 AndAlso (name = "TaskNameDialog" OrElse name = "WorkflowLinkDialog" OrElse name = "WfJointDialog") Then
                                       Press(top, If(name = "TaskNameDialog", "CmdOk", "cmdOk"))
                                   ElseIf k = 2 AndAlso Not {"WorkflowDesignerForm", "WorkflowTaskDialog", "TaskNameDialog", "WorkflowLinkDialog", "WfJointDialog"}.Contains(name) Then
                                       top.Close()
                                   End If
                               End Sub
            timers.Add(t)
            t.Start()
        Next
        frm.ShowAndReturn(rtId, "wf")
        timers.ForEach(Sub(x) x.Dispose())
    End Sub

    <Fact>
    Public Sub ShowWorkFlowDrawsSavesAndLoadsBackAWorkflow()
        TestSession.SignIn()
        Dim rtId As String = NewTemplate()
        RunDesigner(rtId, Sub(f) Tool(f, "btnTask", 80, 80, 80, 80),
                          Sub(f) Tool(f, "btnTask", 250, 80, 250, 80),
                          Sub(f) Tool(f, "btnEnd", 420, 80, 420, 80),
                          Sub(f) Tool(f, "btnFlow", 80, 72, 250, 72),
                          Sub(f) Tool(f, "btnFlow", 250, 72, 420, 74),
                          Sub(f) Press(f, "btnSave"),
                          Sub(f) Press(f, "btnClose"))
        Dim repo As New cWorkflowRepo
        repo.Connect(SessionContext.ConnState)
        Dim wf As cWorkflow = repo.GetOne(rtId)
        Assert.Equal(3, wf.TaskCount)
        Assert.Equal(2, wf.Links.Count)
        Dim first As cWfTask = wf.FindTask("Task1"), last As cWfTask = wf.FindTask("Task3")
        Assert.Equal(CESEnum_wfTaskType.wfTT_log, last.TType)
        Assert.Contains(wf.Links, Function(l) l.FromTaskName = first.TName AndAlso l.ToTaskName = wf.FindTask("Task2").TName)
        Assert.Contains(wf.Links, Function(l) l.ToTaskName = last.TName)
        Dim drawn As Integer
        RunDesigner(rtId, Sub(f) drawn = CType(Member(f, "picGraphic"), Uo_BaseGraphic).Shapes.Count + 10 * CType(Member(f, "picGraphic"), Uo_BaseGraphic).Lines.Count,
                          Sub(f) Press(f, "btnClose"))
        Assert.Equal(23, drawn)
    End Sub

    <Fact>
    Public Sub CaseSaveChoiceGivesTheExecutorsOfTheNextTasks()
        TestSession.SignIn()
        Dim frm As New WorkflowSaveForm
        AddHandler frm.Shown, Sub() Press(frm, "cmdOk")
        Dim tasks As String = "<Tasks><Task Id='5' Name='审批' ExceptCom='False' AllUser='True' AssignedInOther='False' AssignedUsers='' Roles='' Depts=''/></Tasks>"
        Dim users As String = "5-7,8-张三,李四", choice As CESEnum_SaveChoice, local As Boolean
        frm.ShowWorkflowSaveDialog("", "表单", 12, tasks, local, "", 0, False, choice, False, users)
        Assert.Equal(CESEnum_SaveChoice.eChoiceSave, choice)
        Assert.Equal("5-7,8", tasks)
        Assert.Equal("5-7,8-张三,李四", users)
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
