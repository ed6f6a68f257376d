Namespace CLDBCommon
    ''' <summary>
    ''' A query rule: the data tables it reads (Dts), how they join (JoinCond, the join XML
    ''' "&lt;joins&gt;&lt;join left op right leftT rightT/&gt;") and which records it takes (FilterCond).
    ''' </summary>
    Public Class cRuleQry
        Inherits cRuleBase
        Public Property JoinCond As String = ""
        Public Property Dts As String = ""
        Public Property FilterCond As String = ""
        ''' <summary>The table the query fills in a document ("T" and the table id) and the manner it fills it.</summary>
        Public Property DestTabLocalName As String = ""
        Public Property FillManner As New cRuleFillManner

        ''' <summary>
        ''' The stored definition (or a new Rule element) with the query's RuleType, tables (DTs), join
        ''' and condition, and its Manners element: DtNameDest, the table it fills, and one child a
        ''' field (FldName, filled with its expr), as the template save-as wizards read them.
        ''' </summary>
        Public Overrides Property RuleSpec As String
            Get
                Dim doc As New Xml.XmlDocument
                doc.LoadXml(If(MyBase.RuleSpec <> "", MyBase.RuleSpec, "<Rule/>"))
                Dim e As Xml.XmlElement = doc.DocumentElement
                e.SetAttribute("RuleType", CStr(CInt(RuleType)))
                e.SetAttribute("DTs", Dts)
                e.SetAttribute("JoinCond", JoinCond)
                e.SetAttribute("FilterCond", FilterCond)
                If e.SelectSingleNode("Manners") Is Nothing Then e.AppendChild(doc.CreateElement("Manners"))
                Return e.OuterXml
            End Get
            Set(ByVal value As String)
                MyBase.RuleSpec = value
            End Set
        End Property

        ''' <summary>The join XML as text: "left op right" joined with " and ".</summary>
        Friend Shared Function JoinText(ByVal joinXml As String) As String
            If String.IsNullOrEmpty(joinXml) Then Return ""
            Dim doc As New Xml.XmlDocument
            doc.LoadXml(joinXml)
            Dim parts As New List(Of String)
            For Each j As Xml.XmlElement In doc.DocumentElement.SelectNodes("join")
                parts.Add(j.GetAttribute("left") & " " & j.GetAttribute("op") & " " & j.GetAttribute("right"))
            Next
            Return String.Join(" and ", parts)
        End Function

        ''' <summary>
        ''' Writes RuleDesc, the rich description RenderRichText shows: the tables, the join and the
        ''' condition, each after a blue caption.
        ''' </summary>
        Public Sub MakeDescLockExp()
            Dim doc As New Xml.XmlDocument
            Dim root As Xml.XmlElement = doc.CreateElement("desc")
            doc.AppendChild(root)
            Dim text As String = ""
            Dim items As String()() = {New String() {"数据来源：", Dts}, New String() {"关联条件：", JoinText(JoinCond)}, New String() {"筛选条件：", FilterCond}}
            For Each it As String() In items
                If String.IsNullOrEmpty(it(1)) Then Continue For
                If text <> "" Then text &= vbLf
                text &= it(0) & it(1)
                Dim k As Xml.XmlElement = doc.CreateElement("k")
                k.SetAttribute("txt", it(0))
                k.SetAttribute("r", "0") : k.SetAttribute("g", "0") : k.SetAttribute("b", "255")
                root.AppendChild(k)
            Next
            root.SetAttribute("txt", text)
            RuleDesc = doc.OuterXml
        End Sub
    End Class
End Namespace
