Namespace CLDBCommon
    ''' <summary>The view classes, parents before their children.</summary>
    Public Class ESViewClass
        Inherits List(Of ESViewClassItem)
    End Class
End Namespace
