Namespace CLDBCommon
    ''' <summary>
    ''' The sheets of a template, in book order. XML: &lt;sheets&gt;&lt;sheet name=".." protect="0|1"/&gt;...&lt;/sheets&gt;
    ''' (the host's sheet list; any element with a name attribute is one sheet).
    ''' </summary>
    Public Class cTmpSheets
        Inherits List(Of cTmpSheet)

        Public Sub FromXml(ByVal xml As String)
            Clear()
            If String.IsNullOrEmpty(xml) Then Exit Sub
            Dim d As New XmlDocument With {.XmlResolver = Nothing}
            d.LoadXml(xml)
            For Each el As XmlElement In d.DocumentElement.SelectNodes("//*[@name]")
                Dim p As String = el.GetAttribute("protect")
                Add(New cTmpSheet With {.Name = el.GetAttribute("name"), .IfProtect = (p = "1" OrElse String.Equals(p, "True", StringComparison.OrdinalIgnoreCase))})
            Next
        End Sub

        ''' <summary>The sheets as XML, with the protect flags when withProtect.</summary>
        Public Function ToXml(Optional ByVal withProtect As Boolean = True) As String
            Dim d As New XmlDocument
            Dim root As XmlElement = d.CreateElement("sheets")
            For Each s As cTmpSheet In Me
                Dim el As XmlElement = d.CreateElement("sheet")
                el.SetAttribute("name", s.Name)
                If withProtect Then el.SetAttribute("protect", If(s.IfProtect, "1", "0"))
                root.AppendChild(el)
            Next
            Return root.OuterXml
        End Function
    End Class
End Namespace
