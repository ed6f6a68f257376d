Namespace CLDBCommon
    ''' <summary>Routes of a workflow.</summary>
    Public Class cWfLinks
        Inherits List(Of cWfLink)
    End Class
End Namespace
