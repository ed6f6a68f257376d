Namespace CLDBCommon
    ''' <summary>Saved data queries in list order; Item takes an index or a filter name.</summary>
    Public Class ESDataFilters
        Inherits List(Of CESType_DataFilter)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As CESType_DataFilter
            Get
                Return Find(Function(f) String.Equals(f.FilterName, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class
End Namespace
