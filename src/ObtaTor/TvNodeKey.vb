Namespace ObtaTor
    ''' <summary>
    ''' Keys of the nodes of the table and data trees: "N" and the node kind for a root folder,
    ''' "N&lt;kind&gt;_&lt;id&gt;" for an entry under it (the part after "_" is the id).
    ''' </summary>
    Friend Class TvNodeKey
        Friend Shared Function GetKey(ByVal kind As Integer, Optional ByVal id As Object = Nothing) As String
            Return "N" & kind & If(id Is Nothing, "", "_" & CStr(id))
        End Function

        ''' <summary>The kind and the id part (after the first "_", "" for a root) of a key made by GetKey.</summary>
        Friend Shared Sub ParseNodeKey(ByVal key As String, ByRef kind As CESEnum_DataTvType, ByRef id As String)
            Dim p As Integer = key.IndexOf("_"c)
            kind = CType(CInt(Val(If(p < 0, key, key.Substring(0, p)).Substring(1))), CESEnum_DataTvType)
            id = If(p < 0, "", key.Substring(p + 1))
        End Sub
    End Class
End Namespace
