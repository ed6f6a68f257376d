Namespace CLDBCommon
    ''' <summary>A list of standard-definition classes, parents before children.</summary>
    Public Class ESStdClass
        Inherits List(Of ESStdClassItem)
    End Class
End Namespace
