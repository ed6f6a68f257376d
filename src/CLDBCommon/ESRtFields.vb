Namespace CLDBCommon
    ''' <summary>
    ''' The fields of a template table, in order. Item takes an index, the key "F" &amp; id, or a
    ''' field name.
    ''' </summary>
    Public Class ESRtFields
        Inherits List(Of ESRtField)

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As ESRtField
            Get
                If key Is Nothing Then Return Nothing
                If key.Length > 1 AndAlso (key(0) = "F"c OrElse key(0) = "f"c) AndAlso IsNumeric(key.Substring(1)) Then
                    Dim f As ESRtField = ItemById(CInt(key.Substring(1)))
                    If f IsNot Nothing Then Return f
                End If
                Return Find(Function(x) String.Equals(x.Name, key, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        ''' <summary>Removes the field at the index.</summary>
        Public Overloads Sub Remove(ByVal index As Integer)
            RemoveAt(index)
        End Sub

        Public Function ItemById(ByVal id As Integer) As ESRtField
            Return Find(Function(x) x.Id = id)
        End Function

        Public Function ContainsId(ByVal id As Integer) As Boolean
            Return ItemById(id) IsNot Nothing
        End Function

        ''' <summary>Whether a field answers to the key (name or "F" &amp; id).</summary>
        Public Function ContainsKey(ByVal key As String) As Boolean
            Return Item(key) IsNot Nothing
        End Function

        ''' <summary>Whether a field has this name.</summary>
        Public Overloads Function Exists(ByVal name As String) As Boolean
            Return FindIndex(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase)) >= 0
        End Function

        Public Function FindByNameOrAlias(ByVal name As String) As ESRtField
            Return Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase) OrElse (x.Alias <> "" AndAlso String.Equals(x.Alias, name, StringComparison.OrdinalIgnoreCase)))
        End Function
    End Class
End Namespace
