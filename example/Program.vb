Imports System.Reflection
Imports ESCore3

''' <summary>
''' Does the host's part and no more: signs in through ESLogin against the database the
''' settings name (OBTATOR_DB_HOST, OBTATOR_DB, ... ; this machine by default), hands the session
''' to CMControl.Connect, then calls the CMControl job or opens the public form named on the
''' command line and prints what comes back. Usage: Example [--user NAME] JOB [ARGS...]
''' </summary>
Module Program

    Private ReadOnly PublicForms As String() = {"frmDat_ManageFilters", "ExcelUI.frmAdm_WebApi", "frmDgn_CreateWord",
        "ExcelUI.frmDgn_TmpActionAll", "ExcelUI.frmDgn_TmpWordSaveAs", "frmPub_DataGrid", "frmPub_InputMultiline",
        "Uo_PageData", "ExcelUI.uo_DataFilter"}

    Private Session As CESTypeConnState
    Private LastXml As Xml.XmlDocument

    <STAThread>
    Function Main(ByVal args As String()) As Integer
        Dim userName As String = If(Environment.GetEnvironmentVariable("OBTATOR_USER"), "admin")
        Dim a As New List(Of String)(args)
        If a.Count >= 2 AndAlso a(0) = "--user" Then userName = a(1) : a.RemoveRange(0, 2)
        Dim jobs = GetType(CMControl).GetMethods(BindingFlags.Public Or BindingFlags.Static).Where(Function(m) m.DeclaringType Is GetType(CMControl) AndAlso m.Name <> "Connect").OrderBy(Function(m) m.Name).ToList()
        If a.Count = 0 OrElse (Not jobs.Any(Function(m) m.Name = a(0)) AndAlso Not PublicForms.Contains(a(0))) Then
            Console.WriteLine("Usage: Example [--user NAME] JOB [ARGS...]. Jobs:")
            For Each m In jobs
                Console.WriteLine("  " & m.Name & " " & String.Join(" ", m.GetParameters().Select(Function(p) If(p.ParameterType.IsByRef, "ref:", "") & p.Name)))
            Next
            For Each f In PublicForms : Console.WriteLine("  " & f & " [ARGS...]") : Next
            Return 1
        End If
        Application.EnableVisualStyles()
        ' The host's events, answered as a host without the Excel window would.
        AddHandler ObtaTorEvent.ReLogin, Sub() Console.WriteLine("event: ReLogin")
        AddHandler ObtaTorEvent.EnableExcel, Sub(enable As Boolean, ByRef ans As Boolean) ans = False
        AddHandler ObtaTorEvent.IsSupportPaperSize, Sub(paperNo As Integer, ByRef ans As Boolean) ans = False
        AddHandler ObtaTorEvent.OpenCellSelector, Sub(ByRef address As String) Console.WriteLine("event: OpenCellSelector " & address)

        Dim login As New ESLogin
        If Not login.Login(userName) Then Console.WriteLine("sign-in failed: " & login.ErrDescription) : Return 2
        Session = login.ConnState
        CMControl.Connect(login.ConnState, New MireVikProp, login.Esm, login.User, login.Home, login.UserOption, login.AclRule, False, 1)

