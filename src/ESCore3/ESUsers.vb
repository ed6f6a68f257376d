Namespace ESCore3
    ''' <summary>A list of users.</summary>
    Public Class ESUsers
        Inherits List(Of ESUser)

        ''' <summary>The user with this id, or Nothing.</summary>
        Public Function ItemById(ByVal id As Integer) As ESUser
            Return Find(Function(u) u.Id = id)
        End Function

        ''' <summary>The user of this name, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ESUser
            Get
                Return Find(Function(u) String.Equals(u.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class
End Namespace
