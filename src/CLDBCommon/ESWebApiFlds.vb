Namespace CLDBCommon
    ''' <summary>The values of a web-API table.</summary>
    Public Class ESWebApiFlds
        Inherits List(Of ESWebApiFld)

        Public Function GetFldByPath(ByVal path As String) As ESWebApiFld
            Return Find(Function(f) String.Equals(f.FldPath, path, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class
End Namespace
