Namespace CLDBCommon
    ''' <summary>A list of data tables. Item takes an index or a name.</summary>
    Public Class ESDBTables
        Inherits List(Of ESDBTable)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ESDBTable
            Get
                Return Find(Function(t) String.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function ContainsKey(ByVal name As String) As Boolean
            Return Item(name) IsNot Nothing
        End Function

        Public Function FindId(ByVal id As Integer) As ESDBTable
            Return Find(Function(t) t.Id = id)
        End Function
    End Class
End Namespace
