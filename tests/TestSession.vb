Imports CLDBCommon
Imports ESCore3

' Tests share SessionContext, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
<Assembly: LeftoverCleanup>

''' <summary>
''' Shared test helper: signs a new user in on the test database (OBTATOR_DB, default obtator;
''' load it with db/setup.sh) through the sign-in stand-in and fills SessionContext as
''' CMControl.Connect does. The session is unlicensed, as every session here.
''' </summary>
Friend Module TestSession
    ''' <summary>
    ''' Inserts a department, a role and a user (login name unique, given name or "tester")
    ''' with parameters, signs the user in and sets SessionContext. Returns the sign-in.
    ''' </summary>
    Friend Function SignIn(Optional ByVal userName As String = "tester", Optional ByVal admin As Boolean = True) As ESLogin
        SessionContext.ConnState = Nothing
        Dim login As String = "t" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Exec("insert into es_dept (DeptNo, DeptName) values (?, ?)", "D" & login, "Dept " & login)
        Dim deptId As Long = Dba.LastInsertId
        Exec("update es_dept set Path = ?, FullName = DeptName where DeptId = ?", "/" & deptId & "/", deptId)
        Exec("insert into es_role (RoleName) values (?)", "Role " & login)
        Dim roleId As Long = Dba.LastInsertId
        Exec("insert into es_user (LoginName, UserName, DeptId, IsAdministrator, IsAuthAdmin) values (?, ?, ?, ?, ?)", login, userName, deptId, If(admin, 1, 0), If(admin, 1, 0))
        Exec("insert into es_user_role (UserId, RoleId) values (?, ?)", Dba.LastInsertId, roleId)
        Dim s As New ESLogin
        If Not s.Login(login) Then Throw New InvalidOperationException(s.ErrDescription)
        SessionContext.ConnState = s.ConnState
        SessionContext.Esm = s.Esm
        SessionContext.User = s.User
        SessionContext.Home = s.Home
        SessionContext.UserOption = s.UserOption
        SessionContext.AclRule = s.AclRule
        SessionContext.FeatureItem = "示例甲公司,示例乙公司,示例丙公司"
        Return s
    End Function

    Private mDba As IDBAccessor

    ''' <summary>One accessor to the test database (keeps LastInsertId of Exec).</summary>
    Friend Function Dba() As IDBAccessor
        If mDba Is Nothing Then mDba = DBHelper.CreateDba2Local(ESLogin.DefaultConnState().db)
        Return mDba
    End Function

    ''' <summary>Runs SQL with positional ? parameters bound to vals in order.</summary>
    Friend Function Exec(ByVal sql As String, ParamArray vals() As Object) As Integer
        Return Dba.ExecNonQuery(sql, Params(vals))
    End Function

    ''' <summary>Reads rows with positional ? parameters bound to vals in order.</summary>
    Friend Function Query(ByVal sql As String, ParamArray vals() As Object) As IESRecordset
        Return Dba.ExecQuery(sql, Params(vals))
    End Function

    ''' <summary>Clicks a grid cell (raw column) as the mouse does: Mono's grid takes the press, the release and the click.</summary>
    Friend Sub ClickCell(ByVal g As DataGridView, ByVal row As Integer, ByVal col As Integer)
        Dim r As Drawing.Rectangle = g.GetCellDisplayRectangle(col, row, False)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
        For Each m As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            GetType(DataGridView).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {e})
        Next
    End Sub

    ''' <summary>Types text key by key into the text box that has the form's focus at each key.</summary>
    Friend Sub Type(ByVal f As Form, ByVal text As String)
        For Each ch As Char In text
            Dim c As Control = f.ActiveControl
            Do While TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
                c = CType(c, ContainerControl).ActiveControl
            Loop
            CType(c, TextBoxBase).SelectedText = ch
        Next
    End Sub

    Private Function Params(ByVal vals() As Object) As cESParams
        Dim ps As New cESParams
        For i As Integer = 0 To vals.Length - 1
            DBHelper.SetCol(ps, "p" & i, vals(i))
        Next
        Return ps
    End Function
End Module

''' <summary>
''' Around every test: a dialog still open after 15 s is closed (the test then fails instead of
''' hanging); after the test, WinForms timers it left running are stopped, forms it left open
''' closed and queued messages handled, so nothing of one test clicks or closes the dialogs of the next.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly Or AttributeTargets.Class Or AttributeTargets.Method)>
Friend Class LeftoverCleanup
    Inherits Xunit.Sdk.BeforeAfterTestAttribute

    Private mWatch As Threading.Timer
    Private mLeft As String

    Public Overrides Sub Before(ByVal m As Reflection.MethodInfo)
        mLeft = Nothing
        mWatch = New Threading.Timer(Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                             mLeft &= "[" & f.Text & "]"
                                             Try : f.BeginInvoke(New MethodInvoker(AddressOf f.Close)) : Catch : End Try
                                         Next
                                     End Sub, Nothing, 15000, 2000)
    End Sub

    Public Overrides Sub After(ByVal m As Reflection.MethodInfo)
        mWatch.Dispose()
        ' Mono keeps each thread's running WinForms timers in XplatUIX11.MessageQueues(thread).timer_list.
        Dim x11 As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Dim queues As Collections.Hashtable = TryCast(x11?.GetField("MessageQueues", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)?.GetValue(Nothing), Collections.Hashtable)
        If queues IsNot Nothing Then
            For Each q As Object In queues.Values.Cast(Of Object)().ToArray()
                For Each t As Timer In CType(q.GetType().GetField("timer_list", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(q), Collections.ArrayList).OfType(Of Timer)().ToArray()
                    t.Stop()
                Next
            Next
        End If
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            Try : f.Close() : f.Dispose() : Catch : End Try
        Next
        ' Mono may leave a quit message queued after forms of the test are closed; left there it
        ' would end the next test's first modal dialog at once.
        Application.DoEvents()
        If mLeft IsNot Nothing Then Throw New TimeoutException("Dialog not closed by the test within 15 s: " & mLeft)
    End Sub
End Class
