Namespace CLDBCommon
    Partial Public Class TemplateService

        ''' <summary>The rules of template tmpId, in run order.</summary>
        Public Shared Function GetUsrRule(ByVal tmpId As String, ByVal userId As String) As cRules
            Dim r As New cRuleBaseRepo
            r.Connect(SessionContext.ConnState, "", "")
            GetUsrRule = r.GetAll(New CESType_FilterRule With {.rtIds = tmpId})
            If GetUsrRule Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
        End Function

        ''' <summary>The tables of template rtId.</summary>
        Public Shared Function newESRtTables(ByVal rtId As String) As ESRtTables
            Dim r As New ESRtTableRepo
            r.Connect(SessionContext.ConnState)
            newESRtTables = r.GetAll(rtId, False)
            If newESRtTables Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
        End Function

        ''' <summary>Every view class, parents first.</summary>
        Public Shared Function GetViewClass() As ESViewClass
            Dim r As New ESViewClassRepo
            r.Connect(SessionContext.ConnState, "", "")
            GetViewClass = r.GetAll()
            If GetViewClass Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
        End Function

        Public Shared Function ViewNameExists(ByVal name As String) As Boolean
            Return ESDBViewRepo.NameExists(DBHelper.CreateDba2Local(SessionContext.ConnState.db, SessionContext.ConnState.server), name)
        End Function

        ''' <summary>The templates as a menu list under their classes (Path ".3.7.", MenuPath "A,B").</summary>
        Public Shared Function ESTmpClass_Menus(ByVal userId As Integer, ByVal a As Boolean, ByVal b As Boolean, ByVal c As Boolean) As cMenus
            Dim dba As IDBAccessor = DBHelper.CreateDba2Local(SessionContext.ConnState.db, SessionContext.ConnState.server)
            Dim classes As New Dictionary(Of Integer, String())
            Using rs As IESRecordset = dba.ExecQuery("select ClassId, ClassName, SuperId from es_tmp_class", Nothing)
                Do While Not rs.eof
                    classes(CInt(rs.fields(0))) = {CStr(rs.fields(1)), CStr(rs.fields(2))}
                    rs.MoveNext()
                Loop
            End Using
            Dim r As New cMenus
            Using rs As IESRecordset = dba.ExecQuery("select RtId, RtName, ClassId from es_tmp order by RtName", Nothing)
                Do While Not rs.eof
                    Dim m As New CESType_ESMenuItem With {.Id = CStr(rs.fields(0)), .Name = CStr(rs.fields(1))}
                    Dim id As Integer = CInt(rs.fields(2, 0))
                    Dim ids As New List(Of String), names As New List(Of String)
                    Do While classes.ContainsKey(id) AndAlso ids.Count < 50
                        ids.Insert(0, CStr(id)) : names.Insert(0, classes(id)(0))
                        id = CInt(classes(id)(1))
                    Loop
                    If ids.Count > 0 Then
                        m.Path = "." & String.Join(".", ids) & "."
                        m.Menu = names(names.Count - 1)
                        m.MenuPath = String.Join(",", names)
                    End If
                    r.Add(m)
                    rs.MoveNext()
                Loop
            End Using
            Return r
        End Function
    End Class
End Namespace
