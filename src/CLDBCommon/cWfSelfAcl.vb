Namespace CLDBCommon
    ''' <summary>A workflow's own access list.</summary>
    Public Class cWfSelfAcl
        Inherits List(Of CESType_WFSelfAci)
    End Class
End Namespace
