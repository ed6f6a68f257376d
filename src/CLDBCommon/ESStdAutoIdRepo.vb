Namespace CLDBCommon
    ''' <summary>
    ''' Reads and saves auto-ids and keeps their numbering: the largest number used for each prefix
    ''' (es_std_autoid_max, with the day, month or year it belongs to when the sequence restarts)
    ''' and the numbers given back for use again (es_std_autoid_free).
    ''' </summary>
    Public Class ESStdAutoIdRepo
        Inherits ESStdRepoBase

        Public Function GetOne(ByVal name As String) As ESStdAutoId
            Return LoadDef(Of ESStdAutoId)(CESEnum_StdType.EsAutoStdId, name)
        End Function

        Public Function GetOne(ByVal id As Integer) As ESStdAutoId
            Return LoadDef(Of ESStdAutoId)(CESEnum_StdType.EsAutoStdId, "", id)
        End Function

        Public Function Add(ByVal obj As ESStdAutoId) As Boolean
            obj.Sample = GetSample(obj)
            Return SaveDef(obj, CESEnum_StdType.EsAutoStdId, True)
        End Function

        Public Function Update(ByVal obj As ESStdAutoId) As Boolean
            obj.Sample = GetSample(obj)
            Return SaveDef(obj, CESEnum_StdType.EsAutoStdId, False)
        End Function

        Public Function CheckUnique(ByVal obj As ESStdAutoId, ByRef info As String) As Boolean
            Return IsUnique(obj, CESEnum_StdType.EsAutoStdId, info)
        End Function

        ''' <summary>The text before and after the sequence part, as the parts give them now.</summary>
        Friend Sub MakeAffixes(ByVal obj As ESStdAutoId, ByRef prefix As String, ByRef postfix As String, ByRef numLen As Integer)
            Dim sb As New Text.StringBuilder, pre As String = Nothing
            For Each p As CESType_IdPart In obj.Parts
                Select Case p.PartType
                    Case CESEnum_IdPartType.FixText : sb.Append(p.FixText)
                    Case CESEnum_IdPartType.SysVar : sb.Append(SysVarText(p.SysVar))
                    Case CESEnum_IdPartType.YmdStyle : sb.Append(YmdText(p.YmdStyle, Now))
                    Case CESEnum_IdPartType.NumLen : pre = sb.ToString : sb.Clear() : numLen = p.NumLen
                End Select
            Next
            If pre Is Nothing Then prefix = sb.ToString : postfix = "" Else prefix = pre : postfix = sb.ToString
        End Sub

        Friend Shared Function YmdText(ByVal style As Integer, ByVal d As Date) As String
            Dim f() As String = {"", "yyMM", "yyyyMM", "yyMMdd", "yyyyMMdd", "yy", "yyyy", "MMdd"}
            Return If(style > 0 AndAlso style < f.Length, d.ToString(f(style)), "")
        End Function

        Private Function SysVarText(ByVal v As Integer) As String
            Dim li = SessionContext.ConnState.loginInfo
            Select Case CType(v, CESEnum_IdSysVar)
                Case CESEnum_IdSysVar.UserName : Return li.userName
                Case CESEnum_IdSysVar.UserAccount : Return CStr(If(Scalar("select LoginName from es_user where UserId = ?", li.userId), ""))
                Case CESEnum_IdSysVar.DeptNo, CESEnum_IdSysVar.DeptName
                    Dim o As Object = Scalar("select " & If(v = CESEnum_IdSysVar.DeptNo, "d.DeptNo", "d.DeptName") & " from es_user u join es_dept d on d.DeptId = u.DeptId where u.UserId = ?", li.userId)
                    Return If(o Is Nothing OrElse IsDBNull(o), "", CStr(o))
                Case CESEnum_IdSysVar.OrgName
                    Dim o As Object = Scalar("select o.DeptName from es_user u join es_dept d on d.DeptId = u.DeptId join es_dept o on o.IsOrg = 1 and (d.Path like concat(o.Path, '%') or o.DeptId = d.DeptId) where u.UserId = ? order by length(o.Path) desc limit 1", li.userId)
                    Return If(o Is Nothing OrElse IsDBNull(o), "", CStr(o))
            End Select
            Return ""
        End Function

        ''' <summary>The day, month or year a restarting sequence belongs to ("" when it never restarts).</summary>
        Private Shared Function Period(ByVal obj As ESStdAutoId) As String
            Select Case obj.Reuse
                Case CESEnum_IdReuse.Daily : Return Now.ToString("yyyyMMdd")
                Case CESEnum_IdReuse.Monthly : Return Now.ToString("yyyyMM")
                Case CESEnum_IdReuse.Yearly : Return Now.ToString("yyyy")
            End Select
            Return ""
        End Function

        ''' <summary>The largest number used for prefix in the current period (0 when none or when the period has turned).</summary>
        Private Function MaxNum(ByVal obj As ESStdAutoId, ByVal prefix As String) As Long
            Dim o As Object = Scalar("select max_num from es_std_autoid_max where std_id = ? and prefix = ? and period = ?", obj.Id, prefix, Period(obj))
            Return If(o Is Nothing OrElse IsDBNull(o), 0L, CLng(o))
        End Function

        ''' <summary>The id the auto-id gives next: a freed id first when any may be used again, else prefix, max + 1 and postfix.</summary>
        Public Function GetSample(ByVal obj As ESStdAutoId) As String
            ClearErr()
            Try
                Dim prefix As String = "", postfix As String = "", numLen As Integer
                MakeAffixes(obj, prefix, postfix, numLen)
                If obj.Reuse = CESEnum_IdReuse.AnyOne AndAlso obj.Id > 0 Then
                    Dim free As Object = Scalar("select min(id_value) from es_std_autoid_free where std_id = ?", obj.Id)
                    If free IsNot Nothing AndAlso Not IsDBNull(free) Then Return CStr(free)
                End If
                Dim n As Long = If(obj.Id > 0, MaxNum(obj, prefix), 0) + 1
                Return prefix & n.ToString(New String("0"c, Math.Max(numLen, 1))) & postfix
            Catch ex As Exception
                SetErr(ex) : Return ""
            End Try
        End Function

        ''' <summary>The freed ids that may be used again, as a comma list.</summary>
        Public Function GetFreeIds(ByVal obj As ESStdAutoId) As String
            ClearErr()
            Try
                Dim ids As New List(Of String)
                Using rs As IESRecordset = Query("select id_value from es_std_autoid_free where std_id = ? order by id_value", obj.Id)
                    Do Until rs.eof
                        ids.Add(CStr(rs.fields(0))) : rs.MoveNext()
                    Loop
                End Using
                Return String.Join(",", ids)
            Catch ex As Exception
                SetErr(ex) : Return ""
            End Try
        End Function

        ''' <summary>Removes the listed freed ids of auto-id stdId.</summary>
        Public Function DelFreeId(ByVal ids As String, ByVal stdId As Integer, ByVal sep As Char) As Boolean
            ClearErr()
            Try
                For Each s As String In ids.Split(sep)
                    If s <> "" Then Exec("delete from es_std_autoid_free where std_id = ? and id_value = ?", stdId, s)
                Next
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>The current series as &lt;root&gt;&lt;item prefix="" maxNum=""/&gt;...&lt;/root&gt;; "" on failure.</summary>
        Public Function GetMaxNumbers(ByVal obj As ESStdAutoId) As String
            ClearErr()
            Try
                Dim prefix As String = "", postfix As String = "", numLen As Integer
                MakeAffixes(obj, prefix, postfix, numLen)
                Dim doc As New Xml.XmlDocument
                Dim root As Xml.XmlElement = doc.AppendChild(doc.CreateElement("root"))
                Using rs As IESRecordset = Query("select prefix, max_num from es_std_autoid_max where std_id = ? and period = ? order by prefix", obj.Id, Period(obj))
                    Do Until rs.eof
                        Dim e As Xml.XmlElement = root.AppendChild(doc.CreateElement("item"))
                        e.SetAttribute("prefix", CStr(rs.fields("prefix")))
                        e.SetAttribute("maxNum", CLng(rs.fields("max_num")).ToString(New String("0"c, Math.Max(numLen, 1))))
                        rs.MoveNext()
                    Loop
                End Using
                Return doc.OuterXml
            Catch ex As Exception
                SetErr(ex) : Return ""
            End Try
        End Function

        ''' <summary>Makes the next number of the prefix startNo.</summary>
        Public Function ResetStartNo(ByVal obj As ESStdAutoId, ByVal prefix As String, ByVal startNo As Integer) As Boolean
            Return SetMax(obj, prefix, startNo - 1)
        End Function

        Private Function SetMax(ByVal obj As ESStdAutoId, ByVal prefix As String, ByVal maxNum As Long) As Boolean
            ClearErr()
            Try
                Exec("delete from es_std_autoid_max where std_id = ? and prefix = ? and period = ?", obj.Id, prefix, Period(obj))
                Exec("insert into es_std_autoid_max (std_id, prefix, period, max_num) values (?, ?, ?, ?)", obj.Id, prefix, Period(obj), maxNum)
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function

        ''' <summary>Stores the series found in the filled values (IdRecs) as the largest numbers used.</summary>
        Public Function InitMax(ByVal obj As ESStdAutoId) As Boolean
            If obj.IdRecs Is Nothing Then Return True
            For Each r As CESType_IdRec In obj.IdRecs
                If Not SetMax(obj, r.Prefix, CLng(Val(r.MaxNumTxt))) Then Return False
            Next
            Return True
        End Function

        ''' <summary>True when auto-id stdId has given numbers already.</summary>
        Public Function CheckBeenUsed(ByVal stdId As Integer) As Boolean
            ClearErr()
            Return CInt(Scalar("select count(*) from es_std_autoid_max where std_id = ?", stdId)) > 0
        End Function

        ''' <summary>
        ''' Finds in the saved values of template field fldId (of template rtId) the series that fit
        ''' the auto-id (its prefix and postfix around NumLen digits) and puts them in obj.IdRecs.
        ''' </summary>
        Public Function GetMaxNumFromFldValue(ByVal obj As ESStdAutoId, ByVal fldId As Integer, ByVal rtId As Integer) As Boolean
            ClearErr()
            Try
                Dim prefix As String = "", postfix As String = "", numLen As Integer
                MakeAffixes(obj, prefix, postfix, numLen)
                obj.IdRecs = New List(Of CESType_IdRec)
                Dim tb As Object = Scalar("select d.RealName from es_rtf f join es_rtt t on t.RttId = f.RttId join es_dt d on d.DtId = t.DtId where f.RtfId = ? and f.RtId = ?", fldId, rtId)
                Dim col As Object = Scalar("select c.RealName from es_rtf f join es_dtf c on c.DtfId = f.DtfId where f.RtfId = ?", fldId)
                If tb Is Nothing OrElse col Is Nothing OrElse IsDBNull(tb) OrElse IsDBNull(col) Then Return True
                Dim best As New Dictionary(Of String, Long)
                Dim re As New Text.RegularExpressions.Regex("^(.*?)(\d{" & numLen & "})(" & Text.RegularExpressions.Regex.Escape(postfix) & ")$")
                Using rs As IESRecordset = Dba.ExecQuery("select distinct " & Q(CStr(col)) & " from " & Q(CStr(tb)) & " where " & Q(CStr(col)) & " is not null", New cESParams)
                    Do Until rs.eof
                        Dim m = re.Match(CStr(rs.fields(0, "")))
                        If m.Success Then
                            Dim n As Long = CLng(m.Groups(2).Value), p As String = m.Groups(1).Value
                            If Not best.ContainsKey(p) OrElse best(p) < n Then best(p) = n
                        End If
                        rs.MoveNext()
                    Loop
                End Using
                Dim fmt As New String("0"c, Math.Max(numLen, 1))
                For Each kv In best
                    obj.IdRecs.Add(New CESType_IdRec With {.Prefix = kv.Key, .Postfix = postfix, .MaxNumTxt = kv.Value.ToString(fmt), .NextNumTxt = (kv.Value + 1).ToString(fmt)})
                Next
                Return True
            Catch ex As Exception
                SetErr(ex) : Return False
            End Try
        End Function
    End Class
End Namespace
