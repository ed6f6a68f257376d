Namespace CLDBCommon
    ''' <summary>The columns of a data table. Item takes an index or a name.</summary>
    Public Class ESDBFields
        Inherits List(Of ESDBField)
        Public Name As String = ""

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ESDBField
            Get
                Return Find(Function(f) String.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function ContainsKey(ByVal name As String) As Boolean
            Return Item(name) IsNot Nothing
        End Function
    End Class
End Namespace