NextJob: ' jobs joined by "+" run one after another in the same session, as a host calls them
        Dim plus As Integer = a.IndexOf("+")
        Dim rest As List(Of String) = If(plus < 0, Nothing, a.GetRange(plus + 1, a.Count - plus - 1))
        If plus >= 0 Then a.RemoveRange(plus, a.Count - plus)
        Dim job As String = a(0)
        a.RemoveAt(0)
        If PublicForms.Contains(job) Then Return OpenForm(job, a)
        For Each m In jobs.Where(Function(x) x.Name = job)
            Dim ps = m.GetParameters()
            If a.Count > ps.Length OrElse a.Count < ps.Count(Function(p) Not p.IsOptional) Then Continue For
            Dim values(ps.Length - 1) As Object
            For i As Integer = 0 To ps.Length - 1
                values(i) = If(i < a.Count, Convert(a(i), ps(i).ParameterType), If(ps(i).IsOptional, ps(i).DefaultValue, Nothing))
            Next
            Dim result As Object = m.Invoke(Nothing, values)
            If m.ReturnType IsNot GetType(Void) Then Console.WriteLine("return: " & Show(result))
            For i As Integer = 0 To ps.Length - 1
                If ps(i).ParameterType.IsByRef Then Console.WriteLine(ps(i).Name & ": " & Show(values(i)))
            Next
            If rest IsNot Nothing Then a = rest : GoTo NextJob
            Return 0
        Next
        Console.WriteLine(job & ": wrong number of arguments")
        Return 1
    End Function

    ''' <summary>Opens a public form (its ShowAndReturn where it has one) or hosts a public control.</summary>
    Private Function OpenForm(ByVal name As String, ByVal a As List(Of String)) As Integer
        Dim t As Type = GetType(CMControl).Assembly.GetTypes().First(Function(x) x.FullName = name OrElse x.FullName = "ObtaTor." & name)
        Dim obj As Object = Activator.CreateInstance(t)
        Dim frm As Form = TryCast(obj, Form)
        If frm Is Nothing Then
            frm = New Form With {.Text = name, .Width = 900, .Height = 600}
            CType(obj, Control).Dock = DockStyle.Fill
            frm.Controls.Add(CType(obj, Control))
            Dim init = t.GetMethods().FirstOrDefault(Function(m) m.Name = "Init" AndAlso m.GetParameters().Length = a.Count)
            If init IsNot Nothing Then init.Invoke(obj, a.Select(Function(s) CObj(s)).ToArray())
        Else
            Dim entry = t.GetMethods().FirstOrDefault(Function(m) m.Name = "ShowAndReturn" AndAlso m.DeclaringType Is t AndAlso m.GetParameters().Count(Function(p) Not p.IsOptional) <= a.Count)
            If entry IsNot Nothing Then
                Dim ps = entry.GetParameters()
                Dim values(ps.Length - 1) As Object
                For i As Integer = 0 To ps.Length - 1
                    values(i) = If(i < a.Count, Convert(a(i), ps(i).ParameterType), If(ps(i).IsOptional, ps(i).DefaultValue, Nothing))
                Next
                Console.WriteLine("return: " & Show(entry.Invoke(obj, values)))
                For i As Integer = 0 To ps.Length - 1
                    If ps(i).ParameterType.IsByRef Then Console.WriteLine(ps(i).Name & ": " & Show(values(i)))
                Next
                Return 0
            End If
            If a.Count > 0 Then frm.Text = a(0)
        End If
        Console.WriteLine("return: " & frm.ShowDialog().ToString())
        Return 0
    End Function

    ''' <summary>Turns a command-line word into the parameter's type; XML parameters take a file or literal XML.</summary>
    Private Function Convert(ByVal s As String, ByVal t As Type) As Object
        If t.IsByRef Then t = t.GetElementType()
        If t Is GetType(String) OrElse t Is GetType(Object) Then Return s
        If t.IsEnum Then Return [Enum].Parse(t, s, True)
        If t Is GetType(Xml.XmlElement) AndAlso s <> "-" Then
            ' An XPath (starting with "/") picks a node of the previous XML argument, e.g. the sheet node of propRoot.
            If s.StartsWith("/") AndAlso LastXml IsNot Nothing Then Return LastXml.SelectSingleNode(s)
            Dim doc As New Xml.XmlDocument
            If IO.File.Exists(s) Then doc.Load(s) Else doc.LoadXml(s)
            LastXml = doc
            Return doc.DocumentElement
        End If
        If t.IsPrimitive OrElse t Is GetType(Decimal) Then Return System.Convert.ChangeType(s, t, Globalization.CultureInfo.InvariantCulture)
        If t Is GetType(Hashtable) Then Return New Hashtable
        If s = "" OrElse s = "-" Then Return Nothing
        ' Objects the host would read from the database by name.
        Select Case t.Name
            Case "ESStdList" : Dim r As New CLDBCommon.ESStdListRepo : r.Connect(Session) : Return r.GetOne(s)
            Case "ESStdTree" : Dim r As New CLDBCommon.ESStdTreeRepo : r.Connect(Session) : Return r.GetOne(s)
            Case "TemplateList" : Return CLDBCommon.TemplateService.GetTemplates(Session.loginInfo.userId, False)
        End Select
        Return Activator.CreateInstance(t)
    End Function

    Private Function Show(ByVal v As Object) As String
        If v Is Nothing Then Return "(nothing)"
        If TypeOf v Is String(,) Then
            Dim arr = CType(v, String(,))
            Return String.Join("; ", Enumerable.Range(0, arr.GetLength(1)).Select(Function(r) String.Join(",", Enumerable.Range(0, arr.GetLength(0)).Select(Function(c) arr(c, r)))))
        End If
        If TypeOf v Is IDictionary Then Return String.Join(", ", CType(v, IDictionary).Keys.Cast(Of Object).Select(Function(k) k & "=" & CType(v, IDictionary)(k)))
        Return v.ToString()
    End Function
End Module
