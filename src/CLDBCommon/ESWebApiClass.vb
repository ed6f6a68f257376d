Namespace CLDBCommon
    ''' <summary>A list of web-API classes, parents before children.</summary>
    Public Class ESWebApiClass
        Inherits List(Of ESWebApiClassItem)
    End Class
End Namespace
