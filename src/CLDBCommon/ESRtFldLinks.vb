Namespace CLDBCommon
    ''' <summary>The hyperlinks of a field, with the link kind they share.</summary>
    Public Class ESRtFldLinks
        Inherits List(Of ESRtFldLink)
        Public LinkType As Enum_LinkType
    End Class
End Namespace
