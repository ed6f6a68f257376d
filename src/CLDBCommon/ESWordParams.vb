Namespace CLDBCommon
    ''' <summary>The parameters of a Word template, as &lt;Params&gt;&lt;Param .../&gt;...&lt;/Params&gt;.</summary>
    Public Class ESWordParams
        Inherits List(Of ESWordParam)

        Public Function ToXml() As String
            Dim d As New XmlDocument
            Dim root As XmlElement = d.CreateElement("Params")
            d.AppendChild(root)
            For Each p As ESWordParam In Me
                Dim el As XmlElement = d.CreateElement("Param")
                TmpXml.Write(p, el)
                root.AppendChild(el)
            Next
            Return root.OuterXml
        End Function

        Public Sub FromXml(ByVal el As XmlElement)
            Clear()
            If el Is Nothing Then Exit Sub
            For Each c As XmlElement In el.SelectNodes("Param")
                Dim p As New ESWordParam
                TmpXml.Read(p, c)
                Add(p)
            Next
        End Sub
    End Class
End Namespace
