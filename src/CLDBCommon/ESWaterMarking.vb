Namespace CLDBCommon
    ''' <summary>
    ''' The watermark setting of a template or page: a WaterMarking kept as the XML element
    ''' &lt;WaterMarking .../&gt; (picture as base64 PNG).
    ''' </summary>
    Public Class ESWaterMarking
        Public WaterMarking As New WaterMarking

        ''' <summary>The element as XML text; withImage False leaves the picture out.</summary>
        Public Function ToXml(Optional ByVal withImage As Boolean = True) As String
            Dim d As New XmlDocument
            Dim el As XmlElement = d.CreateElement("WaterMarking")
            With WaterMarking
                el.SetAttribute("type", .Type) : el.SetAttribute("word", .Word) : el.SetAttribute("fontName", .FontName)
                el.SetAttribute("fontSize", .FontSize) : el.SetAttribute("fontColor", .FontColor.ToArgb()) : el.SetAttribute("angle", .Angle)
                el.SetAttribute("opacity", .Opacity) : el.SetAttribute("position", .Position) : el.SetAttribute("imageFormat", .ImageFormat)
                el.SetAttribute("imgWidth", .ImgWidth) : el.SetAttribute("imgHeight", .ImgHeight)
                If withImage AndAlso .Image IsNot Nothing Then
                    Using ms As New IO.MemoryStream
                        .Image.Save(ms, Imaging.ImageFormat.Png)
                        el.SetAttribute("image", Convert.ToBase64String(ms.ToArray()))
                    End Using
                End If
            End With
            Return el.OuterXml
        End Function

        Public Sub FromXml(ByVal xml As String)
            If String.IsNullOrEmpty(xml) Then Exit Sub
            Dim d As New XmlDocument With {.XmlResolver = Nothing}
            d.LoadXml(xml)
            FromXml(d.DocumentElement)
        End Sub

        ''' <summary>Reads the element written by ToXml; the flag of the host's call is not used.</summary>
        Public Sub FromXml(ByVal el As XmlElement, Optional ByVal withImage As Boolean = True)
            If el Is Nothing Then Exit Sub
            With WaterMarking
                .Type = Val(el.GetAttribute("type")) : .Word = el.GetAttribute("word") : .FontName = el.GetAttribute("fontName")
                .FontSize = Val(el.GetAttribute("fontSize")) : .Angle = Val(el.GetAttribute("angle"))
                If el.HasAttribute("fontColor") Then .FontColor = Color.FromArgb(CInt(Val(el.GetAttribute("fontColor"))))
                .Opacity = Val(el.GetAttribute("opacity")) : .Position = Val(el.GetAttribute("position"))
                If el.HasAttribute("imageFormat") Then .ImageFormat = el.GetAttribute("imageFormat")
                .ImgWidth = Val(el.GetAttribute("imgWidth")) : .ImgHeight = Val(el.GetAttribute("imgHeight"))
                If el.GetAttribute("image") <> "" Then .Image = Image.FromStream(New IO.MemoryStream(Convert.FromBase64String(el.GetAttribute("image"))))
            End With
        End Sub
    End Class
End Namespace
