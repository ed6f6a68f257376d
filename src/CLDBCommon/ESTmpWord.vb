Namespace CLDBCommon
    ''' <summary>
    ''' A Word template: number, name, class, document format (0 docx, 1 doc), output type, its
    ''' parameters and naming rules, rights and designers. Kept in es_tmp (IsWord = 1) with the
    ''' .docx as its file and the rest as ToXml.
    ''' </summary>
    Public Class ESTmpWord
        Public RtId As String = ""
        Public RtNo As String = ""
        Public RtName As String = ""
        Public ClassId As Integer
        Public ClassFullName As String = ""
        Public FileFormat As Integer
        Public ExportFileType As CESEnum_ExportFileType = CESEnum_ExportFileType.Docx
        Public CreateNamingRule As String = ""
        Public ReCreateNamingRule As String = ""
        Public Params As New ESWordParams
        Public Acl As New AclList
        Public DesignAcl As New cBODesignAcl

        Public ReadOnly Property Param(ByVal index As Integer) As ESWordParam
            Get
                Return Params(index)
            End Get
        End Property

        ''' <summary>Extension of the template's document ("docx" or "doc"), with the dot when withDot.</summary>
        Public Function FileExt(Optional ByVal withDot As Boolean = False) As String
            Return If(withDot, ".", "") & If(FileFormat = 1, "doc", "docx")
        End Function

        ''' <summary>
        ''' Name (without extension) of a document made from the template: the template name, the
        ''' date and a time-based serial number (the one rule there is, Date_SNo).
        ''' </summary>
        Public Function MakeFileName(ByVal rule As CESEnum_TmpWordNamingRule, ByVal data As Object, ByVal prefix As String, ByVal tables As Object) As String
            Return prefix & RtName & "_" & Now.ToString("yyyyMMdd_HHmmssfff")
        End Function

        ''' <summary>The settings as &lt;TmpProp rtId rtNo rtName classId ClassFullName .../&gt; (no parameters: Params.ToXml).</summary>
        Public Function ToXml(Optional ByVal localPath As String = "") As String
            Dim d As New XmlDocument
            Dim el As XmlElement = d.CreateElement("TmpProp")
            d.AppendChild(el)
            TmpXml.Write(Me, el)
            el.SetAttribute("rtId", RtId) : el.SetAttribute("rtNo", RtNo) : el.SetAttribute("rtName", RtName) : el.SetAttribute("classId", ClassId)
            Return el.OuterXml
        End Function

        Friend Sub FromXml(ByVal el As XmlElement)
            If el Is Nothing Then Exit Sub
            TmpXml.Read(Me, el)
            If el.HasAttribute("rtNo") Then RtNo = el.GetAttribute("rtNo")
            If el.HasAttribute("rtName") Then RtName = el.GetAttribute("rtName")
            If el.HasAttribute("classId") Then ClassId = Val(el.GetAttribute("classId"))
        End Sub
    End Class
End Namespace
