Imports System.Reflection

Namespace CLDBCommon
    ''' <summary>
    ''' Writes the public fields of the template classes as XML attributes (nested objects of this
    ''' library as child elements) and reads them back; the XML columns of the template tables.
    ''' </summary>
    Friend Module TmpXml

        Private Function Simple(ByVal t As Type) As Boolean
            Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Date) OrElse t Is GetType(Decimal)
        End Function

        Private Function Nested(ByVal t As Type) As Boolean
            Return t.IsClass AndAlso t.Namespace = GetType(TmpXml).Namespace AndAlso Not GetType(IEnumerable).IsAssignableFrom(t)
        End Function

        ''' <summary>Sets the fields of obj on el: simple values as attributes, nested objects as child elements.</summary>
        Public Sub Write(ByVal obj As Object, ByVal el As XmlElement)
            For Each f As FieldInfo In obj.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
                Dim v As Object = f.GetValue(obj)
                If v Is Nothing Then Continue For
                If Simple(f.FieldType) Then
                    If f.FieldType Is GetType(Date) Then
                        el.SetAttribute(f.Name, CDate(v).ToString("yyyy-MM-dd HH:mm:ss"))
                    ElseIf f.FieldType.IsEnum Then
                        el.SetAttribute(f.Name, CStr(Convert.ToInt32(v)))
                    Else
                        el.SetAttribute(f.Name, Convert.ToString(v, Globalization.CultureInfo.InvariantCulture))
                    End If
                ElseIf Nested(f.FieldType) Then
                    Dim c As XmlElement = el.OwnerDocument.CreateElement(f.Name)
                    Write(v, c)
                    el.AppendChild(c)
                End If
            Next
        End Sub

        ''' <summary>Reads back what Write set; members missing from el keep their values.</summary>
        Public Sub Read(ByVal obj As Object, ByVal el As XmlElement)
            If el Is Nothing Then Exit Sub
            For Each f As FieldInfo In obj.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
                If Simple(f.FieldType) Then
                    If Not el.HasAttribute(f.Name) Then Continue For
                    Dim s As String = el.GetAttribute(f.Name)
                    Try
                        If f.FieldType.IsEnum Then
                            f.SetValue(obj, [Enum].ToObject(f.FieldType, CInt(Val(s))))
                        ElseIf f.FieldType Is GetType(Boolean) Then
                            f.SetValue(obj, s = "1" OrElse String.Equals(s, "True", StringComparison.OrdinalIgnoreCase))
                        ElseIf f.FieldType Is GetType(Date) Then
                            f.SetValue(obj, CDate(s))
                        Else
                            f.SetValue(obj, Convert.ChangeType(s, f.FieldType, Globalization.CultureInfo.InvariantCulture))
                        End If
                    Catch ex As FormatException
                    End Try
                ElseIf Nested(f.FieldType) Then
                    Dim c As XmlElement = TryCast(el.SelectSingleNode(f.Name), XmlElement)
                    If c Is Nothing Then Continue For
                    Dim v As Object = f.GetValue(obj)
                    If v Is Nothing Then v = Activator.CreateInstance(f.FieldType) : f.SetValue(obj, v)
                    Read(v, c)
                End If
            Next
        End Sub

        ''' <summary>obj as one XML element named root.</summary>
        Public Function ToXml(ByVal obj As Object, ByVal root As String) As String
            Dim d As New XmlDocument
            Dim el As XmlElement = d.CreateElement(root)
            d.AppendChild(el)
            Write(obj, el)
            Return el.OuterXml
        End Function

        ''' <summary>Fills obj from XML made by ToXml; empty text changes nothing.</summary>
        Public Sub FromXml(ByVal obj As Object, ByVal xml As String)
            If String.IsNullOrEmpty(xml) Then Exit Sub
            Dim d As New XmlDocument With {.XmlResolver = Nothing}
            d.LoadXml(xml)
            Read(obj, d.DocumentElement)
        End Sub
    End Module
End Namespace
