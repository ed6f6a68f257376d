Namespace CLDBCommon
    ''' <summary>A list of fill standards.</summary>
    Public Class ESFillStds
        Inherits List(Of StdBase)

        Public Function ItemById(ByVal id As Integer) As StdBase
            Return Find(Function(s) s.Id = id)
        End Function
    End Class
End Namespace
