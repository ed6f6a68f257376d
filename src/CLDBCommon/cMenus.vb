Namespace CLDBCommon
    ''' <summary>A menu list (templates or lists grouped by class).</summary>
    Public Class cMenus
        Inherits List(Of CESType_ESMenuItem)
    End Class
End Namespace
