Namespace CLDBCommon
    ''' <summary>The query rules of the forms: read, checked for a unique name and added.</summary>
    Public Class cRuleQryRepo
        Inherits cRuleBaseRepo

        ''' <summary>The query rules of the forms the filter names, in run order; Nothing on error.</summary>
        Public Shadows Function GetAll(ByVal filter As CESType_FilterRule) As cRuleQrys
            ClearErr()
            Try
                Dim r As New cRuleQrys
                For Each x As cRuleBase In Read(filter)
                    If TypeOf x Is cRuleQry Then r.Add(CType(x, cRuleQry))
                Next
                Return r
            Catch ex As Exception
                SetErr(ex)
                Return Nothing
            End Try
        End Function

        ''' <summary>False, with msg, when another rule of the same form has the name.</summary>
        Public Function CheckUnique(ByVal rule As cRuleBase, ByRef msg As String) As Boolean
            ClearErr()
            msg = ""
            Try
                Dim n As Object = Scalar("select count(*) from es_rule where RtId = ? and RuleName = ? and RuleId <> ?", rule.RtId, rule.RuleName, CLng(Val(rule.RuleId)))
                If CLng(n) = 0 Then Return True
                msg = "公式名称 " & rule.RuleName & " 已经存在。"
            Catch ex As Exception
                SetErr(ex)
                msg = ex.Message
            End Try
            Return False
        End Function

        ''' <summary>Stores rule as a new rule; RuleId then holds its id.</summary>
        Public Function Add(ByVal rule As cRuleBase, Optional ByVal trans As Object = Nothing, Optional ByVal a As String = "", Optional ByVal b As String = "") As Boolean
            ClearErr()
            Try
                Return Insert(rule)
            Catch ex As Exception
                SetErr(ex)
                Return False
            End Try
        End Function
    End Class
End Namespace
