Namespace CLDBCommon
    ''' <summary>One cell of a union view: what one table gives for one result field.</summary>
    Public Class UnionDefineFld
        Public [Alias] As String = ""
        Public Exp As String = ""
        Public BaseType As CESEnum_BaseType
    End Class
End Namespace
