Namespace CLDBCommon
    ''' <summary>One table of a union view: its filter and, in result-field order, its cells.</summary>
    Public Class UnionDefineTab
        Public Name As String = ""
        Public Filter As String = ""
        Public Flds As New List(Of UnionDefineFld)
    End Class
End Namespace
