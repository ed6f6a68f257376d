Namespace CLDBCommon
    ''' <summary>
    ''' Templates (es_tmp with their sheets, rights and designers). A template row keeps its number,
    ''' name, class, format, version and workbook in columns and the rest of cTmp as cTmp.ToXml.
    ''' </summary>
    Public Class cTmpRepo
        Inherits ESStdRepoBase

        Private Const Cols As String = "SELECT t.RtId, t.RtNo, t.RtName, t.ClassId, t.FileFormat, t.Ver, t.QryOnly, t.CreUid, t.CreTime, t.UpdUid, t.UpdTime, t.TmpXml, cu.UserName AS CreUName, uu.UserName AS UpdUName FROM es_tmp t LEFT JOIN es_user cu ON cu.UserId = t.CreUid LEFT JOIN es_user uu ON uu.UserId = t.UpdUid "

        ''' <summary>The Excel templates with the given condition on t (no condition: all), by number.</summary>
        Friend Function GetList(ByVal where As String, ParamArray vals() As Object) As TemplateList
            If Dba Is Nothing Then ClearErr()
            Dim res As New TemplateList
            Dim classes As ESTmpClasss = New ESTmpClassRepo().GetAll()
            Using rs As IESRecordset = Query(Cols & "WHERE t.IsWord = 0" & If(where = "", "", " AND " & where) & " ORDER BY t.RtNo", vals)
                Do Until rs.eof
                    Dim t As New cTmp
                    t.FromXml(LoadXml(rs.fields("TmpXml", "")))
                    t.RtId = CStr(rs.fields("RtId")) : t.RtNo = rs.fields("RtNo", "") : t.RtName = rs.fields("RtName", "")
                    t.ClassId = rs.fields("ClassId", 0) : t.FileFormat = rs.fields("FileFormat", 0) : t.Ver = rs.fields("Ver", 0)
                    t.QryOnly = CInt(rs.fields("QryOnly", 0)) <> 0
                    t.CreUid = rs.fields("CreUid", 0) : t.CreUName = rs.fields("CreUName", "") : t.CreTime = rs.fields("CreTime", Date.MinValue)
                    t.UpdUid = rs.fields("UpdUid", 0) : t.UpdUName = rs.fields("UpdUName", "") : t.UpdTime = rs.fields("UpdTime", Date.MinValue)
                    Dim c As ESTmpClass = If(classes Is Nothing, Nothing, classes.Find(Function(x) x.ClassId = t.ClassId))
                    If c Is Nothing Then
                        t.ClassId = 0 : t.ClassName = "" : t.ClassFullName = "" : t.Path = ""
                    Else
                        t.ClassName = c.ClassName : t.ClassFullName = c.FullName : t.Path = c.Path
                    End If
                    res.Add(t)
                    rs.MoveNext()
                Loop
            End Using
            Return res
        End Function

        Private Shared Function LoadXml(ByVal xml As String) As XmlElement
            Dim d As New XmlDocument With {.XmlResolver = Nothing}
            d.LoadXml(If(String.IsNullOrEmpty(xml), "<TmpProp/>", xml))
            Return d.DocumentElement
        End Function

        ''' <summary>The template whose id (or, when key is not numeric, name) is key, with its sheets, rights and designers.</summary>
        Public Function GetOne(ByVal key As String, Optional ByVal keyName As ObtaTor.CESEnum_KeyName = ObtaTor.CESEnum_KeyName.esById _
                               , Optional ByVal withFile As Boolean = False, Optional ByVal withAll As Boolean = True) As cTmp
            ClearErr()
            Try
                Dim l As TemplateList
                If keyName = ObtaTor.CESEnum_KeyName.esbyname OrElse Not IsNumeric(key) Then
                    l = GetList("t.RtName = ?", key)
                Else
                    l = GetList("t.RtId = ?", CInt(key))
                End If
                If l.Count = 0 Then ErrNumber = -2147184790 : ErrDescription = "模板 " & key & " 不存在" : Return Nothing
                Dim t As cTmp = l(0)
                LoadSheets(t) : LoadAcl(t) : LoadDesigners(t)
                Return t
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function

        Public Function GetOneByName(ByVal rtName As String, Optional ByVal withSheets As Boolean = True, Optional ByVal withFile As Boolean = False) As cTmp
            Return GetOne(rtName, ObtaTor.CESEnum_KeyName.esbyname)
        End Function

        Private Sub LoadSheets(ByVal t As cTmp)
            t.Sheets.Clear()
            Using rs As IESRecordset = Query("SELECT OrdNo, SheetName, IfProtect FROM es_tmp_sheet WHERE RtId = ? ORDER BY OrdNo", CInt(t.RtId))
                Do Until rs.eof
                    t.Sheets.Add(New cTmpSheet With {.Id = CInt(rs.fields("OrdNo", 0)), .Name = rs.fields("SheetName", ""), .IfProtect = CInt(rs.fields("IfProtect", 0)) <> 0})
                    rs.MoveNext()
                Loop
            End Using
        End Sub

        Private Sub LoadAcl(ByVal t As cTmp)
            t.Acl = AclOf(CInt(t.RtId))
        End Sub

        Private Sub LoadDesigners(ByVal t As cTmp)
            t.DesignAcl = DesignersOf(CInt(t.RtId))
        End Sub

        ''' <summary>The rights of a template (Excel or Word).</summary>
        Friend Function AclOf(ByVal rtId As Integer) As AclList
            Dim res As New AclList
            Using rs As IESRecordset = Query("SELECT a.AuthId, a.AuthBy, a.RoleId, a.UserId, a.AciXml, r.RoleName, u.UserName FROM es_tmp_acl a LEFT JOIN es_role r ON r.RoleId = a.RoleId LEFT JOIN es_user u ON u.UserId = a.UserId WHERE a.RtId = ? ORDER BY a.AuthId", rtId)
                Do Until rs.eof
                    Dim a As New AclEntry
                    TmpXml.FromXml(a, rs.fields("AciXml", ""))
                    a.AuthId = rs.fields("AuthId") : a.AuthBy = rs.fields("AuthBy", 0) : a.RoleId = rs.fields("RoleId", 0) : a.UserId = rs.fields("UserId", 0)
                    a.RoleName = rs.fields("RoleName", "") : a.UserName = rs.fields("UserName", "")
                    res.Add(a)
                    rs.MoveNext()
                Loop
            End Using
            Return res
        End Function

        ''' <summary>The designers of a template (Excel or Word).</summary>
        Friend Function DesignersOf(ByVal rtId As Integer) As cBODesignAcl
            Dim res As New cBODesignAcl
            Using rs As IESRecordset = Query("SELECT d.UserId, u.UserName, d.Dgn, d.Qry, d.Rewrite, d.Map FROM es_tmp_designer d LEFT JOIN es_user u ON u.UserId = d.UserId WHERE d.RtId = ? ORDER BY u.UserName", rtId)
                Do Until rs.eof
                    res.Add(New cBODesignAci With {.DesignerId = rs.fields("UserId"), .DesignerName = rs.fields("UserName", ""),
                        .Dgn = CInt(rs.fields("Dgn", 0)) <> 0, .Qry = CInt(rs.fields("Qry", 0)) <> 0, .Rewrite = CInt(rs.fields("Rewrite", 0)) <> 0, .Map = CInt(rs.fields("Map", 0)) <> 0})
                    rs.MoveNext()
                Loop
            End Using
            Return res
        End Function

        ''' <summary>Replaces the rights of a template (AuthId of each entry receives its new id).</summary>
        Friend Sub SaveAcl(ByVal rtId As Integer, ByVal acl As AclList)
            Dba.BeginTrans()
            Try
                Exec("DELETE FROM es_tmp_acl WHERE RtId = ?", rtId)
                For Each a As AclEntry In acl
                    Exec("INSERT INTO es_tmp_acl (RtId, AuthBy, RoleId, UserId, AciXml) VALUES (?, ?, ?, ?, ?)", rtId, a.AuthBy, a.RoleId, a.UserId, TmpXml.ToXml(a, "aci"))
                    a.AuthId = CInt(Dba.LastInsertId)
                Next
                Dba.CommitTrans()
            Catch
                Dba.RollbackTrans() : Throw
            End Try
        End Sub

        Friend Sub SaveDesigners(ByVal rtId As Integer, ByVal acl As cBODesignAcl)
            Exec("DELETE FROM es_tmp_designer WHERE RtId = ?", rtId)
            For Each d As cBODesignAci In acl
                Exec("INSERT INTO es_tmp_designer (RtId, UserId, Dgn, Qry, Rewrite, Map) VALUES (?, ?, ?, ?, ?, ?)", rtId, d.DesignerId, If(d.Dgn, 1, 0), If(d.Qry, 1, 0), If(d.Rewrite, 1, 0), If(d.Map, 1, 0))
            Next
        End Sub

        ''' <summary>Fills t (found by its RtId, else by its name) from the database; the helpers below share it.</summary>
        Private Function Reload(ByVal t As cTmp, ByVal rtName As String, ByVal part As Action(Of cTmp)) As Boolean
            ClearErr()
            Try
                If t.RtId = "" OrElse rtName <> "" Then
                    Dim id As Object = Scalar("SELECT RtId FROM es_tmp WHERE IsWord = 0 AND RtName = ?", If(rtName = "", t.RtName, rtName))
                    If id Is Nothing Then ErrNumber = -2147184790 : ErrDescription = "模板 " & rtName & " 不存在" : Return False
                    t.RtId = CStr(id)
                End If
                part(t)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        Public Function GetSheets(ByVal t As cTmp) As Boolean
            Return Reload(t, "", AddressOf LoadSheets)
        End Function

        Public Function GetAcl(ByVal t As cTmp, Optional ByVal rtName As String = "") As Boolean
            Return Reload(t, rtName, AddressOf LoadAcl)
        End Function

        Public Function GetDesigners(ByVal t As cTmp, Optional ByVal rtName As String = "") As Boolean
            Return Reload(t, rtName, AddressOf LoadDesigners)
        End Function

        ''' <summary>The global rights manager: the first user with the authorisation-admin flag (-1 and False when none).</summary>
        Public Sub GetGlobalSafe(ByRef userId As Integer, ByRef exists As Boolean)
            ClearErr()
            userId = -1 : exists = False
            Try
                Dim v As Object = Scalar("SELECT MIN(UserId) FROM es_user WHERE IsAuthAdmin <> 0")
                If v IsNot Nothing Then userId = CInt(v) : exists = True
            Catch ex As Exception
                SetErr(ex)
            End Try
        End Sub

        ''' <summary>
        ''' False only when the check itself failed; noUnique/nameUnique tell whether the number and
        ''' the name are still free.
        ''' </summary>
        Public Function IsUnique(ByVal rtNo As String, ByVal rtName As String, ByRef noUnique As Boolean, ByRef nameUnique As Boolean) As Boolean
            ClearErr()
            Try
                noUnique = CInt(Scalar("SELECT COUNT(*) FROM es_tmp WHERE RtNo = ?", rtNo)) = 0
                nameUnique = CInt(Scalar("SELECT COUNT(*) FROM es_tmp WHERE RtName = ?", rtName)) = 0
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>False, with the reason in msg, when another template than t has the name or the number.</summary>
        Public Function IsUnique(ByVal t As cTmp, ByVal rtName As String, ByVal rtNo As String, ByRef msg As String) As Boolean
            ClearErr()
            msg = ""
            Try
                Dim id As Integer = CInt(Val(t.RtId))
                If CInt(Scalar("SELECT COUNT(*) FROM es_tmp WHERE RtNo = ? AND RtId <> ?", rtNo, id)) > 0 Then
                    msg = "模板编号 " & rtNo & " 已存在"
                ElseIf CInt(Scalar("SELECT COUNT(*) FROM es_tmp WHERE RtName = ? AND RtId <> ?", rtName, id)) > 0 Then
                    msg = "模板名称 " & rtName & " 已存在"
                End If
            Catch ex As Exception
                SetErr(ex) : msg = ex.Message
            End Try
            Return msg = ""
        End Function

        ''' <summary>
        ''' Stores a new template: the row, the workbook read from file (none for a blank one) and
        ''' its creator as its designer with every design right. Sets RtId and the creation fields.
        ''' </summary>
        Public Function Add(ByVal t As cTmp, Optional ByVal file As String = "", Optional ByVal withDesigner As Boolean = True) As Boolean
            ClearErr()
            Try
                Dim msg As String = ""
                If Not IsUnique(t, t.RtName, t.RtNo, msg) Then ErrNumber = -2147184795 : ErrDescription = msg : Return False
                t.CreTime = Now : t.UpdTime = t.CreTime
                If t.CreUid = 0 Then t.CreUid = SessionContext.ConnState.loginInfo.userId
                t.UpdUid = t.CreUid
                Dim bytes As Byte() = If(String.IsNullOrEmpty(file), Nothing, IO.File.ReadAllBytes(file))
                Exec("INSERT INTO es_tmp (RtNo, RtName, ClassId, FileFormat, Ver, QryOnly, CreUid, CreTime, UpdUid, UpdTime, TmpXml, TmpFile) VALUES (?, ?, ?, ?, 1, ?, ?, ?, ?, ?, '', ?)",
                     t.RtNo, t.RtName, t.ClassId, CInt(t.FileFormat), If(t.QryOnly, 1, 0), t.CreUid, t.CreTime, t.UpdUid, t.UpdTime, bytes)
                t.RtId = CStr(Dba.LastInsertId)
                t.Ver = 1
                Exec("UPDATE es_tmp SET TmpXml = ? WHERE RtId = ?", t.ToXml(), CInt(t.RtId))
                If withDesigner Then
                    t.DesignAcl.Clear()
                    t.DesignAcl.Add(New cBODesignAci With {.DesignerId = t.CreUid, .DesignerName = SessionContext.ConnState.loginInfo.userName, .Dgn = True, .Qry = True, .Rewrite = True, .Map = True})
                    Return SetDesigners(t)
                End If
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>A new template made from the XML of cTmp.ToXml (number, name and class as its attributes say); t receives it.</summary>
        Public Function FromSXml(ByVal xml As String, ByVal localPath As String, ByRef t As cTmp) As Boolean
            ClearErr()
            Try
                t = New cTmp
                t.FromXml(LoadXml(xml))
                t.RtId = "" : t.CreUid = 0
                t.Acl.Clear() : t.Sheets.Clear()
                Return Add(t, "", True)
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Saves number, name, class and properties (and the rights when withAcl).</summary>
        Public Function UpdateProp_CS(ByVal t As cTmp, Optional ByVal withAcl As Boolean = True, Optional ByVal withDesign As Boolean = True) As Boolean
            If Not UpdateProp(t) Then Return False
            Return Not withAcl OrElse SetAcl(t)
        End Function

        ''' <summary>Saves number, name, class and properties of t; the flags of the host's call are not used.</summary>
        Public Function UpdateProp(ByVal t As cTmp, Optional ByVal a As Boolean = False, Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = True, Optional ByVal d As Boolean = False) As Boolean
            ClearErr()
            Try
                Dim msg As String = ""
                If Not IsUnique(t, t.RtName, t.RtNo, msg) Then ErrNumber = -2147184795 : ErrDescription = msg : Return False
                t.UpdTime = Now : t.UpdUid = SessionContext.ConnState.loginInfo.userId
                Exec("UPDATE es_tmp SET RtNo = ?, RtName = ?, ClassId = ?, QryOnly = ?, UpdUid = ?, UpdTime = ?, TmpXml = ? WHERE RtId = ?",
                     t.RtNo, t.RtName, t.ClassId, If(t.QryOnly, 1, 0), t.UpdUid, t.UpdTime, t.ToXml(), CInt(t.RtId))
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        Public Function UpdateAcl(ByVal t As cTmp) As Boolean
            Return SetAcl(t)
        End Function

        ''' <summary>Replaces the rights of t with t.Acl.</summary>
        Public Function SetAcl(ByVal t As cTmp) As Boolean
            ClearErr()
            Try
                SaveAcl(CInt(t.RtId), t.Acl)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Replaces the designers of t with t.DesignAcl.</summary>
        Public Function SetDesigners(ByVal t As cTmp) As Boolean
            ClearErr()
            Try
                If t.RtId = "" AndAlso Not Reload(t, t.RtName, Sub(x) Return) Then Return False
                SaveDesigners(CInt(t.RtId), t.DesignAcl)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Saves the protect flag of each sheet of t.Sheets.</summary>
        Public Function UpdateSheetsProtect(ByVal t As cTmp) As Boolean
            ClearErr()
            Try
                For Each s As cTmpSheet In t.Sheets
                    Exec("UPDATE es_tmp_sheet SET IfProtect = ? WHERE RtId = ? AND SheetName = ?", If(s.IfProtect, 1, 0), CInt(t.RtId), s.Name)
                Next
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Stores the workbook file and the sheet list (cTmpSheets XML) of a template and raises its version.</summary>
        Public Function SaveFile(ByVal rtId As String, ByVal file As String, ByVal shXml As String, ByVal fileFormat As CESEnum_fileFormat) As Boolean
            ClearErr()
            Try
                Dim sh As New cTmpSheets
                sh.FromXml(shXml)
                Dim bytes As Byte() = If(String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file), Nothing, IO.File.ReadAllBytes(file))
                Exec("UPDATE es_tmp SET TmpFile = ?, FileFormat = ?, Ver = Ver + 1 WHERE RtId = ?", bytes, CInt(fileFormat), CInt(rtId))
                Exec("DELETE FROM es_tmp_sheet WHERE RtId = ?", CInt(rtId))
                For i As Integer = 0 To sh.Count - 1
                    Exec("INSERT INTO es_tmp_sheet (RtId, OrdNo, SheetName, IfProtect) VALUES (?, ?, ?, ?)", CInt(rtId), i, sh(i).Name, If(sh(i).IfProtect, 1, 0))
                Next
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>
        ''' Writes the stored workbook of a template to the work folder; filePath receives the file
        ''' ("" for a blank template), rtIdOut the id.
        ''' </summary>
        Public Function GetTmpFile(ByVal rtId As String, ByRef filePath As String, ByRef rtIdOut As String, Optional ByRef fileFormat As CESEnum_fileFormat = CESEnum_fileFormat.Xlsx, Optional ByVal overwrite As Boolean = True) As Boolean
            ClearErr()
            Try
                Using rs As IESRecordset = Query("SELECT TmpFile, FileFormat FROM es_tmp WHERE RtId = ?", CInt(rtId))
                    If rs.eof Then ErrNumber = -2147184790 : ErrDescription = "模板 " & rtId & " 不存在" : Return False
                    rtIdOut = rtId
                    fileFormat = CType(CInt(rs.fields("FileFormat", 0)), CESEnum_fileFormat)
                    Dim bytes As Byte() = TryCast(rs.fields("TmpFile"), Byte())
                    filePath = ""
                    If bytes IsNot Nothing Then
                        filePath = IO.Path.Combine(DBHelper.GetKKWkDir(SessionContext.ConnState, ""), "T" & rtId & "." & LCase(fileFormat.ToString()))
                        If overwrite OrElse Not IO.File.Exists(filePath) Then IO.File.WriteAllBytes(filePath, bytes)
                    End If
                End Using
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Copies the rights of the template named srcName onto t (saved, and put in t.Acl).</summary>
        Public Function CopyAuth(ByVal srcName As String, ByVal t As cTmp) As Boolean
            Dim src As New cTmp
            If Not GetAcl(src, srcName) Then Return False
            t.Acl = src.Acl
            Return SetAcl(t)
        End Function

        ''' <summary>Copies the rights of t onto each template of the comma list of names dstNames.</summary>
        Public Function CopyAuth(ByVal t As cTmp, ByVal dstNames As String) As Boolean
            For Each n As String In Split(dstNames, ",")
                If n.Trim = "" Then Continue For
                Dim d As New cTmp With {.RtId = ""}
                If Not Reload(d, n.Trim, Sub(x) Return) Then Return False
                d.Acl = t.Acl
                If Not SetAcl(d) Then Return False
            Next
            Return True
        End Function

        ''' <summary>Raises the version of the template whose id (or name) is key.</summary>
        Public Function IncrementVer(ByVal key As String) As Boolean
            ClearErr()
            Try
                If IsNumeric(key) Then
                    Exec("UPDATE es_tmp SET Ver = Ver + 1 WHERE RtId = ?", CInt(key))
                Else
                    Exec("UPDATE es_tmp SET Ver = Ver + 1 WHERE RtName = ?", key)
                End If
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>
        ''' Called after a template's tables change: a template with its own index description keeps
        ''' it; a template on the default index has no spec to rebuild. The separators are the
        ''' session's (not stored with the spec).
        ''' </summary>
        Public Function RefreshIndexSpec(ByVal key As String, ByVal colSep As String, ByVal rowSep As String) As Boolean
            Return GetOne(key) IsNot Nothing
        End Function
    End Class
End Namespace
