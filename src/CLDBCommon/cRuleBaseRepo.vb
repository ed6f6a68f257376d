Namespace CLDBCommon
    ''' <summary>
    ''' Reads and stores the rules of the forms (table es_rule). Each rule keeps its whole
    ''' definition as a Rule element (RuleSpec); ToXml and FromXml carry rules from one form to
    ''' another in that form ("&lt;Rules&gt;&lt;Rule RuleName RuleType ...&gt;...&lt;/Rules&gt;").
    ''' </summary>
    Public Class cRuleBaseRepo
        Inherits ESStdRepoBase
        Private Shared ReadOnly Cols As String() = {"RuleName", "RuleType", "Op", "AppOrder", "AppVBA", "AppHide", "DTs", "JoinCond", "FilterCond"}

        ''' <summary>The rules the filter asks for, in run order (AppOrder); Nothing on error.</summary>
        Public Function GetAll(ByVal filter As CESType_FilterRule) As cRules
            ClearErr()
            Try
                Dim r As New cRules
                For Each x As cRuleBase In Read(filter)
                    r.Add(x)
                Next
                Return r
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        Protected Function Read(ByVal filter As CESType_FilterRule) As List(Of cRuleBase)
            Dim sql As String = "select * from es_rule where 1 = 1"
            Dim ps As New cESParams
            If filter IsNot Nothing AndAlso filter.rtIds <> "" Then
                Dim ids() As String = Split(filter.rtIds, ",")
                sql &= " and RtId in (" & String.Join(",", Enumerable.Repeat("?", ids.Length)) & ")"
                For i As Integer = 0 To ids.Length - 1
                    DBHelper.SetCol(ps, "r" & i, Trim(ids(i)))
                Next
            End If
            If filter IsNot Nothing AndAlso filter.SuperRuleType <> Enum_SuperRuleType.SRT_undefined Then
                sql &= If(filter.SuperRuleType = Enum_SuperRuleType.SRT_Query, " and", " and not") & " RuleType in (0, 13, 16)"
            End If
            Dim list As New List(Of cRuleBase)
            Using rs As IESRecordset = Dba.ExecQuery(sql & " order by AppOrder, RuleId", ps)
                Do While Not rs.eof
                    Dim x As cRuleBase
                    If cRuleBase.IsQueryType(CInt(rs.fields("RuleType", 0))) Then
                        x = New cRuleQry With {.Dts = CStr(rs.fields("Dts", "")), .JoinCond = CStr(rs.fields("JoinCond", "")), .FilterCond = CStr(rs.fields("FilterCond", ""))}
                    Else
                        x = New cRuleBase
                    End If
                    x.RuleId = CStr(rs.fields("RuleId"))
                    x.RtId = CStr(rs.fields("RtId", ""))
                    x.RuleName = CStr(rs.fields("RuleName", ""))
                    x.RuleType = CInt(rs.fields("RuleType", 0))
                    x.RuleDesc = CStr(rs.fields("RuleDesc", ""))
                    x.Op = CStr(rs.fields("Op", ""))
                    x.AppOrder = CInt(rs.fields("AppOrder", 0))
                    x.AppVBA = CInt(rs.fields("AppVBA", 0)) <> 0
                    x.AppHide = CInt(rs.fields("AppHide", 0)) <> 0
                    x.RuleSpec = CStr(rs.fields("RuleSpec", ""))
                    list.Add(x)
                    rs.MoveNext()
                Loop
            End Using
            For Each q As cRuleQry In list.OfType(Of cRuleQry)()
                SetDest(q)
            Next
            Return list
        End Function

        ''' <summary>
        ''' The template table the query fills (DtNameDest of its Manners; GetSqlData keeps it on the
        ''' rule): DestTabLocalName is "T" and its id, FillManner.DestTabStyle its style.
        ''' </summary>
        Private Sub SetDest(ByVal q As cRuleQry)
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(q.RuleSpec)
            Dim e As Xml.XmlElement = doc.DocumentElement
            If q.RuleType <> ClESRule.Enum_RuleType.RT_GetSqlData Then e = CType(e.SelectSingleNode("Manners"), Xml.XmlElement)
            Using rs As IESRecordset = Query("select t.RttId, t.Style from es_rtt t join es_dt d on d.DtId = t.DtId where t.RtId = ? and d.DtName = ?", CInt(Val(q.RtId)), e.GetAttribute("DtNameDest"))
                If rs.eof Then Return
                q.DestTabLocalName = "T" & CStr(rs.fields("RttId"))
                q.FillManner.DestTabStyle = CType(CInt(rs.fields("Style")), CESEnum_TabStyle)
            End Using
        End Sub

        ''' <summary>Stores rule as a new rule of its form and gives it its new RuleId.</summary>
        Protected Function Insert(ByVal rule As cRuleBase) As Boolean
            Dim q As cRuleQry = TryCast(rule, cRuleQry)
            If q IsNot Nothing AndAlso q.RuleDesc = "" Then q.MakeDescLockExp()
            Dim ps As New cESParams
            Dim vals As Object() = {rule.RuleName, CInt(rule.RuleType), rule.Op, rule.AppOrder, If(rule.AppVBA, 1, 0), If(rule.AppHide, 1, 0),
                                    If(q Is Nothing, "", q.Dts), If(q Is Nothing, "", q.JoinCond), If(q Is Nothing, "", q.FilterCond)}
            For i As Integer = 0 To Cols.Length - 1
                DBHelper.SetCol(ps, Cols(i), vals(i))
            Next
            DBHelper.SetCol(ps, "RtId", rule.RtId)
            DBHelper.SetCol(ps, "RuleDesc", rule.RuleDesc)
            DBHelper.SetCol(ps, "RuleSpec", rule.RuleSpec)
            Dba.InsertTable("es_rule", ps)
            rule.RuleId = CStr(Dba.LastInsertId)
            Return True
        End Function

        ''' <summary>The rules as a Rules element: each rule's definition with its columns as attributes.</summary>
        Public Function ToXml(ByVal rules As cRules, ByRef xml As String) As Boolean
            ClearErr()
            Try
                Dim doc As New Xml.XmlDocument
                Dim root As Xml.XmlElement = doc.CreateElement("Rules")
                doc.AppendChild(root)
                For Each r As cRuleBase In rules
                    Dim e As Xml.XmlElement
                    If r.RuleSpec <> "" Then
                        Dim d As New Xml.XmlDocument
                        d.LoadXml(r.RuleSpec)
                        e = CType(doc.ImportNode(d.DocumentElement, True), Xml.XmlElement)
                    Else
                        e = doc.CreateElement("Rule")
                    End If
                    Dim q As cRuleQry = TryCast(r, cRuleQry)
                    Dim vals As Object() = {r.RuleName, CInt(r.RuleType), r.Op, r.AppOrder, If(r.AppVBA, 1, 0), If(r.AppHide, 1, 0),
                                            If(q Is Nothing, e.GetAttribute("DTs"), q.Dts), If(q Is Nothing, e.GetAttribute("JoinCond"), q.JoinCond), If(q Is Nothing, e.GetAttribute("FilterCond"), q.FilterCond)}
                    For i As Integer = 0 To Cols.Length - 1
                        e.SetAttribute(Cols(i), CStr(vals(i)))
                    Next
                    e.SetAttribute("RuleId", r.RuleId)
                    root.AppendChild(e)
                Next
                xml = doc.OuterXml
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function

        ''' <summary>Stores each Rule element of root as a new rule of the form rtId; replace first drops the form's rules.</summary>
        Public Function FromXml(ByVal root As Xml.XmlElement, ByVal rtId As String, ByVal replace As Boolean) As Boolean
            ClearErr()
            Try
                If replace Then Dba.DeleteTable("es_rule", P("RtId", rtId))
                For Each e As Xml.XmlElement In root.SelectNodes("Rule")
                    Dim t As Integer = CInt(Val(e.GetAttribute("RuleType")))
                    Dim r As cRuleBase = If(cRuleBase.IsQueryType(t), New cRuleQry With {.Dts = e.GetAttribute("DTs"), .JoinCond = e.GetAttribute("JoinCond"), .FilterCond = e.GetAttribute("FilterCond")}, New cRuleBase)
                    r.RtId = rtId
                    r.RuleName = e.GetAttribute("RuleName")
                    r.RuleType = t
                    r.Op = e.GetAttribute("Op")
                    r.AppOrder = CInt(Val(e.GetAttribute("AppOrder")))
                    r.AppVBA = e.GetAttribute("AppVBA") = "1"
                    r.AppHide = e.GetAttribute("AppHide") = "1"
                    e.RemoveAttribute("RuleId")
                    r.RuleSpec = e.OuterXml
                    Insert(r)
                Next
                Return True
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function
    End Class
End Namespace
