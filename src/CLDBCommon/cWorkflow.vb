Namespace CLDBCommon
    ''' <summary>
    ''' The approval workflow of a template: its tasks, the routes between them (by task name) and
    ''' the drawing. Tasks and routes are found by the key of their shape and line (ShapeName).
    ''' The checks refuse what a workflow may not hold; CheckWF runs them all before a save.
    ''' </summary>
    Public Class cWorkflow
        Public Property PId As Integer
        Public Property PName As String = ""
        Public Property PDesc As String = ""
        Public Property RtId As String = ""
        Public Property Graphic As String = ""
        Public Property ShowSelf As Boolean
        Public Property ShowAll As Boolean
        Public Property SelfAcl As New cWfSelfAcl
        Public Property Tasks As New cWfTasks
        Public Property Links As New cWfLinks
        Public ErrNumber As Integer
        Public ErrDescription As String = ""

        ''' <summary>Number of tasks, those marked deleted left out.</summary>
        Public ReadOnly Property TaskCount As Integer
            Get
                Return Live().Count
            End Get
        End Property

        Private Function Live() As List(Of cWfTask)
            Return Tasks.FindAll(Function(t) Not t.IfDel)
        End Function

        Private Shared Function Same(ByVal a As String, ByVal b As String) As Boolean
            Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
        End Function

        Public Sub AddTask(ByVal task As cWfTask)
            Tasks.Add(task)
        End Sub

        ''' <summary>Puts task in place of the one named oldName (or of itself, edited in place) and
        ''' carries a new name over to the routes.</summary>
        Public Function ReplaceTask(ByVal oldName As String, ByVal task As cWfTask) As Boolean
            Dim i As Integer = Tasks.IndexOf(task)
            If i < 0 Then i = Tasks.FindIndex(Function(t) Not t.IfDel AndAlso Same(t.TName, oldName))
            If i < 0 Then Return False
            Tasks(i) = task
            If Not Same(oldName, task.TName) Then
                For Each l As cWfLink In Links
                    If Same(l.FromTaskName, oldName) Then l.FromTaskName = task.TName
                    If Same(l.ToTaskName, oldName) Then l.ToTaskName = task.TName
                Next
            End If
            Return True
        End Function

        Public Function DeleteTask(ByVal tName As String) As Boolean
            Dim t As cWfTask = Tasks(tName)
            Return t IsNot Nothing AndAlso Tasks.Remove(t)
        End Function

        ''' <summary>The task drawn as shape key, or Nothing.</summary>
        Public Function FindTask(ByVal shapeName As String) As cWfTask
            Return Tasks.Find(Function(t) Not t.IfDel AndAlso Same(t.ShapeName, shapeName))
        End Function

        ''' <summary>Names of the other tasks (all but the one drawn as shapeName), comma-joined.</summary>
        Public Function GetTNames(ByVal shapeName As String) As String
            Return String.Join(",", Live().Where(Function(t) Not Same(t.ShapeName, shapeName)).Select(Function(t) t.TName))
        End Function

        ''' <summary>Highest number given to an entry or end point so far (they are named by number).</summary>
        Public Function GetInNo() As Integer
            Dim n As Integer = 0
            For Each t As cWfTask In Live()
                If (t.TType = CESEnum_wfTaskType.eIn Or t.TType = CESEnum_wfTaskType.wfTT_log) AndAlso IsNumeric(t.TName) Then n = Math.Max(n, CInt(t.TName))
            Next
            Return n
        End Function

        Public Sub AddRoute(ByVal link As cWfLink)
            Links.Add(link)
        End Sub

        Public Function ReplaceRoute(ByVal shapeName As String, ByVal link As cWfLink) As Boolean
            Dim i As Integer = Links.FindIndex(Function(l) Same(l.ShapeName, shapeName))
            If i < 0 Then Return False
            Links(i) = link
            Return True
        End Function

        ''' <summary>Points the route drawn as shapeName at other tasks (after its line was dragged).</summary>
        Public Sub RedirectRoute(ByVal shapeName As String, ByVal fromName As String, ByVal toName As String)
            Dim l As cWfLink = FindRoute(shapeName)
            If l Is Nothing Then Exit Sub
            l.FromTaskName = fromName
            l.ToTaskName = toName
        End Sub

        Public Function DeleteRoute(ByVal shapeName As String) As Boolean
            Dim l As cWfLink = FindRoute(shapeName)
            Return l IsNot Nothing AndAlso Links.Remove(l)
        End Function

        ''' <summary>Drops the condition of each route whose line key is in the comma list.</summary>
        Public Sub DeleteRouteExp(ByVal shapeNames As String)
            For Each k As String In Split(shapeNames, ",")
                Dim l As cWfLink = FindRoute(k)
                If l Is Nothing Then Continue For
                l.HasExp = False : l.ExpDesc = "" : l.ExpSpec = ""
            Next
        End Sub

        Public Function FindRoute(ByVal shapeName As String) As cWfLink
            Return Links.Find(Function(l) Same(l.ShapeName, shapeName))
        End Function

        Private Function Outs(ByVal tName As String) As List(Of cWfLink)
            Return Links.FindAll(Function(l) Same(l.FromTaskName, tName))
        End Function

        Private Function Ins(ByVal tName As String) As List(Of cWfLink)
            Return Links.FindAll(Function(l) Same(l.ToTaskName, tName))
        End Function

        ''' <summary>True when the task drawn as shapeFrom already flows into a joint.</summary>
        Public Function CheckExistJoint(ByVal shapeFrom As String) As Boolean
            Dim t As cWfTask = FindTask(shapeFrom)
            If t Is Nothing Then Return False
            Return Outs(t.TName).Exists(Function(l) Tasks(l.ToTaskName) IsNot Nothing AndAlso Tasks(l.ToTaskName).TType = CESEnum_wfTaskType.eJoint)
        End Function

        ''' <summary>True when the joint tName joins at least two routes and leads on by one at most.</summary>
        Public Function CheckJoint(ByVal tName As String) As Boolean
            Return Ins(tName).Count >= 2 AndAlso Outs(tName).Count <= 1
        End Function

        ''' <summary>False when a route from shape sFrom to shape sTo would close a loop.</summary>
        Public Function CheckCycle(ByVal sFrom As String, ByVal sTo As String) As Boolean
            Dim f As cWfTask = FindTask(sFrom), t As cWfTask = FindTask(sTo)
            If f Is Nothing OrElse t Is Nothing Then Return True
            Return Not Reaches(t.TName, f.TName)
        End Function

        Private Function Reaches(ByVal fromName As String, ByVal toName As String) As Boolean
            Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            Dim todo As New Stack(Of String)
            todo.Push(fromName)
            While todo.Count > 0
                Dim n As String = todo.Pop()
                If Same(n, toName) Then Return True
                If Not seen.Add(n) Then Continue While
                For Each l As cWfLink In Outs(n)
                    todo.Push(l.ToTaskName)
                Next
            End While
            Return False
        End Function

        ''' <summary>
        ''' The checks before a save: some task; routes between existing tasks; one start task (a
        ''' task, not a joint, entry or end, that nothing flows into); joints joining two routes or
        ''' more and leading on by one; entries leading on; ends reached; no loop.
        ''' </summary>
        Public Function CheckWF() As Boolean
            ErrNumber = 0 : ErrDescription = ""
            Dim lv As List(Of cWfTask) = Live()
            If lv.Count = 0 Then Return Fail(34660, "工作流中没有任务。")
            For Each l As cWfLink In Links
                If Tasks(l.FromTaskName) Is Nothing OrElse Tasks(l.ToTaskName) Is Nothing Then Return Fail(34661, "流向 " & l.FromTaskName & " -> " & l.ToTaskName & " 的任务不存在。")
            Next
            Dim starts = lv.Where(Function(t) t.TType < CESEnum_wfTaskType.eJoint AndAlso Ins(t.TName).Count = 0).Select(Function(t) t.TName).ToList()
            If starts.Count = 0 Then Return Fail(34662, "工作流没有起始任务。")
            If starts.Count > 1 Then Return Fail(34663, "工作流只能有一个起始任务: " & String.Join(",", starts))
            For Each t As cWfTask In lv
                Select Case t.TType
                    Case CESEnum_wfTaskType.eJoint
                        If Not CheckJoint(t.TName) OrElse Outs(t.TName).Count = 0 Then Return Fail(34664, "汇合点 " & t.TName & " 须汇合两个以上的流向并有一个流出。")
                    Case CESEnum_wfTaskType.eIn
                        If Outs(t.TName).Count = 0 Then Return Fail(34665, "接入点 " & t.TName & " 没有流向。")
                    Case CESEnum_wfTaskType.wfTT_log
                        If Ins(t.TName).Count = 0 Then Return Fail(34666, "终止点 " & t.TName & " 没有流入。")
                End Select
                If Outs(t.TName).Exists(Function(l) Reaches(l.ToTaskName, t.TName)) Then Return Fail(34667, "任务 " & t.TName & " 处在循环中。")
            Next
            Return True
        End Function

        Private Function Fail(ByVal num As Integer, ByVal desc As String) As Boolean
            ErrNumber = num : ErrDescription = desc
            Return False
        End Function

        ''' <summary>The workflow as XML (see WfXml), for copying it to another template.</summary>
        Public Function ToXml(ByRef xml As String) As Boolean
            xml = WfXml.ToXml(Me)
            Return True
        End Function
    End Class
End Namespace
