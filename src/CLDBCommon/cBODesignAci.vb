Namespace CLDBCommon
    ''' <summary>One designer of a template and the design rights held (Dgn = all three).</summary>
    Public Class cBODesignAci
        Public DesignerId As Integer
        Public DesignerName As String = ""
        Public Dgn, Qry, Rewrite, Map As Boolean
    End Class
End Namespace
