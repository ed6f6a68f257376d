Namespace CLDBCommon
    ''' <summary>Rules in run order, reached by index or by RuleId.</summary>
    Public Class cRules
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, cRuleBase)

        Protected Overrides Function GetKeyForItem(ByVal item As cRuleBase) As String
            Return item.RuleId
        End Function

        Public Function ContainsKey(ByVal ruleId As String) As Boolean
            Return Contains(ruleId)
        End Function

        ''' <summary>The first rule match accepts, or Nothing.</summary>
        Public Function Find(ByVal match As Predicate(Of cRuleBase)) As cRuleBase
            Return Items.FirstOrDefault(Function(r) match(r))
        End Function
    End Class
End Namespace
