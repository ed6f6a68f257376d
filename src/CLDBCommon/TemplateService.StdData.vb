Namespace CLDBCommon
    ''' <summary>Standard data: definitions, their classes, trees, web-API classes and the table pickers' lists.</summary>
    Partial Public Class TemplateService

        ''' <summary>
        ''' The standard definitions the pickers list, with their class path: those of stdType (every
        ''' type for All), or with exclude every type but stdType; types (a comma list) narrows them
        ''' further when given. classId above 0 keeps one class and what is below it.
        ''' </summary>
        Public Shared Function LoadStds(ByVal stdType As CESEnum_StdType, ByVal exclude As Boolean, ByVal classId As Integer, ByVal types As String, ByVal nameLike As String) As ESFillStds
            Dim sql As String = "select s.id, s.name, s.std_type, s.class_id, s.dt_name, s.cre_uid, s.other_can_design, ifnull(c.path, '') as path from es_std s left join es_std_class c on c.id = s.class_id where s.std_type < ?"
            Dim ps As New cESParams
            DBHelper.SetCol(ps, "t", ESWebApiRepo.WebApiType)
            If stdType <> CESEnum_StdType.All Then sql &= If(exclude, " and s.std_type <> ?", " and s.std_type = ?") : DBHelper.SetCol(ps, "s", CInt(stdType))
            If Not String.IsNullOrEmpty(types) Then
                sql &= " and find_in_set(s.std_type, ?)" : DBHelper.SetCol(ps, "ts", types)
            End If
            If classId > 0 Then sql &= " and c.path like ?" : DBHelper.SetCol(ps, "c", "%." & classId & ".%")
            If Not String.IsNullOrEmpty(nameLike) Then sql &= " and s.name like ?" : DBHelper.SetCol(ps, "n", "%" & nameLike & "%")
            Dim res As New ESFillStds
            Using rs As IESRecordset = DBHelper.CreateDba2Local(SessionContext.ConnState.db).ExecQuery(sql & " order by s.std_type, s.name", ps)
                Do Until rs.eof
                    res.Add(New StdBase With {.Id = CInt(rs.fields("id")), .Name = CStr(rs.fields("name")), .StdType = CInt(rs.fields("std_type")), .ClassId = CInt(rs.fields("class_id")),
                        .DtName = CStr(rs.fields("dt_name", "")), .CreUid = CInt(rs.fields("cre_uid")), .OtherCanDesign = CInt(rs.fields("other_can_design")) <> 0, .Path = CStr(rs.fields("path"))})
                    rs.MoveNext()
                Loop
            End Using
            Return res
        End Function

        ''' <summary>The classes of the standard types in the comma list types ("" or "0": every type), parents first.</summary>
        Public Shared Function LoadStdClass(ByVal types As String) As ESStdClass
            Dim r As New ESStdClassRepo
            r.Connect(SessionContext.ConnState, "", "")
            Dim all As ESStdClass = r.GetAll(-1)
            If String.IsNullOrEmpty(types) OrElse types = "0" Then
                all.RemoveAll(Function(c) c.StdType = ESWebApiRepo.WebApiType)
            Else
                all.RemoveAll(Function(c) Array.IndexOf(Split(types, ","), CStr(CInt(c.StdType))) < 0)
            End If
            Return all
        End Function

        ''' <summary>The standard tree of that name.</summary>
        Public Shared Function GetOneStdTree(ByVal name As String) As ESStdTree
            Dim r As New ESStdTreeRepo
            r.Connect(SessionContext.ConnState, "", "")
            GetOneStdTree = r.GetOne(name)
            If GetOneStdTree Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
        End Function

        Public Shared Function GetOneStdTree(ByVal id As Integer) As ESStdTree
            Dim r As New ESStdTreeRepo
            r.Connect(SessionContext.ConnState, "", "")
            GetOneStdTree = r.GetOne(id)
            If GetOneStdTree Is Nothing Then Err.Raise(r.ErrNumber, , r.ErrDescription)
        End Function

        ''' <summary>The standard trees (of class classId when above 0) a user may pick, by name.</summary>
        Public Shared Function hmn(ByVal classId As Integer, ByVal userId As Integer, ByVal onlyOwn As Boolean, ByVal withOthers As Boolean) As ESStdTrees
            Dim r As New ESStdTreeRepo
            r.Connect(SessionContext.ConnState, "", "")
            Dim res As New ESStdTrees
            For Each s As StdBase In LoadStds(CESEnum_StdType.StdTree, False, classId, "", "")
                If onlyOwn AndAlso s.CreUid <> userId Then Continue For
                Dim t As ESStdTree = r.GetOne(s.Id)
                If t IsNot Nothing Then res.Add(t)
            Next
            Return res
        End Function

        ''' <summary>Every web-API class, parents first.</summary>
        Public Shared Function GetWebApiClass() As ESWebApiClass
            Dim r As New ESWebApiClassRepo
            r.Connect(SessionContext.ConnState, "", "")
            Return r.GetList()
        End Function

        ''' <summary>The templates (id, name) with their class path and names, for the table pickers' template branch.</summary>
        Public Shared Function GetListMenuNames(ByVal userId As Integer, ByVal withQry As Boolean, ByVal rewrite As Boolean, ByVal map As Boolean) As cMenus
            Dim cr As New ESTmpClassRepo
            cr.Connect(SessionContext.ConnState, "", "")
            Dim classes As ESTmpClasss = cr.GetAll()
            Dim res As New cMenus
            Using rs As IESRecordset = DBHelper.CreateDba2Local(SessionContext.ConnState.db).ExecQuery("select RtId, RtName, ClassId from es_tmp" & If(withQry, "", " where QryOnly = 0") & " order by RtName", New cESParams)
                Do Until rs.eof
                    Dim c As ESTmpClass = If(classes, New ESTmpClasss).Find(Function(x) x.ClassId = CInt(rs.fields("ClassId")))
                    res.Add(New CESType_ESMenuItem With {.Id = CStr(rs.fields("RtId")), .Name = CStr(rs.fields("RtName")),
                        .Path = If(c Is Nothing, "", c.Path), .Menu = If(c Is Nothing, "", c.ClassName), .MenuPath = If(c Is Nothing, "", c.FullName)})
                    rs.MoveNext()
                Loop
            End Using
            Return res
        End Function

        ''' <summary>The data tables the table pickers list.</summary>
        Public Shared Function GetListNamesForMenu(ByVal userId As Integer, ByVal withQry As Boolean, ByVal rewrite As Boolean, ByVal map As Boolean) As ESDBTables
            Return GetTable(userId, False)
        End Function
    End Class
End Namespace
