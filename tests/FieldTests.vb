Imports System.Reflection
Imports CLDBCommon

''' <summary>
''' The rules the field jobs rest on: cell ranges, overlaps, names and the real data table (the
''' jobs themselves are in FieldJobTests).
''' </summary>
Public Class FieldTests
    Friend Shared Function NewTemplate() As String
        Dim k As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        TestSession.Exec("insert into es_tmp (RtNo, RtName) values (?, ?)", "F" & k, "FT" & k)
        Dim rtId As Long = TestSession.Dba.LastInsertId
        TestSession.Exec("insert into es_tmp_sheet (RtId, OrdNo, SheetName) values (?, 0, 'Sheet1')", rtId)
        Return CStr(rtId)
    End Function

    ''' <summary>A template with one table of two text fields on B2 and B3 (not yet created in the database).</summary>
    Friend Shared Function NewTable(ByVal rtId As String, ByVal name As String) As ESRtTable
        Dim t As New ESRtTable With {.RtId = rtId, .Name = name}
        For Each f In {"B2", "B3"}
            t.Fields.Add(New ESRtField With {.Name = "f" & f, .DataRng = f, .DataType = "文本", .InnerType = "varchar(255)", .BaseType = CESEnum_BaseType.cplSTRING})
        Next
        Dim r As ESRtTableRepo = Repo()
        Assert.True(r.ValidFldsRng(t) AndAlso r.Add(t), r.ErrDescription)
        Return t
    End Function

    Friend Shared Function Repo() As ESRtTableRepo
        Dim r As New ESRtTableRepo
        r.Connect(SessionContext.ConnState)
        Return r
    End Function

    Friend Shared Function TableExists(ByVal name As String) As Boolean
        Using rs As IESRecordset = TestSession.Query("select count(*) as n from information_schema.tables where table_schema = database() and table_name = ?", name)
            Return CInt(rs.fields("n")) > 0
        End Using
    End Function
    Friend Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        Dim t As Type = o.GetType()
        Do While t IsNot Nothing
            Dim f As FieldInfo = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(o)
            Dim p As PropertyInfo = t.GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(o, Nothing)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs the steps on the dialog of type formName (or of the types it lists, "A|B"), one a
    ''' tick, on the dialog's own thread (the jobs may open it on a thread of their own). Message
    ''' boxes are answered Yes and their texts kept in messages.
    ''' </summary>
    Friend Shared Function Drive(ByVal formName As String, ByVal messages As List(Of String), ByVal ParamArray steps() As Action(Of Form)) As IDisposable
        Dim todo As New Queue(Of Action(Of Form))(steps)
        Dim busy As Integer, idle As Integer, d As New Driver
        d.Tick = New Threading.Timer(Sub(state)
                                       If Not d.Live OrElse Threading.Interlocked.Exchange(busy, 1) = 1 Then Exit Sub
                                       Try
                                           Dim forms As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
                                           If forms.Length = 0 Then Exit Sub
                                           Dim top As Form = forms(forms.Length - 1)
                                           top.BeginInvoke(New MethodInvoker(Sub()
                                                                                 If Not d.Live Then Exit Sub
                                                                                 ' The top form now: a step may have opened another since the tick.
                                                                                 top = Application.OpenForms.Cast(Of Form)().LastOrDefault()
                                                                                 If top Is Nothing Then Exit Sub
                                                                                 If formName.Split("|"c).Contains(top.GetType().Name) Then
                                                                                     idle = If(todo.Count > 0, 0, idle + 1)
                                                                                     If todo.Count > 0 Then todo.Dequeue()(top) Else If idle > 15 Then top.Close()
                                                                                 ElseIf top.GetType().Name.Contains("MessageBox") Then
                                                                                     messages.Add(top.Text & ": " & CStr(Member(top, "msgbox_text")))
                                                                                     top.DialogResult = DialogResult.Yes
                                                                                 Else
                                                                                     messages.Add(top.Text & ": " & AllText(top))
                                                                                     top.Close()
                                                                                 End If
                                                                             End Sub))
                                       Catch
                                       Finally
                                           busy = 0
                                       End Try
                                   End Sub, Nothing, 700, 400)
        Return d
    End Function

    ''' <summary>Ends a Drive: a step already posted to the dialog's thread no longer runs (it would act on the next test's dialog).</summary>
    Private Class Driver
        Implements IDisposable
        Friend Live As Boolean = True, Tick As Threading.Timer
        Public Sub Dispose() Implements IDisposable.Dispose
            Live = False : Tick.Dispose()
        End Sub
    End Class

    Private Shared Function AllText(ByVal c As Control) As String
        Return String.Join(" ", c.Controls.Cast(Of Control)().Select(Function(x) x.Text & " " & AllText(x)))
    End Function

    <Fact>
    Public Sub RangesAreParsedIntoRowsAndColumns()
        Dim rf, cf, rt, ct As Integer
        Assert.True(ESRtTableRepo.ParseRange("$D$7:B2", rf, cf, rt, ct))
        Assert.Equal({2, 2, 7, 4}, {rf, cf, rt, ct})
        Assert.True(ESRtTableRepo.ParseRange("AA10", rf, cf, rt, ct))
        Assert.Equal({10, 27, 10, 27}, {rf, cf, rt, ct})
        For Each bad In {"", "B", "B2:", "2B", "B0", "XFE1"}
            Assert.False(ESRtTableRepo.ParseRange(bad, rf, cf, rt, ct), bad)
        Next
    End Sub

    <Fact>
    Public Sub OverlappingFieldsAreFoundInTheTableAndAcrossTables()
        TestSession.SignIn()
        Dim rtId As String = NewTemplate()
        Dim a As ESRtTable = NewTable(rtId, "A" & rtId)
        Assert.True(FieldOverlapValidator.ValidateTableFieldOverlaps(a))
        a.Fields(1).DataRng = "A1:B2"
        Assert.True(Repo().ValidFldsRng(a) AndAlso Repo().UpdateFlds(a))
        Dim msgs As New List(Of String), ok As Boolean
        Using Drive("", msgs)
            ok = FieldOverlapValidator.ValidateTableFieldOverlaps(a)
        End Using
        Assert.True(ok, String.Join(" | ", msgs))
        Assert.NotEmpty(msgs)
        Dim b As New ESRtTable With {.Name = "B"}
        b.Fields.Add(New ESRtField With {.Name = "x", .DataRng = "C3:D4", .Rf = 3, .Cf = 3, .Rt = 4, .Ct = 4})
        Dim tabs As New ESRtTables From {a, b}, s As String = ""
        Assert.False(tabs.FldsOverlap(s))
        b.Fields(0).Cf = 2 : b.Fields(0).Rf = 2
        Assert.True(tabs.FldsOverlap(s))
    End Sub

    <Fact>
    Public Sub ReservedNamesAreRefused()
        For Each n In {"select", "ORDER", "es_tmp", GetExcelServerFieldName(CESEnum_SysFld.SysRcId)}
            Assert.True(TemplateService.IsReservedWord(n), n)
        Next
        Assert.False(TemplateService.IsReservedWord("订单明细"))
    End Sub

    <Fact>
    Public Sub CreatingTheTableMakesItsColumnsAndRenamingFollows()
        TestSession.SignIn()
        Dim rtId As String = NewTemplate()
        Dim t As ESRtTable = NewTable(rtId, "C" & rtId)
        Dim r As ESRtTableRepo = Repo()
        Assert.True(r.CreateTable(t), r.ErrDescription)
        Using rs As IESRecordset = TestSession.Query("select group_concat(column_name order by ordinal_position) as c from information_schema.columns where table_schema = database() and table_name = ?", t.Name)
            Assert.EndsWith(GetExcelServerFieldName(CESEnum_SysFld.SysChanged) & ",fB2,fB3", CStr(rs.fields("c")))
        End Using
        t.Fields.Add(New ESRtField With {.Name = "n", .DataRng = "B4", .InnerType = "decimal(18,4)"})
        t.Name = "D" & rtId
        Assert.True(r.ValidFldsRng(t) AndAlso r.SaveTable(t) AndAlso r.UpdateFlds(t), r.ErrDescription)
        Assert.True(TableExists(t.Name))
        TestSession.Exec("insert into `" & t.Name & "` (" & GetExcelServerFieldName(CESEnum_SysFld.SysRcId) & ", n) values ('x', 1.5)")
        Assert.True(r.DeleteFlds(t, t.Fields(0).Id) AndAlso r.Delete(t), r.ErrDescription)
        Assert.False(TableExists(t.Name))
    End Sub
End Class
