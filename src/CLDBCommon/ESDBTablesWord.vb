Namespace CLDBCommon
    ''' <summary>The database tables behind a Word template; their standards as &lt;Stds&gt;&lt;Std TableName FldName StdId StdType StdName ListFill/&gt;&lt;/Stds&gt;.</summary>
    Public Class ESDBTablesWord
        Inherits List(Of ESDBTableWord)

        Public Function ToXml_Std() As String
            Dim d As New XmlDocument
            Dim root As XmlElement = d.CreateElement("Stds")
            d.AppendChild(root)
            For Each t As ESDBTableWord In Me
                For Each f As ESDBFieldWord In t.Fields
                    If f.StdId = 0 Then Continue For
                    Dim el As XmlElement = d.CreateElement("Std")
                    el.SetAttribute("TableName", t.Name) : el.SetAttribute("FldName", f.Name)
                    el.SetAttribute("StdId", f.StdId) : el.SetAttribute("StdType", CInt(f.StdType))
                    el.SetAttribute("StdName", f.StdName) : el.SetAttribute("ListFill", f.ListFill)
                    root.AppendChild(el)
                Next
            Next
            Return root.OuterXml
        End Function
    End Class
End Namespace
