Namespace CLDBCommon
    ''' <summary>Word templates: rows of es_tmp with IsWord = 1; rights and designers as for Excel templates.</summary>
    Public Class ESTmpWordRepo
        Inherits ESStdRepoBase

        Private Function Tmps() As cTmpRepo
            Dim r As New cTmpRepo
            r.Connect(SessionContext.ConnState)
            Return r
        End Function

        ''' <summary>The Word template whose id (or, when not numeric, name) is key, with rights and designers.</summary>
        Public Function GetOne(ByVal key As String, Optional ByVal keyName As ObtaTor.CESEnum_KeyName = ObtaTor.CESEnum_KeyName.esById _
                               , Optional ByVal withAcl As Boolean = True, Optional ByVal x As String = "", Optional ByVal b As Boolean = False, Optional ByVal c As Boolean = False) As ESTmpWord
            ClearErr()
            Try
                Using rs As IESRecordset = If(IsNumeric(key), Query("SELECT RtId, RtNo, RtName, ClassId, FileFormat, TmpXml FROM es_tmp WHERE IsWord = 1 AND RtId = ?", CInt(key)),
                                                              Query("SELECT RtId, RtNo, RtName, ClassId, FileFormat, TmpXml FROM es_tmp WHERE IsWord = 1 AND RtName = ?", key))
                    If rs.eof Then ErrNumber = -2147184790 : ErrDescription = "模板 " & key & " 不存在" : Return Nothing
                    Dim t As New ESTmpWord
                    Dim d As New XmlDocument With {.XmlResolver = Nothing}
                    d.LoadXml(If(CStr(rs.fields("TmpXml", "")) = "", "<Tmp/>", CStr(rs.fields("TmpXml"))))
                    t.FromXml(TryCast(d.DocumentElement.SelectSingleNode("TmpProp"), XmlElement))
                    t.Params.FromXml(TryCast(d.DocumentElement.SelectSingleNode("Params"), XmlElement))
                    t.RtId = CStr(rs.fields("RtId")) : t.RtNo = rs.fields("RtNo", "") : t.RtName = rs.fields("RtName", "")
                    t.ClassId = rs.fields("ClassId", 0) : t.FileFormat = rs.fields("FileFormat", 0)
                    Dim cls As ESTmpClass = If(t.ClassId = 0, Nothing, New ESTmpClassRepo().GetOne(t.ClassId))
                    t.ClassFullName = If(cls Is Nothing, "", cls.FullName)
                    t.Acl = Tmps().AclOf(CInt(t.RtId)) : t.DesignAcl = Tmps().DesignersOf(CInt(t.RtId))
                    Return t
                End Using
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function

        ''' <summary>noUnique/nameUnique: whether the number and the name are free (among all templates).</summary>
        Public Function isUnique(ByVal rtName As String, ByVal rtNo As String, ByRef noUnique As Boolean, ByRef nameUnique As Boolean, Optional ByVal x As String = "") As Boolean
            Return Tmps().IsUnique(rtNo, rtName, noUnique, nameUnique)
        End Function

        Private Sub SaveXml(ByVal t As ESTmpWord)
            Exec("UPDATE es_tmp SET RtNo = ?, RtName = ?, ClassId = ?, FileFormat = ?, TmpXml = ? WHERE RtId = ? AND IsWord = 1",
                 t.RtNo, t.RtName, t.ClassId, t.FileFormat, "<Tmp>" & t.ToXml() & t.Params.ToXml() & "</Tmp>", CInt(t.RtId))
        End Sub

        ''' <summary>
        ''' A new Word template from the &lt;TmpProp&gt; child of node (number, name, class and
        ''' settings; parameters come with FromXml_ParamStd); its creator becomes its designer. t receives it.
        ''' </summary>
        Public Function FromXml(ByVal node As XmlElement, ByRef t As ESTmpWord, Optional ByVal x As String = "") As Boolean
            ClearErr()
            Try
                t = New ESTmpWord
                t.FromXml(TryCast(node.SelectSingleNode("TmpProp"), XmlElement))
                Dim noFree, nameFree As Boolean
                If Not isUnique(t.RtName, t.RtNo, noFree, nameFree) OrElse Not (noFree AndAlso nameFree) Then
                    ErrNumber = -2147184795 : ErrDescription = If(nameFree, "模板编号 " & t.RtNo, "模板名称 " & t.RtName) & " 已存在" : Return False
                End If
                Dim uid As Integer = SessionContext.ConnState.loginInfo.userId
                Exec("INSERT INTO es_tmp (RtNo, RtName, ClassId, FileFormat, Ver, IsWord, CreUid, CreTime, UpdUid, UpdTime) VALUES (?, ?, ?, ?, 1, 1, ?, ?, ?, ?)",
                     t.RtNo, t.RtName, t.ClassId, t.FileFormat, uid, Now, uid, Now)
                t.RtId = CStr(Dba.LastInsertId)
                t.Params.Clear()
                SaveXml(t)
                t.DesignAcl.Clear()
                t.DesignAcl.Add(New cBODesignAci With {.DesignerId = uid, .DesignerName = SessionContext.ConnState.loginInfo.userName, .Dgn = True, .Qry = True, .Rewrite = True, .Map = True})
                Tmps().SaveDesigners(CInt(t.RtId), t.DesignAcl)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Takes the parameters (with their standards) of the &lt;Params&gt; child of node and saves them.</summary>
        Public Function FromXml_ParamStd(ByVal node As XmlElement, ByVal t As ESTmpWord) As Boolean
            ClearErr()
            Try
                t.Params.FromXml(TryCast(node.SelectSingleNode("Params"), XmlElement))
                SaveXml(t)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Takes the naming rules of the &lt;TmpProp&gt; child of node and saves them.</summary>
        Public Function FromXml_NamingRule(ByVal node As XmlElement, ByVal t As ESTmpWord) As Boolean
            ClearErr()
            Try
                Dim p As XmlElement = TryCast(node.SelectSingleNode("TmpProp"), XmlElement)
                If p IsNot Nothing Then t.CreateNamingRule = p.GetAttribute("CreateNamingRule") : t.ReCreateNamingRule = p.GetAttribute("ReCreateNamingRule")
                SaveXml(t)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Writes the stored document of rtId to the work folder as W&lt;id&gt;.&lt;ext&gt;; file receives the path ("" when none).</summary>
        Public Function GetTmpFile(ByVal rtId As String, ByRef file As String, ByVal ext As String, ByVal fileFormat As Integer, Optional ByVal overwrite As Boolean = True) As Boolean
            ClearErr()
            Try
                file = ""
                Dim bytes As Byte() = TryCast(Scalar("SELECT TmpFile FROM es_tmp WHERE RtId = ? AND IsWord = 1", CInt(rtId)), Byte())
                If bytes Is Nothing Then Return True
                file = IO.Path.Combine(DBHelper.GetKKWkDir(SessionContext.ConnState, ""), "W" & rtId & "." & ext.TrimStart("."c))
                If overwrite OrElse Not IO.File.Exists(file) Then IO.File.WriteAllBytes(file, bytes)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Stores file as the document of rtId.</summary>
        Public Function SaveFile(ByVal rtId As String, ByVal file As String, ByVal fileFormat As Integer) As Boolean
            ClearErr()
            Try
                Dim bytes As Byte() = If(String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file), Nothing, IO.File.ReadAllBytes(file))
                Exec("UPDATE es_tmp SET TmpFile = ?, FileFormat = ?, Ver = Ver + 1 WHERE RtId = ? AND IsWord = 1", bytes, fileFormat, CInt(rtId))
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Copies the pictures with the comma-listed keys into dir; gives per key its file.</summary>
        Public Function GetPicsToLocal(ByVal keys As String, ByVal dir As String) As Dictionary(Of String, String)
            Dim p As New ESCasePic
            p.Connect(SessionContext.ConnState)
            Dim res As New Dictionary(Of String, String)
            For Each kv As KeyValuePair(Of String, Tuple(Of String, String)) In p.GetThumbAndOriToLocal(keys, dir, True)
                res(kv.Key) = If(kv.Value.Item2 <> "", kv.Value.Item2, kv.Value.Item1)
            Next
            Return res
        End Function

        ''' <summary>Fills t.RtId (found by rtName when given) and t.DesignAcl.</summary>
        Public Function GetDesigners(ByVal t As ESTmpWord, Optional ByVal rtName As String = "") As Boolean
            ClearErr()
            Try
                If rtName <> "" Then t.RtId = CStr(Scalar("SELECT RtId FROM es_tmp WHERE IsWord = 1 AND RtName = ?", rtName))
                t.DesignAcl = Tmps().DesignersOf(CInt(Val(t.RtId)))
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        Public Function SetDesigners(ByVal t As ESTmpWord) As Boolean
            ClearErr()
            Try
                Tmps().SaveDesigners(CInt(Val(t.RtId)), t.DesignAcl)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        Public Function SetAcl(ByVal t As ESTmpWord) As Boolean
            ClearErr()
            Try
                Tmps().SaveAcl(CInt(Val(t.RtId)), t.Acl)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function
    End Class
End Namespace
