Namespace CLDBCommon
    ''' <summary>The designers of a template.</summary>
    Public Class cBODesignAcl
        Inherits List(Of cBODesignAci)

        Public Function ContainsKey(ByVal designerName As String) As Boolean
            Return Exists(Function(a) String.Equals(a.DesignerName, designerName, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class
End Namespace
