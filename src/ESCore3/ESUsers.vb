Namespace ESCore3
    ''' <summary>A list of users.</summary>
    Public Class ESUsers
        Inherits List(Of ESUser)

        ''' <summary>The user with this id, or Nothing.</summary>
        Public Function ItemById(ByVal id As Integer) As ESUser
            Return Find(Function(u) u.Id = id)
        End Function
    End Class
End Namespace
