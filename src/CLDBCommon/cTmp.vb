Namespace CLDBCommon
    ''' <summary>
    ''' A template (an Excel form definition): its number, name, class, properties, lock and hide
    ''' conditions, rights, designers and sheets.
    ''' </summary>
    Public Class cTmp
        Public RtId As String = ""
        Public RtNo As String = ""
        Public RtName As String = ""
        Public ClassId As Integer
        Public ClassName As String = ""
        Public ClassFullName As String = ""
        ''' <summary>Path of the class ("/id/id/"), used by the pickers to file a template under its class.</summary>
        Public Path As String = ""
        Public CreUid As Integer
        Public CreUName As String = ""
        Public CreTime As Date
        Public UpdUid As Integer
        Public UpdUName As String = ""
        Public UpdTime As Date
        Public Ver As Integer
        Public QryOnly As Boolean
        Public IsCaxForm As Boolean
        Public MbEnable As Boolean
        Public LogoPath As String = ""
        Public FileFormat As CESEnum_fileFormat
        Public CheckOuted As Boolean
        Public CheckOutBy As String = ""
        Public IndexType As Integer
        Public IndexDesc As String = ""
        Public IndexSpec As String = ""
        Public IfLockByExp As Boolean
        Public LockExpText As String = ""
        Public LockDts As String = ""
        Public LockJoinCond As String = ""
        Public IfLockDeleteByExp As Boolean
        Public LockDeleteExpText As String = ""
        Public LockDeleteDts As String = ""
        Public LockDeleteJoinCond As String = ""
        Public IfHidByExp As Boolean
        Public HidExpText As String = ""
        Public HidDts As String = ""
        Public HidJoinCond As String = ""
        Public CaxProp As New cTmpCaxProp
        Public Prop As New cTmpProp
        Public Acl As New AclList
        Public DesignAcl As New cBODesignAcl
        Public Sheets As New cTmpSheets

        Public ReadOnly Property HasLogo As Boolean
            Get
                Return LogoPath <> ""
            End Get
        End Property

        ''' <summary>
        ''' The template as one XML element &lt;TmpProp rtId=".." rtName=".." ...&gt; with its
        ''' &lt;Prop&gt; child: what FromSXml reads to make a copy. localPath is the client's work folder.
        ''' </summary>
        Public Function ToXml(Optional ByVal localPath As String = "") As String
            Dim d As New XmlDocument
            Dim el As XmlElement = d.CreateElement("TmpProp")
            d.AppendChild(el)
            TmpXml.Write(Me, el)
            el.SetAttribute("rtId", RtId) : el.SetAttribute("rtNo", RtNo) : el.SetAttribute("rtName", RtName)
            el.SetAttribute("classId", ClassId)
            Dim p As New XmlDocument
            p.LoadXml(Prop.ToXml())
            Dim old As XmlNode = el.SelectSingleNode("Prop")
            If old IsNot Nothing Then el.RemoveChild(old)
            el.AppendChild(d.ImportNode(p.DocumentElement, True))
            Return el.OuterXml
        End Function

        ''' <summary>Reads what ToXml wrote (rtNo/rtName/classId attributes win over the field names).</summary>
        Friend Sub FromXml(ByVal el As XmlElement)
            TmpXml.Read(Me, el)
            If el.HasAttribute("rtNo") Then RtNo = el.GetAttribute("rtNo")
            If el.HasAttribute("rtName") Then RtName = el.GetAttribute("rtName")
            If el.HasAttribute("classId") Then ClassId = Val(el.GetAttribute("classId"))
            Dim p As XmlElement = TryCast(el.SelectSingleNode("Prop"), XmlElement)
            If p IsNot Nothing Then Prop = New cTmpProp : Prop.FromXml(p.OuterXml)
        End Sub
    End Class
End Namespace
