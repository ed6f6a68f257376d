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
            ' ByRef results, and the XML arguments the job writes into (e.g. the sheet node of ShowPropSetup).
            For i As Integer = 0 To ps.Length - 1
                If ps(i).ParameterType.IsByRef OrElse TypeOf values(i) Is Xml.XmlElement Then Console.WriteLine(ps(i).Name & ": " & Show(values(i)))
            Next
            ' The update rules the user chose (ruleQryIds holds the ids of all rules checked), which the host then runs.
            If job = "SelectRules" AndAlso result Then Console.WriteLine("chosen update rules: " & Show(CType(values(3), CLDBCommon.cRules).Where(Function(r) Split(values(2), ",").Contains(r.RuleId)).ToList()))
            ' A new template: the host stores its workbook's sheets (sheetNames, a comma list) with it.
            If job = "TmpNew" AndAlso values(1) <> "" Then
                Dim r As New CLDBCommon.cTmpRepo, sh As New CLDBCommon.cTmpSheets
                r.Connect(Session)
                sh.AddRange(Split(values(0), ",").Select(Function(n) New CLDBCommon.cTmpSheet With {.Name = n}))
                If Not r.SaveFile(values(1), values(3), sh.ToXml(), r.GetOne(values(1)).FileFormat) Then Console.WriteLine("sheets not stored: " & r.ErrDescription)
            End If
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
            If init IsNot Nothing Then init.Invoke(obj, init.GetParameters().Select(Function(p, i) Convert(a(i), p.ParameterType)).ToArray())
        Else
            Dim entry = t.GetMethods().FirstOrDefault(Function(m) m.Name = "ShowAndReturn" AndAlso m.DeclaringType Is t AndAlso m.GetParameters().Count(Function(p) Not p.IsOptional) <= a.Count)
            If entry IsNot Nothing Then
                Dim ps = entry.GetParameters()
                Dim values(ps.Length - 1) As Object
                For i As Integer = 0 To ps.Length - 1
                    values(i) = If(i < a.Count, Convert(a(i), ps(i).ParameterType), If(ps(i).IsOptional, ps(i).DefaultValue, Nothing))
                Next
                Console.WriteLine("return: " & Show(entry.Invoke(obj, values)))
                ' Objects read from XML (e.g. the actions a host keeps in the workbook) show what the dialog made of them.
                For i As Integer = 0 To ps.Length - 1
                    If ps(i).ParameterType.IsByRef OrElse (i < a.Count AndAlso IsXml(a(i)) AndAlso TypeOf values(i) Is IList) Then Console.WriteLine(ps(i).Name & ": " & Show(values(i)))
                Next
                Return 0
            End If
            If a.Count > 0 Then frm.Text = a(0)
        End If
        ' The host's rows: frmPub_DataGrid TITLE TABLE gets the whole table; Uo_PageData TABLE a page at a time.
        If TypeOf frm Is frmPub_DataGrid AndAlso a.Count > 1 Then CType(frm, frmPub_DataGrid).SetDataSource(ReadRows(a(1)))
        Dim pd As Uo_PageData = TryCast(obj, Uo_PageData)
        If pd IsNot Nothing AndAlso a.Count > 0 Then
            pd.SetPageInfo(True, 20) : pd.ShowMultiSelect = True : pd.ShowStatisticSelect = True
            AddHandler pd.PageIndexChangedWithOrderBy, Sub(page, size, sortName, sortMode) ShowPage(pd, a(0), page, sortName, sortMode)
            AddHandler pd.StatisticChanged, Sub(b)
                                                Dim sums As String = ""
                                                pd.GrdStatisticVisible = b
                                                If b AndAlso pd.Statistic(0, sums, True) Then Console.WriteLine("sums (checked rows):" & sums)
                                            End Sub
            AddHandler frm.Shown, Sub() ShowPage(pd, a(0), 1, "", SortOrder.None)
        End If
        ' A filter editor: the filter XML it builds, when its window closes.
        Dim build = t.GetMethod("BuildFilterXml", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(String).MakeByRefType()}, Nothing)
        If build IsNot Nothing Then AddHandler frm.FormClosing, Sub()
                                                                    Dim x As Object() = {""}
                                                                    Console.WriteLine("BuildFilterXml: " & Show(build.Invoke(obj, x)) & ", " & Show(x(0)))
                                                                End Sub
        Console.WriteLine("return: " & frm.ShowDialog().ToString())
        Return 0
    End Function

    ''' <summary>Page page of table (20 rows) in order of sortName, read with parameters, as the host answers PageIndexChangedWithOrderBy.</summary>
    Private Sub ShowPage(ByVal pd As Uo_PageData, ByVal table As String, ByVal page As Integer, ByVal sortName As String, ByVal sortMode As SortOrder)
        Dim n As Integer = CInt(CLDBCommon.DBHelper.CreateDba2Local(Session.db).ExecScalar("select count(*) from " & Quote(table), New CLDBCommon.cESParams))
        pd.ShowData(ReadRows(table, (page - 1) * pd.PageSize, pd.PageSize, sortName, sortMode), "", sortName, sortMode, table, pd.PageSize, n, page)
        Console.WriteLine("page " & page & " of " & pd.PageCount & If(sortName = "", "", ", by " & sortName & " " & sortMode.ToString()))
    End Sub

    ''' <summary>
    ''' Rows of a database table (rows 0: all of them, else at most rows from row start), in order of column sortName.
    ''' Columns take the type of the first row's values, so the grids total decimal and integer columns.
    ''' </summary>
    Private Function ReadRows(ByVal table As String, Optional ByVal start As Integer = 0, Optional ByVal rows As Integer = 0, Optional ByVal sortName As String = "", Optional ByVal sortMode As SortOrder = SortOrder.None) As DataTable
        Dim sql As String = "select * from " & Quote(table) & If(sortName = "", "", " order by " & Quote(sortName) & If(sortMode = SortOrder.Descending, " desc", ""))
        Dim ps As New CLDBCommon.cESParams
        If rows > 0 Then
            sql &= " limit ? offset ?"
            CLDBCommon.DBHelper.SetCol(ps, "rows", rows) : CLDBCommon.DBHelper.SetCol(ps, "start", start)
        End If
        Dim dt As New DataTable
        Using rs = CLDBCommon.DBHelper.CreateDba2Local(Session.db).ExecQuery(sql, ps)
            For c As Integer = 0 To rs.fieldCount - 1 : dt.Columns.Add(rs.fieldName(c)) : Next
            Do Until rs.eof
                Dim r As Object() = Enumerable.Range(0, rs.fieldCount).Select(Function(c) rs.fields(c, DBNull.Value)).ToArray()
                For c As Integer = 0 To r.Length - 1
                    If dt.Rows.Count = 0 AndAlso Not IsDBNull(r(c)) Then dt.Columns(c).DataType = r(c).GetType()
                Next
                dt.Rows.Add(r)
                rs.MoveNext()
            Loop
        End Using
        Return dt
    End Function

    Private Function Quote(ByVal name As String) As String
        Return "`" & name.Replace("`", "``") & "`"
    End Function

    Private Function IsXml(ByVal s As String) As Boolean
        Return s.StartsWith("<") OrElse IO.File.Exists(s)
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
            ' The rules of the template s: its query rules, and the others (update rules).
            Case "cRuleQrys" : Dim r As New CLDBCommon.cRuleQryRepo : r.Connect(Session) : Return r.GetAll(New CLDBCommon.CESType_FilterRule With {.rtIds = s, .SuperRuleType = CLDBCommon.Enum_SuperRuleType.SRT_Query})
            Case "cRules" : Dim r As New CLDBCommon.cRuleBaseRepo : r.Connect(Session) : Return r.GetAll(New CLDBCommon.CESType_FilterRule With {.rtIds = s, .SuperRuleType = CLDBCommon.Enum_SuperRuleType.SRT_Update})
        End Select
        ' Objects the host keeps in the workbook: XML (a file or literal) that XmlSerializer reads into the type.
        If IsXml(s) Then Return New Xml.Serialization.XmlSerializer(t).Deserialize(If(IO.File.Exists(s), New IO.StreamReader(s), CType(New IO.StringReader(s), IO.TextReader)))
        Return Activator.CreateInstance(t)
    End Function

    Private Function Show(ByVal v As Object) As String
        If v Is Nothing Then Return "(nothing)"
        If TypeOf v Is String(,) Then
            Dim arr = CType(v, String(,))
            Return String.Join("; ", Enumerable.Range(0, arr.GetLength(1)).Select(Function(r) String.Join(",", Enumerable.Range(0, arr.GetLength(0)).Select(Function(c) arr(c, r)))))
        End If
        If TypeOf v Is IEnumerable(Of CLDBCommon.cRuleBase) Then Return String.Join(", ", CType(v, IEnumerable(Of CLDBCommon.cRuleBase)).Select(Function(r) r.RuleId & " " & r.RuleName))
        If TypeOf v Is Xml.XmlNode Then Return CType(v, Xml.XmlNode).OuterXml
        If TypeOf v Is IDictionary Then Return String.Join(", ", CType(v, IDictionary).Keys.Cast(Of Object).Select(Function(k) k & "=" & CType(v, IDictionary)(k)))
        ' Lists and objects without a text of their own (e.g. a chosen filter) show their public members.
        If TypeOf v Is IList OrElse v.ToString() = v.GetType().FullName Then
            Dim sb As New Text.StringBuilder, ns As New Xml.Serialization.XmlSerializerNamespaces
            ns.Add("", "")
            Using w = Xml.XmlWriter.Create(sb, New Xml.XmlWriterSettings With {.OmitXmlDeclaration = True, .Indent = True})
                Call New Xml.Serialization.XmlSerializer(v.GetType()).Serialize(w, v, ns)
            End Using
            Return sb.ToString()
        End If
        Return v.ToString()
    End Function
End Module
