Namespace CLDBCommon
    ''' <summary>The fill standards of a template field, in order.</summary>
    Public Class ESRtFldStds
        Inherits List(Of ESRtFldStd)
    End Class
End Namespace
