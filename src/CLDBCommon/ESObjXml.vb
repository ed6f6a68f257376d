Imports System.Reflection

Namespace CLDBCommon
    ''' <summary>Writes the plain public fields of a settings object as XML attributes and reads them back.</summary>
    Friend Module ESObjXml
        Friend Function ToElement(ByVal doc As XmlDocument, ByVal tag As String, ByVal obj As Object) As XmlElement
            Dim e As XmlElement = doc.CreateElement(tag)
            For Each fi As FieldInfo In Plain(obj.GetType())
                Dim v As Object = fi.GetValue(obj)
                e.SetAttribute(fi.Name, Convert.ToString(If(fi.FieldType.IsEnum, CInt(v), v), Globalization.CultureInfo.InvariantCulture))
            Next
            Return e
        End Function

        Friend Sub FromElement(ByVal e As XmlElement, ByVal obj As Object)
            For Each fi As FieldInfo In Plain(obj.GetType())
                If Not e.HasAttribute(fi.Name) Then Continue For
                Dim s As String = e.GetAttribute(fi.Name)
                If fi.FieldType.IsEnum Then
                    fi.SetValue(obj, [Enum].ToObject(fi.FieldType, CInt(Val(s))))
                ElseIf fi.FieldType Is GetType(Boolean) Then
                    fi.SetValue(obj, s = "True" OrElse s = "1")
                Else
                    fi.SetValue(obj, Convert.ChangeType(If(s = "" AndAlso fi.FieldType IsNot GetType(String), "0", s), fi.FieldType, Globalization.CultureInfo.InvariantCulture))
                End If
            Next
        End Sub

        ''' <summary>A list of objects as one XML text (empty for none).</summary>
        Friend Function ListToXml(ByVal items As IEnumerable, Optional ByVal rootAttr As String = "", Optional ByVal rootVal As Integer = 0) As String
            Dim d As New XmlDocument, r As XmlElement = d.CreateElement("l")
            If rootAttr <> "" Then r.SetAttribute(rootAttr, CStr(rootVal))
            For Each o As Object In items
                r.AppendChild(ToElement(d, "i", o))
            Next
            Return r.OuterXml
        End Function

        Friend Function XmlToList(Of T As New)(ByVal xml As String, ByVal into As IList(Of T), Optional ByVal rootAttr As String = "") As Integer
            into.Clear()
            If String.IsNullOrEmpty(xml) Then Return 0
            Dim d As New XmlDocument : d.LoadXml(xml)
            For Each e As XmlElement In d.DocumentElement.ChildNodes
                Dim o As New T
                FromElement(e, o)
                into.Add(o)
            Next
            Return CInt(Val(d.DocumentElement.GetAttribute(rootAttr & "")))
        End Function

        Private Function Plain(ByVal t As Type) As IEnumerable(Of FieldInfo)
            Return t.GetFields().Where(Function(f) f.FieldType.IsPrimitive OrElse f.FieldType.IsEnum OrElse f.FieldType Is GetType(String))
        End Function
    End Module
End Namespace
