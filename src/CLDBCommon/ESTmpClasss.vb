Namespace CLDBCommon
    ''' <summary>Template classes, parents before their children.</summary>
    Public Class ESTmpClasss
        Inherits List(Of ESTmpClass)
    End Class
End Namespace
