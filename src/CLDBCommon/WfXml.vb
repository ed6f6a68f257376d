Imports System.Reflection

Namespace CLDBCommon
    ''' <summary>
    ''' A workflow as XML for copying it to another template: root &lt;workFlow&gt;, simple properties
    ''' as attributes (lower camel case, ScopeType as is), lists as elements holding one element an
    ''' item (Tasks/Task, Links/Link, AuthScopes/AuthScope, DataTrans/MoveData, others Item),
    ''' other objects as elements: the names the template "save as" rewrites.
    ''' </summary>
    Friend Module WfXml

        Private Function Simple(ByVal t As Type) As Boolean
            Return t.IsPrimitive OrElse t.IsEnum OrElse t Is GetType(String) OrElse t Is GetType(Date) OrElse t Is GetType(Decimal)
        End Function

        Private Function Props(ByVal t As Type) As IEnumerable(Of PropertyInfo)
            Return t.GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(Function(p) p.CanRead AndAlso p.GetIndexParameters().Length = 0)
        End Function

        Private Function AttrName(ByVal n As String) As String
            Return If(n = "ScopeType", n, Char.ToLowerInvariant(n(0)) & n.Substring(1))
        End Function

        Private Function ListName(ByVal owner As Object, ByVal n As String) As String
            Return If(TypeOf owner Is cWftAuth AndAlso n = "Scopes", "AuthScopes", n)
        End Function

        Private Function ItemName(ByVal listName As String) As String
            Select Case listName
                Case "Tasks" : Return "Task"
                Case "Links" : Return "Link"
                Case "AuthScopes" : Return "AuthScope"
                Case "DataTrans" : Return "MoveData"
                Case Else : Return "Item"
            End Select
        End Function

        Public Function ToXml(ByVal wf As cWorkflow) As String
            Dim d As New XmlDocument
            Dim root As XmlElement = d.CreateElement("workFlow")
            d.AppendChild(root)
            Write(wf, root)
            Return root.OuterXml
        End Function

        Private Sub Write(ByVal obj As Object, ByVal el As XmlElement)
            For Each p As PropertyInfo In Props(obj.GetType())
                Dim v As Object = p.GetValue(obj, Nothing)
                If v Is Nothing Then Continue For
                If Simple(p.PropertyType) Then
                    Dim s As String = If(p.PropertyType.IsEnum, CStr(Convert.ToInt32(v)), If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd HH:mm:ss"), Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))
                    el.SetAttribute(AttrName(p.Name), s)
                ElseIf TypeOf v Is IList Then
                    Dim c As XmlElement = el.OwnerDocument.CreateElement(ListName(obj, p.Name))
                    For Each item As Object In CType(v, IList)
                        Dim ie As XmlElement = el.OwnerDocument.CreateElement(ItemName(c.Name))
                        Write(item, ie)
                        c.AppendChild(ie)
                    Next
                    el.AppendChild(c)
                ElseIf p.PropertyType.IsClass Then
                    Dim c As XmlElement = el.OwnerDocument.CreateElement(p.Name)
                    Write(v, c)
                    el.AppendChild(c)
                End If
            Next
        End Sub

        Public Sub FromXml(ByVal wf As cWorkflow, ByVal xml As String)
            Dim d As New XmlDocument With {.XmlResolver = Nothing}
            d.LoadXml(xml)
            Read(wf, d.DocumentElement)
        End Sub

        Private Sub Read(ByVal obj As Object, ByVal el As XmlElement)
            For Each p As PropertyInfo In Props(obj.GetType())
                If Simple(p.PropertyType) Then
                    If Not p.CanWrite Then Continue For
                    Dim a As XmlAttribute = el.Attributes.Cast(Of XmlAttribute)().FirstOrDefault(Function(x) String.Equals(x.Name, p.Name, StringComparison.OrdinalIgnoreCase))
                    If a Is Nothing Then Continue For
                    If p.PropertyType.IsEnum Then
                        p.SetValue(obj, [Enum].ToObject(p.PropertyType, CInt(Val(a.Value))), Nothing)
                    ElseIf p.PropertyType Is GetType(Boolean) Then
                        p.SetValue(obj, a.Value = "1" OrElse String.Equals(a.Value, "True", StringComparison.OrdinalIgnoreCase), Nothing)
                    ElseIf a.Value <> "" OrElse p.PropertyType Is GetType(String) Then
                        p.SetValue(obj, Convert.ChangeType(a.Value, p.PropertyType, Globalization.CultureInfo.InvariantCulture), Nothing)
                    End If
                    Continue For
                End If
                Dim c As XmlElement = TryCast(el.SelectSingleNode(ListName(obj, p.Name)), XmlElement)
                If c Is Nothing Then Continue For
                Dim v As Object = p.GetValue(obj, Nothing)
                If v Is Nothing Then
                    If Not p.CanWrite Then Continue For
                    v = Activator.CreateInstance(p.PropertyType)
                    p.SetValue(obj, v, Nothing)
                End If
                If TypeOf v Is IList Then
                    Dim l As IList = CType(v, IList)
                    l.Clear()
                    Dim itemType As Type = v.GetType().GetProperty("Item", New Type() {GetType(Integer)}).PropertyType
                    For Each ie As XmlElement In c.ChildNodes.OfType(Of XmlElement)()
                        Dim item As Object = Activator.CreateInstance(itemType)
                        Read(item, ie)
                        l.Add(item)
                    Next
                Else
                    Read(v, c)
                End If
            Next
        End Sub
    End Module
End Namespace
