Namespace ObtaTor
    ''' <summary>
    ''' Keys of the nodes of the table and data trees: "N" and the node kind for a root folder,
    ''' "N&lt;kind&gt;_&lt;id&gt;" for an entry under it (the part after "_" is the id).
    ''' </summary>
    Friend Class TvNodeKey
        Friend Shared Function GetKey(ByVal kind As Integer, Optional ByVal id As Object = Nothing) As String
            Return "N" & kind & If(id Is Nothing, "", "_" & CStr(id))
        End Function
    End Class
End Namespace
