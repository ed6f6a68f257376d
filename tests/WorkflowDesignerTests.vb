Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' The designer job (ShowWorkFlow): a workflow drawn on the canvas, saved and loaded back.
''' </summary>
Partial Public Class WorkflowTests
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

    ''' <summary>The template that the copy-from picker takes.</summary>
    Private Shared _pickRtId As String

    ''' <summary>
    ''' Opens the designer of rtId and runs steps on it one by one; the dialogs they open are
    ''' confirmed with their own OK buttons (a task given to anyone, the copy-from template picked),
    ''' messages closed.
    ''' </summary>
    Private Shared Sub RunDesigner(ByVal rtId As String, ByVal ParamArray steps() As Action(Of Form))
        Dim frm As New WorkflowDesignerForm
        Dim todo As New Queue(Of Action(Of Form))(steps)
        Dim busy As Boolean = True
        AddHandler frm.Shown, Sub() busy = False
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
                                       CallByName(Member(top, "cboAuthType"), "ItemData", CallType.Let, 0)
                                       Press(top, "CmdOk")
                                   ElseIf k = 1 AndAlso (name = "TaskNameDialog" OrElse name = "WorkflowLinkDialog" OrElse name = "WfJointDialog") Then
                                       Press(top, If(name = "TaskNameDialog", "CmdOk", "cmdOk"))
                                   ElseIf k = 1 AndAlso name = "frmDgn_TmpSelect" Then
                                       Dim g As DataGridView = CType(Member(top, "grd"), DataGridView)
                                       For Each row As DataGridViewRow In g.Rows
                                           If CStr(row.Cells(g.ColumnCount - 1).Value) = _pickRtId Then g.CurrentCell = row.Cells(0)
                                       Next
                                       Press(top, "btnOK")
                                   ElseIf k = 2 AndAlso Not {"WorkflowDesignerForm", "WorkflowTaskDialog", "TaskNameDialog", "WorkflowLinkDialog", "WfJointDialog", "frmDgn_TmpSelect"}.Contains(name) Then
                                       top.Close()
                                   End If
                               End Sub
            timers.Add(t)
            t.Start()
        Next
        frm.ShowAndReturn(rtId, "wf")
        For Each x As Timer In timers
            x.Stop() : x.Dispose()
        Next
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
    Public Sub CopyFromKeepsTheExecutorsAndCleansTheNotices()
        TestSession.SignIn()
        Dim src As String = NewTemplate(), dst As String = NewTemplate()
        RunDesigner(src, Sub(f) Tool(f, "btnTask", 80, 80, 80, 80),
                         Sub(f) Tool(f, "btnTask", 250, 80, 250, 80),
                         Sub(f) Tool(f, "btnFlow", 80, 72, 250, 72),
                         Sub(f) Press(f, "btnSave"),
                         Sub(f) Press(f, "btnClose"))
        Dim repo As New cWorkflowRepo
        repo.Connect(SessionContext.ConnState)
        Dim wf As cWorkflow = repo.GetOne(src)
        ' Task1: roles and no scopes, a notice naming its own template's field; Task2: users, with
        ' all conditions to hold.
        Dim a As cWfTask = wf.FindTask("Task1"), b As cWfTask = wf.FindTask("Task2")
        Dim fld As CESType_wftFld = a.Flds(0)
        Dim token As String = "T" & fld.RttId & ".F" & fld.RtfId
        a.Auth.AuthType = CESEnum_wfAuthType.ByScope
        a.Auth.Roles.Add(New CESType_wftRole With {.RoleId = 5, .RoleName = "r5"})
        a.Notices.Add(New CESType_wftNotice With {.NoticeTitle = "到" & token, .NoticeSpec = "见" & token})
        b.Auth.AuthType = CESEnum_wfAuthType.ByScope
        b.Auth.LogicAnd = True
        b.Auth.Scopes.Add(New CESType_wftAuthScope With {.ScopeType = CESEnum_wfScopeType.Users, .UserIds = "3,4"})
        Assert.True(repo.Save(wf), repo.ErrDescription)
        _pickRtId = src
        RunDesigner(dst, Sub(f) Press(f, "CopyFromMenuItem"),
                         Sub(f) Press(f, "btnSave"),
                         Sub(f) Press(f, "btnClose"))
        Dim copied As cWorkflow = repo.GetOne(dst)
        Dim ca As cWfTask = copied.FindTask("Task1"), cb As cWfTask = copied.FindTask("Task2")
        Assert.Equal(5, Assert.Single(ca.Auth.Roles).RoleId)
        Assert.Contains(ca.Notices, Function(n) n.NoticeTitle = "到" AndAlso n.NoticeSpec = "见")
        Assert.True(cb.Auth.LogicAnd)
        Assert.Equal("3,4", Assert.Single(cb.Auth.Scopes).UserIds)
    End Sub

    <Fact>
    Public Sub RouteFromBelowToTheLeftTurnsBesideTheStartStub()
        ' A line from A's bottom (5) to C's left (7), its end then moved to B's left (7); B lies
        ' up and right of A, so the path leaves the stub below A sideways.
        Dim g As New Uo_BaseGraphic
        Dim a As String = g.AddShape(100, 100, 1, "A", ""), b As String = g.AddShape(300, 0, 1, "B", ""), c As String = g.AddShape(300, 400, 1, "C", "")
        Dim l As CLine = g.Lines(g.AddLine(a, c, 1, Drawing.Color.Black))
        l.StartPId = 5
        l.EndPId = 7
        l.EndKey = b
        l.EndPId = 7
        Dim mp() As String = XElement.Parse(l.Xml).Attribute("movePoint").Value.Split(","c)
        Assert.Equal(g.Shapes(a).GetPoint(5).Y + 10, CSng(Val(mp(1))))
        g.Dispose()
    End Sub

    <Fact>
    Public Sub JointEditorCancelledAfterARefusedOkKeepsTheTask()
        TestSession.SignIn()
        Dim rtId As String = NewTemplate()
        Dim repo As New cWorkflowRepo
        repo.Connect(SessionContext.ConnState)
        Dim fld As CESType_wftDataTran = repo.GetDtFlds(rtId)(0)
        Dim t As New cWfTask With {.RtId = rtId, .TName = "J", .TType = CESEnum_wfTaskType.eJoint, .IfJointData = True}
        t.JointConds.Add(New CESType_wftJointCond With {.RtfId = fld.RtfIdTo, .RtfName = fld.RtfNameTo, .DtName = fld.DtName})
        ' The joint is renamed and its only condition unticked; OK is refused (its message closed), then Cancel.
        Dim done As Boolean = False
        Dim boxes As New Timer With {.Interval = 150}, steps As New Timer With {.Interval = 150}
        AddHandler boxes.Tick, Sub()
                                   Dim top As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                   If Not TypeOf top Is WfJointDialog Then top.Close()
                               End Sub
        AddHandler steps.Tick, Sub()
                                   Dim d As WfJointDialog = TryCast(Application.OpenForms(Application.OpenForms.Count - 1), WfJointDialog)
                                   If d Is Nothing OrElse done Then Exit Sub
                                   done = True
                                   CType(Member(d, "txtTaskName"), Control).Text = "K"
                                   CType(Member(d, "grd"), ControlLibrary.MyGrid).Checked(0) = False
                                   Press(d, "cmdOk")
                                   Press(d, "cmdCancel")
                               End Sub
        boxes.Start() : steps.Start()
        Assert.False(ReportDialogHelpers.ShowTaskDialog(t, False, "", True))
        boxes.Dispose() : steps.Dispose()
        Assert.Equal("J", t.TName)
        Assert.Single(t.JointConds)
    End Sub

    <Fact>
    Public Sub TaskDialogShowsTheTransfersAfterOneWhoseFieldIsGone()
        TestSession.SignIn()
        Dim repo As New cWorkflowRepo
        repo.Connect(SessionContext.ConnState)
        Dim other As New cWorkflow With {.RtId = NewTemplate(), .PName = "wf2"}
        Dim b1 As cWfTask = Task(other, "B1")
        Assert.True(repo.Save(other), repo.ErrDescription)
        Dim fld As CESType_wftDataTran = repo.GetDtFlds(other.RtId)(0)
        ' A task starting B1 of the other workflow; its first transfer names a field no longer there.
        Dim t As New cWfTask With {.RtId = NewTemplate(), .TName = "S", .TType = CESEnum_wfTaskType.Start, .PIdNew = other.PId, .TIdNew = b1.TId}
        t.DataTrans.Add(New CESType_wftDataTran With {.RtfIdTo = -1, .DtNameFrom = "gone", .RtfNameFrom = "x"})
        t.DataTrans.Add(New CESType_wftDataTran With {.RtfIdTo = fld.RtfIdTo, .DtNameFrom = "d", .RtfNameFrom = "f"})
        Dim shown As String = Nothing
        Dim tm As New Timer With {.Interval = 150}
        AddHandler tm.Tick, Sub()
                                Dim d As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                If d.GetType().Name <> "WorkflowTaskDialog" Then d.Close() : Exit Sub
                                If shown IsNot Nothing Then Exit Sub
                                shown = CType(Member(d, "grdTrans"), ControlLibrary.MyGrid).Text(0, 1)
                                d.Close()
                            End Sub
        tm.Start()
        ReportDialogHelpers.ShowTaskDialog(t, False, "", False)
        tm.Dispose()
        Assert.Equal("d.f", shown)
    End Sub
End Class
