Namespace CLDBCommon
    ''' <summary>
    ''' Runs query rules: rules are queued (AppendRuleObj) and taken back in turn (Pop); getInputVar
    ''' names the inputs a rule asks for, InputVar carries their values ("name" SpiltChar2 "value",
    ''' items joined by SpiltChar1) and ApplySimple runs the rule against the database.
    ''' </summary>
    Public Class cRuleAgent
        Inherits ESStdRepoBase
        Private ReadOnly mQueue As New Queue(Of cRuleQry)
        Public InputVar As String = ""
        Public InputVarSpiltChar1 As String = ","
        Public InputVarSpiltChar2 As String = ":"

        Public Sub AppendRuleObj(ByVal rule As cRuleQry, Optional ByVal append As Boolean = True)
            mQueue.Enqueue(rule)
        End Sub

        ''' <summary>Takes the next queued rule; Nothing when none is left.</summary>
        Public Sub Pop(ByRef rule As cRuleQry)
            rule = If(mQueue.Count > 0, mQueue.Dequeue(), Nothing)
        End Sub

        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return mQueue.Count = 0
            End Get
        End Property

        Public Sub Reset()
            mQueue.Clear()
            InputVar = ""
            ClearErr()
        End Sub

        Private Shared Function Spec(ByVal ruleSpec As String) As Xml.XmlElement
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(ruleSpec)
            Return doc.DocumentElement
        End Function

        ''' <summary>The inputs the rule's condition and fields ask for: "name:type,..." (type as CESEnum_BaseType).</summary>
        Public Function getInputVar(ByVal ruleSpec As String, ByVal extra As Object) As String
            ClearErr()
            Dim r As String = ""
            Try
                Dim e As Xml.XmlElement = Spec(ruleSpec)
                Dim m As Text.RegularExpressions.MatchCollection = Text.RegularExpressions.Regex.Matches(e.GetAttribute("FilterCond") & " " & String.Join(" ", e.SelectNodes("Manners/*").Cast(Of Xml.XmlElement)().Select(Function(x) x.GetAttribute("expr"))), "输入\.[^\s\(\),\+\-\*/=<>&\[]+(\[[SND]\])?")
                For Each x As Text.RegularExpressions.Match In m
                    Dim name As String = x.Value.Split("["c)(0)
                    Dim t As String = If(x.Groups(1).Value = "[N]", "2", If(x.Groups(1).Value = "[D]", "3", "1"))
                    If Not ("," & r & ",").Contains("," & name & ":") Then r = If(r = "", "", r & ",") & name & ":" & t
                Next
            Catch ex As Exception
                SetErr(ex)
            End Try
            Return r
        End Function

        ''' <summary>
        ''' Runs the query rule: its fields (the expr of each Manners child, named F and the id of the
        ''' field FldName of its table DtNameDest in the form rtId; all when none) from its tables (DTs),
        ''' joined as its join XML says, where its condition holds, with the values of InputVar.
        ''' Nothing on error.
        ''' </summary>
        Public Function ApplySimple(ByVal ruleSpec As String, ByVal a As Integer, ByVal b As Integer, ByVal c As String, ByVal d As String, ByVal rtId As String,
                                    ByVal f As String, ByVal g As Object, ByVal h As Boolean) As IESRecordset
            ClearErr()
            Try
                Dim e As Xml.XmlElement = Spec(ruleSpec)
                Dim w As New ClESRule.cExpressionWrapper
                w.Conn(SessionContext.ConnState)
                w.setDts(e.GetAttribute("DTs"))
                Dim inputs As New Dictionary(Of String, String)
                For Each it As String In Split(InputVar, InputVarSpiltChar1)
                    Dim k As Integer = it.IndexOf(InputVarSpiltChar2)
                    If k > 0 Then inputs(it.Substring(0, k)) = it.Substring(k + InputVarSpiltChar2.Length)
                Next
                Dim ps As New cESParams
                Dim flds As New List(Of String)
                Dim ids As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Using rs As IESRecordset = Query("select FldName, RtfId from es_v_rtfs where RtId = ? and DtName = ?", CInt(Val(rtId)), If(e.SelectSingleNode("Manners/@DtNameDest")?.Value, ""))
                    Do While Not rs.eof
                        ids(CStr(rs.fields(0))) = "F" & CStr(rs.fields(1))
                        rs.MoveNext()
                    Loop
                End Using
                For Each fe As Xml.XmlElement In e.SelectNodes("Manners/*")
                    Dim n As String = fe.GetAttribute("FldName")
                    flds.Add(Checked(w, fe.GetAttribute("expr"), 0, ps, inputs) & " as `" & If(ids.ContainsKey(n), ids(n), n).Replace("`", "") & "`")
                Next
                Dim tabs As New List(Of String)
                For Each t As String In Split(e.GetAttribute("DTs"), ",")
                    tabs.Add("`" & w.RealName(Trim(t)) & "` as `" & Trim(t) & "`")
                Next
                Dim where As New List(Of String)
                If e.GetAttribute("JoinCond") <> "" Then where.Add(cRuleQry.JoinText(e.GetAttribute("JoinCond")))
                If e.GetAttribute("FilterCond") <> "" Then where.Add("(" & e.GetAttribute("FilterCond") & ")")
                Dim sql As String = "select " & If(flds.Count = 0, "*", String.Join(", ", flds)) & " from " & String.Join(", ", tabs)
                If where.Count > 0 Then sql &= " where " & Checked(w, String.Join(" and ", where), 9, ps, inputs)
                Return Dba.ExecQuery(sql, ps)
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>The SQL of exp, verified to be of type typeReq; its values go to ps.</summary>
        Private Shared Function Checked(ByVal w As ClESRule.cExpressionWrapper, ByVal exp As String, ByVal typeReq As Integer, ByVal ps As cESParams, ByVal inputs As Dictionary(Of String, String)) As String
            Dim msg As String = "", isFld As Boolean, t As Integer
            If Not w.Verify(typeReq, exp, msg, isFld, t) Then Throw New ApplicationException(msg)
            Return w.ToSql(exp, ps, inputs)
        End Function
    End Class
End Namespace
