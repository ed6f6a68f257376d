Namespace CLDBCommon
    ''' <summary>Templates keyed by RtId, read by key or by position.</summary>
    Public Class TemplateList
        Inherits ObjectModel.KeyedCollection(Of String, cTmp)

        Protected Overrides Function GetKeyForItem(ByVal item As cTmp) As String
            Return item.RtId
        End Function

        ''' <summary>The template rtId, or Nothing when the list has none.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal rtId As String) As cTmp
            Get
                If rtId Is Nothing OrElse Not Contains(rtId) Then Return Nothing
                Return MyBase.Item(rtId)
            End Get
        End Property

        Public Function ContainsKey(ByVal rtId As String) As Boolean
            Return Contains(rtId)
        End Function
    End Class
End Namespace
