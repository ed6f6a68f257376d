Namespace CLDBCommon
    ''' <summary>
    ''' Ordered list of column values. SQL with positional ? parameters binds them in this order;
    ''' InsertTable, UpdateTable and SelectTable use the names as column names.
    ''' </summary>
    Public Class cESParams
        Implements IEnumerable(Of cESParam)
        Private ReadOnly mItems As New List(Of cESParam)

        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As cESParam
            Get
                Return mItems(index)
            End Get
        End Property

        ''' <summary>Index of the named value, or -1.</summary>
        Public Function IndexOf(ByVal name As String) As Integer
            Return mItems.FindIndex(Function(p) String.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>Sets the named value in place, or adds it at the end.</summary>
        Public Sub SetValue(ByVal name As String, ByVal value As Object, ByVal type As ESDataTypes)
            Dim i As Integer = IndexOf(name)
            If i < 0 Then
                mItems.Add(New cESParam With {.Name = name, .Value = value, .DataType = type})
            Else
                mItems(i).Value = value
                mItems(i).DataType = type
            End If
        End Sub

        Public Sub Clear()
            mItems.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of cESParam) Implements IEnumerable(Of cESParam).GetEnumerator
            Return mItems.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class
End Namespace
