Namespace CLDBCommon
    ''' <summary>A class (folder) of web APIs.</summary>
    Public Class ESWebApiClassItem
        Inherits ESStdClassItem
    End Class
End Namespace
