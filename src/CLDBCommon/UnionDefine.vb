Namespace CLDBCommon
    ''' <summary>The tables of a union view; stored as XML (&lt;union&gt;&lt;tab name filter&gt;&lt;fld alias exp type/&gt;).</summary>
    Public Class UnionDefine
        Public Tables As New List(Of UnionDefineTab)

        Public ReadOnly Property TableNames As String
            Get
                Return String.Join(",", Tables.Select(Function(t) t.Name))
            End Get
        End Property

        Friend Function ToXml() As String
            Dim doc As New Xml.XmlDocument
            Dim root As Xml.XmlElement = doc.CreateElement("union")
            doc.AppendChild(root)
            For Each t As UnionDefineTab In Tables
                Dim te As Xml.XmlElement = doc.CreateElement("tab")
                te.SetAttribute("name", t.Name)
                te.SetAttribute("filter", t.Filter)
                For Each f As UnionDefineFld In t.Flds
                    Dim fe As Xml.XmlElement = doc.CreateElement("fld")
                    If f IsNot Nothing Then
                        fe.SetAttribute("alias", f.Alias)
                        fe.SetAttribute("exp", f.Exp)
                        fe.SetAttribute("type", CStr(CInt(f.BaseType)))
                    End If
                    te.AppendChild(fe)
                Next
                root.AppendChild(te)
            Next
            Return doc.OuterXml
        End Function

        Friend Shared Function FromXml(ByVal xml As String) As UnionDefine
            Dim u As New UnionDefine
            If String.IsNullOrEmpty(xml) Then Return u
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(xml)
            For Each te As Xml.XmlElement In doc.DocumentElement.SelectNodes("tab")
                Dim t As New UnionDefineTab With {.Name = te.GetAttribute("name"), .Filter = te.GetAttribute("filter")}
                For Each fe As Xml.XmlElement In te.SelectNodes("fld")
                    t.Flds.Add(If(fe.HasAttribute("exp"), New UnionDefineFld With {.Alias = fe.GetAttribute("alias"), .Exp = fe.GetAttribute("exp"), .BaseType = CInt(Val(fe.GetAttribute("type")))}, Nothing))
                Next
                u.Tables.Add(t)
            Next
            Return u
        End Function
    End Class
End Namespace
