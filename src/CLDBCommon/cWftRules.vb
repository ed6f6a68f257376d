Namespace CLDBCommon
    ''' <summary>Rules a task runs, or the rules of a template.</summary>
    Public Class cWftRules
        Inherits List(Of CESType_wftRule)
    End Class
End Namespace
