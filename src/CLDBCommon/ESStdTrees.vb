Namespace CLDBCommon
    ''' <summary>Standard trees keyed "K" &amp; id, in load order.</summary>
    Public Class ESStdTrees
        Inherits Collections.ObjectModel.KeyedCollection(Of String, ESStdTree)
        Protected Overrides Function GetKeyForItem(ByVal item As ESStdTree) As String
            Return "K" & item.Id
        End Function
    End Class
End Namespace
