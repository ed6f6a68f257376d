' Keeps user interface and behaviour settings in one XML file, Settings.xml beside the executable
' unless SetAppPath moves it. Each reader or writer loads the whole file into a new XmlDocument
' through LoadDoc, finds or creates the target element, and writers save the whole document back.
' Most per-user values sit under a server/app/user chain that GetServerAppUserElement locates from
' the current ConnState server, app id and user id. Language, Excel, dir, progPath, ui/login and
' lastLoginType hang directly off the root and are shared by everyone using the file. Option
' Compare Text makes the = comparisons and Select Case matches here ignore letter case, while the
' XPath queries still match case exactly.
Option Compare Text
Imports System.IO
Imports System.Xml
Namespace ObtaTor
Public Class SettingXmlHelper

    ''' <summary>
    ''' Full path of the settings file. Each load and save in the class uses it, so SetAppPath must
    ''' run before any other member for a different folder to take effect.
    ''' </summary>
    Private Shared SettingPath As String = Path.Combine(Application.StartupPath, "Settings.xml")

    Public Shared Sub SetAppPath(ByVal path As String)
        ' Only the folder is taken and the file name stays Settings.xml, so path C:\Data gives
        ' C:\Data\Settings.xml.
        SettingPath = IO.Path.Combine(path, "Settings.xml")
    End Sub

    Public Shared Function GetAppPath() As String
        ' Gets the folder back by cutting the separator and file name out of the stored path, so
        ' C:\Data\Settings.xml gives C:\Data. String.Replace matches case exactly and removes
        ' every occurrence of that text.
        Return SettingPath.Replace(Path.DirectorySeparatorChar & "Settings.xml", "")
    End Function

    ''' <summary>
    ''' Tells a missing attribute apart from an empty one. The default comes back only when the
    ''' element is Nothing or has no such attribute. An attribute that is present but empty returns
    ''' an empty string, not the default.
    ''' </summary>
    Private Shared Function getNodeAttr(ByRef xmlElementNode As XmlElement, ByVal attrName As String, Optional ByVal default_value As String = "") As String
        If xmlElementNode Is Nothing Then
            Return default_value
        End If
        If xmlElementNode.Attributes.GetNamedItem(attrName) Is Nothing Then
            getNodeAttr = default_value
        Else
            getNodeAttr = xmlElementNode.GetAttribute(attrName)
        End If
    End Function

    '保存导航分隔条位置
    Public Shared Sub SaveUoNavgSplitterDistance(ByVal val As Integer)
        Try
            ' Zero and negative distances are never stored, which keeps 0 free to mean no stored
            ' value for LoadUoNavgSplitterDistance.
            If val <= 0 Then
                Exit Sub
            End If

            ' Updates only an existing file and does not create one, unlike the setters that skip
            ' this check.
            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            ' Reading first lets an unchanged value skip the second load and the save. A missing
            ' value reads as 0 and val is positive here, so a first save always goes through.
            Dim old As Integer = LoadUoNavgSplitterDistance()

            If old = val Then
                Exit Sub
            End If

            Dim doc As XmlDocument = New XmlDocument
            ' LoadDoc does not throw, so an unreadable file arrives here as the .dat content or as
            ' a document with a bare Settings root.
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            ' True builds any missing server/app/user elements, so the attribute always has an
            ' element to live on. Those elements persist only because the document is saved below.
            Dim element As XmlElement = GetServerAppUserElement(root, True)
            If element Is Nothing Then
                Exit Sub
            End If
            ' The Integer is converted to text for SetAttribute, so 240 is stored as the string
            ' 240.
            element.SetAttribute("SplitterDistance", val)

            doc.Save(SettingPath)
        Catch ex As System.Exception
            ' Any load, query or save failure is handed to ErrorControl.EchoError and not
            ' rethrown.
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Private Shared Function GetServerAppUserElement(ByVal root As XmlElement, ByVal bCreat As Boolean) As XmlElement
        Dim doc As XmlDocument = root.OwnerDocument

        ' The leading // searches the whole document, so a server element nested anywhere matches.
        ' App and user below are looked up only as direct children. The ip text is spliced into
        ' the query between single quotes.
        Dim Server As XmlElement = CType(root.SelectSingleNode("//server[@ip ='" + ConnState.server + "']"), XmlElement)

        If Server Is Nothing Then
            If bCreat = False Then Return Nothing

            Server = doc.CreateElement("server")
            root.AppendChild(Server)
            Server.SetAttribute("ip", ConnState.server)
        End If

        ' Ids go through CStr, so the query compares text: appId 3 matches id 3 but not id 03.
        Dim App As XmlElement = CType(Server.SelectSingleNode("app[@id ='" + CStr(ConnState.loginInfo.appId) + "']"), XmlElement)

        If App Is Nothing Then
            If bCreat = False Then Return Nothing

            App = doc.CreateElement("app")
            Server.AppendChild(App)
            App.SetAttribute("id", CStr(ConnState.loginInfo.appId))
        End If
        Dim User As XmlElement = CType(App.SelectSingleNode("user[@id ='" + CStr(ConnState.loginInfo.userId) + "']"), XmlElement)
        If User Is Nothing Then
            If bCreat = False Then Return Nothing

            User = doc.CreateElement("user")
            App.AppendChild(User)
            User.SetAttribute("id", CStr(ConnState.loginInfo.userId))
        End If
        Return User
    End Function

    '获取导航分隔条位置
    Public Shared Function LoadUoNavgSplitterDistance() As Integer
        Try
            If Not File.Exists(SettingPath) Then
                Return 0
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            ' False keeps this lookup from adding elements, and a missing level at any depth
            ' yields 0.
            Dim element As XmlElement = GetServerAppUserElement(root, False)
            If element Is Nothing Then Return 0

            ' A missing attribute reads as an empty string, which IsNumeric rejects, so the result
            ' is 0. A value such as 12.7 passes and CInt rounds it to 13. A value beyond the
            ' Integer range makes CInt throw and ends in the Catch, which also returns 0.
            If (Not IsNumeric(element.GetAttribute("SplitterDistance"))) Then
                Return 0
            Else
                Return CInt(element.GetAttribute("SplitterDistance"))
            End If
        Catch ex As System.Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

        Return 0
    End Function

    '在一些升级过程中，因为服务器IP变化，比如192导致存储的配置ip与skd中的值不符，所以在需要查找IP配置是需要调用下前修复文件中的IP错误
    Public Shared Sub RepairIpErrorInXmlFile()
        Try
            ' A repair is only needed when the client's recorded ip differs from the server
            ' address in use. Equal values mean the stored server elements already match.
            If (ConnState.clientInfo.ip = ConnState.server) Then
                Exit Sub
            End If

            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            ' If a server element already exists for the current address, renaming another one
            ' would leave two elements with the same ip, so nothing changes.
            Dim ServerOld As XmlElement = CType(root.SelectSingleNode("//server[@ip ='" + ConnState.server + "']"), XmlElement)
            If Not ServerOld Is Nothing Then
                Exit Sub
            End If

            ' Only the first server element carrying the client ip is re-keyed. Its app and user
            ' children move with it, so their settings are found again under the current address.
            Dim Server As XmlElement = CType(root.SelectSingleNode("//server[@ip ='" + ConnState.clientInfo.ip + "']"), XmlElement)
            If Server Is Nothing Then Exit Sub

            Server.SetAttribute("ip", ConnState.server)

            doc.Save(SettingPath)
        Catch ex As System.Exception
            '不报错，有可能文件编辑时正处于其它报表锁定时，勿将错打扰用户
        End Try

    End Sub

    ''' <summary>
    ''' Overload used by GetUiSetting that reports whether a settings file existed. When the file is
    ''' missing it writes a bare Settings root to SettingPath, so later calls find a file, and
    ''' returns False so the caller keeps its defaults. The two-argument LoadDoc handles its own
    ''' failures, so an existing file returns True even when its content could not be read.
    ''' </summary>
    Private Shared Function LoadDoc(doc As XmlDocument) As Boolean
        Dim res As Boolean = False
        Try
            If Not File.Exists(SettingPath) Then
                res = False
            Else
                LoadDoc(doc, SettingPath)
                res = True
            End If
        Catch ex As Exception
            res = False
        End Try

        If Not res Then
            ' The document got nothing from disk on this path, so this Settings element becomes
            ' its root.
            Dim element As XmlElement = doc.CreateElement("Settings")
            doc.AppendChild(element)
            doc.Save(SettingPath)
        End If

        Return res
    End Function

    '获取用户界面设置
    Public Shared m_customSetting As tpCustomSetting
    ''' <summary>
    ''' Rebuilds the shared m_customSetting from the ui/login element. The structure is replaced as
    ''' a whole, and RegUserEnabled and ResetPwdEnabled are set True before loading. Those two stay
    ''' True when the file or the login element is missing, and every other field keeps its default
    ''' of False or Nothing in that case.
    ''' </summary>
    Public Shared Sub GetUiSetting()
        m_customSetting = New tpCustomSetting()
        m_customSetting.RegUserEnabled = True
        m_customSetting.ResetPwdEnabled = True

        Dim doc As XmlDocument = New XmlDocument
        ' A False result means the file was absent and has just been created empty, so there is
        ' nothing to read and the defaults stand.
        If Not LoadDoc(doc) Then
            Exit Sub
        End If

        Dim root As XmlElement
        root = doc.DocumentElement
        Dim loginNode As Xml.XmlElement = TryCast(root.SelectSingleNode("ui/login"), Xml.XmlElement)
        If Not loginNode Is Nothing Then
            Dim newsImg As String = getNodeAttr(loginNode, "newsImg")
            ' A non-empty newsImg is used as it is. Otherwise the older loginImage attribute is
            ' read, so either attribute set to 1 turns customNewsImg on.
            If (newsImg = "") Then
                '兼容旧配置文件中的命名 loginImage
                newsImg = getNodeAttr(loginNode, "loginImage")
            End If
            m_customSetting.customNewsImg = (newsImg = "1")

            ' These flags are on only when the text is exactly 1. The values 0, empty or absent
            ' leave them off.
            m_customSetting.customHeaderImg = (getNodeAttr(loginNode, "headerImg") = "1")
            m_customSetting.customIcon = (getNodeAttr(loginNode, "customIcon") = "1")
            m_customSetting.newsUrl = getNodeAttr(loginNode, "newsUrl")
            ' windowCaption comes from the title attribute, while the title field below comes from
            ' the name attribute.
            m_customSetting.windowCaption = getNodeAttr(loginNode, "title")
            m_customSetting.HasLoginTitle = (getNodeAttr(loginNode, "HasLoginTitle") = "1")
            m_customSetting.title = getNodeAttr(loginNode, "name")
            m_customSetting.showSavePwd = (getNodeAttr(loginNode, "savePwd") = "1")
            ' These two flags default to on, unlike the others. An absent or empty regUser counts
            ' as enabled, and only another value, such as 0, turns it off.
            m_customSetting.RegUserEnabled = (getNodeAttr(loginNode, "regUser") = "1" OrElse getNodeAttr(loginNode, "regUser") = "")
            m_customSetting.ResetPwdEnabled = (getNodeAttr(loginNode, "resetPwd") = "1" OrElse getNodeAttr(loginNode, "resetPwd") = "")
            m_customSetting.showAutoLogin = (getNodeAttr(loginNode, "showAutoLogin") = "1")
            m_customSetting.Ads = getNodeAttr(loginNode, "ads", "")
            m_customSetting.RegEmailRequired = (getNodeAttr(loginNode, "regEmailRequired") = "1")
            ' Collected from loginTypes/loginType children, giving an empty list when there are
            ' none.
            m_customSetting.LoginTypes = getNodeLoginTypes(loginNode)
            m_customSetting.AdminCantViewLog = (getNodeAttr(loginNode, "adminCantViewLog") = "1")
            m_customSetting.AdminCantDelLog = (getNodeAttr(loginNode, "adminCantDelLog") = "1")

        End If
    End Sub

    ''' <summary>
    ''' Reads each loginTypes/loginType child of the login element, in document order, into a
    ''' LoginType. GetAttribute returns an empty string for an absent attribute, so partial entries
    ''' are kept with empty fields rather than skipped.
    ''' </summary>
    Private Shared Function getNodeLoginTypes(loginNode As XmlElement) As List(Of LoginType)
        Dim lst As New List(Of LoginType)

        For Each it As XmlElement In loginNode.SelectNodes("./loginTypes/loginType")
            lst.Add(New LoginType With {
                .Server = it.GetAttribute("server"),
                .Port = it.GetAttribute("port"),
                .AppName = it.GetAttribute("appName"),
                .Types = it.GetAttribute("types")
            })
        Next

        Return lst
    End Function

    ''' <summary>
    ''' Returns the ui/login element under root, creating ui and login as needed. An existing ui
    ''' without login gets a new login appended. The changes reach disk only if the caller saves the
    ''' owning document.
    ''' </summary>
    Private Shared Function getEleUi(ByRef root As XmlElement) As XmlElement
        Dim doc As XmlDocument = root.OwnerDocument
        Dim ele As XmlElement = TryCast(root.SelectSingleNode("ui/login"), XmlElement)
        If ele Is Nothing Then
            Dim ui As XmlElement = TryCast(root.SelectSingleNode("ui"), XmlElement)
            If ui Is Nothing Then
                ui = doc.CreateElement("ui")
                root.AppendChild(ui)
            End If

            ele = doc.CreateElement("login")
            ui.AppendChild(ele)
        End If
        getEleUi = ele
    End Function

    '获取语言设置
    Public Shared Function GetLanguage() As String
        ' This default text is returned whenever the file, the Language element or the load is
        ' unavailable.
        Dim language As String = "default"
        Try
            If Not File.Exists(SettingPath) Then
                Return language
            End If
            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim Language_XmlElement As XmlElement
            Language_XmlElement = doc.DocumentElement
            ' Language must be a direct child of the root. Its InnerText is returned as it is, so
            ' an empty element yields an empty string rather than default.
            If Language_XmlElement.SelectSingleNode("Language") Is Nothing Then
                Return language
            End If
            language = Language_XmlElement.SelectSingleNode("Language").InnerText
            Return language
        Catch ex As System.Exception
            Return language
        End Try

    End Function

    '设置语言设置
    Public Shared Sub SetLanguage(ByVal lan As String)
        Try
            Dim doc As XmlDocument = New XmlDocument
            ' There is no existence check, so when the file is missing LoadDoc writes a new one
            ' with a Settings root. This call can therefore create the file.
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement
            root = doc.DocumentElement

            ' Any failure, including a Language node that is not an element, is swallowed by the
            ' empty Catch, and the file stays unchanged.
            Dim langNode As Xml.XmlElement = CType(root.SelectSingleNode("Language"), Xml.XmlElement)
            If langNode Is Nothing Then
                langNode = doc.CreateElement("Language")
                root.AppendChild(langNode)
            End If
            langNode.InnerText = lan
            doc.Save(SettingPath)
        Catch ex As System.Exception

        End Try

    End Sub

    '获取查询数据方式
    Public Shared Function GetUsePowerQry() As Boolean

        ' False is the answer for a missing file, a missing Excel element, an absent attribute or
        ' any error.
        Dim res As Boolean = False

        Try

            If Not File.Exists(SettingPath) Then
                Return res
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            Dim excelNode As Xml.XmlElement = CType(root.SelectSingleNode("Excel"), Xml.XmlElement)
            If excelNode Is Nothing Then
                Return res
            End If

            ' The 0 default covers an Excel element without the attribute, and only the stored
            ' text 1 switches the mode on.
            Dim str As String = getNodeAttr(excelNode, "UsePowerQry", "0")

            res = (str = "1")

            Return res
        Catch ex As Exception
            Return res
        End Try
    End Function

    '设置查询数据方式
    Public Shared Function SetUsePowerQry(v As Boolean) As Boolean

        ' res stays False unless the save completes, so the return tells the caller whether the
        ' setting reached disk.
        Dim res As Boolean

        Try
            Dim doc As XmlDocument = New XmlDocument
            ' As in SetLanguage, a missing file is created by LoadDoc before the Excel element is
            ' added.
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            Dim excelNode As Xml.XmlElement = CType(root.SelectSingleNode("Excel"), Xml.XmlElement)
            If excelNode Is Nothing Then
                excelNode = doc.CreateElement("Excel")
                root.AppendChild(excelNode)
            End If

            ' IIf returns Object, which is converted to the text 1 or 0 for the attribute.
            excelNode.SetAttribute("UsePowerQry", IIf(v, "1", "0"))

            doc.Save(SettingPath)
            res = True
        Catch ex As Exception
        End Try

        Return res
    End Function

    '获取默认路径
    Public Shared Function GetDftPath(pathType As CESEnum_pathType) As String
        ' Maps pathType to a child element of dir and returns that element's text. An empty string
        ' comes back when the file, dir, the child or its text is missing, or after a reported
        ' error.
        Dim doc As New XmlDocument
        Dim root As XmlElement = Nothing
        Dim dirElem As XmlElement = Nothing
        Dim pathElem As XmlElement = Nothing

        Try
            If Not File.Exists(SettingPath) Then
                Return ""
            End If

            LoadDoc(doc, SettingPath)

            root = doc.DocumentElement

            dirElem = TryCast(root.SelectSingleNode("dir"), System.Xml.XmlElement)
            If dirElem Is Nothing Then
                Return ""
            End If

            Dim sPath As String = ""
            ' These element names must stay identical to those in SetDftPath. A value outside the
            ' ten cases listed leaves sPath empty.
            Select Case pathType
                Case CESEnum_pathType.SaveTmp2Local
                    sPath = "saveTmp2Local"
                Case CESEnum_pathType.SaveRep2Local
                    sPath = "saveRep2Local"
                Case CESEnum_pathType.ExportForm
                    sPath = "exportForm"
                Case CESEnum_pathType.ExportData
                    sPath = "exportData"
                Case CESEnum_pathType.ImportData
                    sPath = "importData"
                Case CESEnum_pathType.ExportTmpPath
                    sPath = "exportTmp"
                Case CESEnum_pathType.ImportTmpPath
                    sPath = "importTmp"
                Case CESEnum_pathType.BatchImportExcelPath
                    sPath = "batchImportExcel"
                Case CESEnum_pathType.ExportTmpWordPath
                    sPath = "exportTmpWord"
                Case CESEnum_pathType.CreateWordPath
                    sPath = "createWord"
            End Select

            ' Looked up as a direct child of dir. With pathType ExportData and a dir element
            ' holding exportData with text D:\Out, the method returns D:\Out.
            pathElem = TryCast(dirElem.SelectSingleNode(sPath), System.Xml.XmlElement)
            If pathElem Is Nothing Then
                Return ""
            End If

            If String.IsNullOrEmpty(pathElem.InnerText) Then
                Return ""
            End If

            Return pathElem.InnerText
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

        Return ""
    End Function

    '设置默认路径
    Public Shared Sub SetDftPath(pathType As CESEnum_pathType, path As String)
        ' Stores path as the text of the dir child chosen by pathType. It creates dir and the
        ' child when they are missing and overwrites any earlier text.
        Dim doc As New XmlDocument
        Dim pathElem As XmlElement
        Dim root As XmlElement = Nothing

        Try
            ' An empty or Nothing path is ignored, so a stored folder is never cleared through
            ' this method.
            If String.IsNullOrEmpty(path) Then
                Exit Sub
            End If

            ' The settings file must already exist for the path to be stored.
            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            LoadDoc(doc, SettingPath)

            root = doc.DocumentElement

            Dim dirElem As XmlElement = TryCast(root.SelectSingleNode("dir"), System.Xml.XmlElement)
            If dirElem Is Nothing Then
                dirElem = doc.CreateElement("dir")
                root.AppendChild(dirElem)
            End If

            Dim sPath As String = ""
            ' This mapping must match GetDftPath's. Otherwise a saved path is written under a name
            ' the reader does not look for.
            Select Case pathType
                Case CESEnum_pathType.SaveTmp2Local
                    sPath = "saveTmp2Local"
                Case CESEnum_pathType.SaveRep2Local
                    sPath = "saveRep2Local"
                Case CESEnum_pathType.ExportForm
                    sPath = "exportForm"
                Case CESEnum_pathType.ExportData
                    sPath = "exportData"
                Case CESEnum_pathType.ImportData
                    sPath = "importData"
                Case CESEnum_pathType.ExportTmpPath
                    sPath = "exportTmp"
                Case CESEnum_pathType.ImportTmpPath
                    sPath = "importTmp"
                Case CESEnum_pathType.BatchImportExcelPath
                    sPath = "batchImportExcel"
                Case CESEnum_pathType.ExportTmpWordPath
                    sPath = "exportTmpWord"
                Case CESEnum_pathType.CreateWordPath
                    sPath = "createWord"
            End Select

            pathElem = TryCast(dirElem.SelectSingleNode(sPath), System.Xml.XmlElement)
            If pathElem Is Nothing Then
                pathElem = doc.CreateElement(sPath)
                dirElem.AppendChild(pathElem)
            End If

            ' InnerText replaces all content of the element with one text node.
            pathElem.InnerText = path

            doc.Save(SettingPath)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Public Shared Sub SetLockColToXml(userId As Integer, nodeType As String, rtId As String, rttId As String, lockCol As Integer)
        Try
            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, True)
            If xmlAppUserNode Is Nothing Then
                Exit Sub
            End If

            Dim LockColElement As XmlElement = CType(xmlAppUserNode.SelectSingleNode("LockCols"), Xml.XmlElement)

            If LockColElement Is Nothing Then
                LockColElement = doc.CreateElement("LockCols")
                xmlAppUserNode.AppendChild(LockColElement)
            End If

            ' Under Option Compare Text these cases match whatever the letter case. Any other
            ' nodeType changes nothing below LockCols, but the file is still saved.
            Select Case nodeType
                Case "Tmp", "Todo", "Done"
                    Dim xmlSub As Xml.XmlElement

                    xmlSub = CType(LockColElement.SelectSingleNode(nodeType + "[@rtId='" + rtId + "']"), Xml.XmlElement)

                    If xmlSub Is Nothing Then
                        xmlSub = doc.CreateElement(nodeType)
                        xmlSub.SetAttribute("rtId", rtId)
                        LockColElement.AppendChild(xmlSub)
                    End If

                    ' An existing Table is detached first. It is then re-appended with new values,
                    ' which moves it to the end of its group, or left out when the lock is
                    ' cleared.
                    Dim xmlN As XmlElement = CType(xmlSub.SelectSingleNode("Table[@rttId='" + rttId + "']"), Xml.XmlElement)

                    If xmlN Is Nothing Then
                        xmlN = doc.CreateElement("Table")
                    Else
                        xmlSub.RemoveChild(xmlN)
                    End If

                    ' -1 is the clear signal, and any other value, 0 included, is stored.
                    If lockCol <> -1 Then
                        xmlN.SetAttribute("rttId", rttId)
                        xmlN.SetAttribute("col", lockCol)
                        xmlSub.AppendChild(xmlN)
                    Else
                        '为空的时候应将节点删除
                        If xmlSub.ChildNodes.Count = 0 Then
                            ' Empty containers are pruned from the inside out: the rt group, then
                            ' LockCols, then the user element itself. Each goes only when it has
                            ' no child nodes left.
                            LockColElement.RemoveChild(xmlSub)
                        End If

                        If LockColElement.ChildNodes.Count = 0 Then
                            xmlAppUserNode.RemoveChild(LockColElement)
                        End If

                        If xmlAppUserNode.ChildNodes.Count = 0 Then
                            ' ParentNode here is the app element that GetServerAppUserElement
                            ' walked through.
                            xmlAppUserNode.ParentNode.RemoveChild(xmlAppUserNode)
                        End If
                    End If
                Case "View"
                    ' View entries use the stdId attribute but get their value through the rtId
                    ' parameter. rttId plays no part in this branch.
                    Dim xmlN As XmlElement = CType(LockColElement.SelectSingleNode(nodeType + "[@stdId='" + rtId + "']"), Xml.XmlElement)

                    If xmlN Is Nothing Then
                        xmlN = doc.CreateElement(nodeType)
                    Else
                        LockColElement.RemoveChild(xmlN)
                    End If

                    If lockCol <> -1 Then
                        xmlN.SetAttribute("stdId", rtId)
                        xmlN.SetAttribute("col", lockCol)
                        LockColElement.AppendChild(xmlN)
                    Else
                        '为空的时候应将节点删除
                        If LockColElement.ChildNodes.Count = 0 Then
                            xmlAppUserNode.RemoveChild(LockColElement)
                        End If

                        If xmlAppUserNode.ChildNodes.Count = 0 Then
                            xmlAppUserNode.ParentNode.RemoveChild(xmlAppUserNode)
                        End If
                    End If
            End Select

            doc.Save(SettingPath)
        Catch ex As System.Exception
            ' Errors go to the EchoError overload that takes the exception itself.
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the stored locks to the caller's dictionary, keyed as id/nodeType, and keeps the
    ''' entries already in it. It returns without touching the dictionary when the file, the user
    ''' chain or LockCols is absent.
    ''' </summary>
    Public Shared Sub GetLockColFromXml(userId As Integer, ByRef LockCols As Dictionary(Of String, Integer))
        Try
            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, False)
            If xmlAppUserNode Is Nothing Then
                Exit Sub
            End If

            Dim LockColElement As XmlElement = CType(xmlAppUserNode.SelectSingleNode("LockCols"), Xml.XmlElement)

            If LockColElement Is Nothing Then
                Exit Sub
            End If

            ' Groups are read in this order. A failure in one group leaves the Try, so the later
            ' groups are not read, while entries added so far stay in the dictionary.
            PushLockCols(LockColElement, "Tmp", LockCols)
            PushLockCols(LockColElement, "Todo", LockCols)
            PushLockCols(LockColElement, "Done", LockCols)
            PushLockCols(LockColElement, "View", LockCols)
        Catch ex As System.Exception
            ErrorControl.EchoError(ex, -1, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one dictionary entry per lock stored under nodeType. Ids and columns pass through
    ''' Integer variables, so keys are normalised: rttId 012 under Tmp gives key 12/Tmp, with col as
    ''' an Integer. A non-numeric attribute makes the implicit conversion throw to the caller.
    ''' Dictionary.Add also throws on a key already present, such as one rttId stored in two Tmp
    ''' groups with different rtId.
    ''' </summary>
    Private Shared Sub PushLockCols(xmlElem As XmlElement, nodeType As String, ByRef LockCols As Dictionary(Of String, Integer))
        Dim n As Integer
        Dim t As Integer

        Dim key As String = ""

        Dim nodes As XmlNodeList = xmlElem.SelectNodes(nodeType)

        Select Case nodeType
            Case "Tmp", "Todo", "Done"
                For Each it As XmlElement In nodes
                    Dim tableNodes As XmlNodeList = it.SelectNodes("Table")

                    For Each sub1 As XmlElement In tableNodes
                        t = sub1.GetAttribute("rttId")
                        key = CStr(t) + "/" + nodeType

                        n = sub1.GetAttribute("col")
                        LockCols.Add(key, n)
                    Next
                Next
            Case "View"
                For Each it As XmlElement In nodes
                    t = it.GetAttribute("stdId")
                    key = CStr(t) + "/" + nodeType

                    n = it.GetAttribute("col")
                    LockCols.Add(key, n)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Saves a form's window state, and its bounds when it is not maximized, under rt with id rtId
    ''' in the current user chain. stdId 0 stores the form directly in rt, keyed by form name. Any
    ''' other stdId nests the form under an std element with that id. LoadFormSettingsXml reads back
    ''' the same paths.
    ''' </summary>
    Public Shared Sub SaveFormSettingsXml(form As BaseDialogForm, rtId As String, Optional stdId As Integer = 0)
        Try
            ' A minimized form is not recorded, so the last normal or maximized entry stays in the
            ' file.
            If form.WindowState = FormWindowState.Minimized Then
                Exit Sub
            End If

            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, True)
            If xmlAppUserNode Is Nothing Then
                Exit Sub
            End If

            Dim rtElem As XmlElement = CType(xmlAppUserNode.SelectSingleNode("rt[@id ='" + rtId + "']"), Xml.XmlElement)

            If rtElem Is Nothing Then
                rtElem = doc.CreateElement("rt")
                xmlAppUserNode.AppendChild(rtElem)
                rtElem.SetAttribute("id", rtId)
            End If

            Dim formElem As XmlElement

            If stdId = 0 Then
                '详情表单
                formElem = CType(rtElem.SelectSingleNode("form[@name='" & form.Name & "']"), Xml.XmlElement)

                If formElem Is Nothing Then
                    formElem = doc.CreateElement("form")
                    rtElem.AppendChild(formElem)
                    formElem.SetAttribute("name", form.Name)
                End If
            Else
                ' stdId is concatenated as text, so 5 gives the predicate id equals 5 in quotes.
                Dim stdElem As XmlElement = CType(rtElem.SelectSingleNode("std[@id='" & stdId & "']"), Xml.XmlElement)

                If stdElem Is Nothing Then
                    stdElem = doc.CreateElement("std")
                    rtElem.AppendChild(stdElem)
                    stdElem.SetAttribute("id", stdId)
                End If

                formElem = CType(stdElem.SelectSingleNode("form[@name='" & form.Name & "']"), Xml.XmlElement)

                If formElem Is Nothing Then
                    formElem = doc.CreateElement("form")
                    stdElem.AppendChild(formElem)
                    formElem.SetAttribute("name", form.Name)
                End If
            End If

            With formElem
                ' FormWindowState is stored as its integer, so Normal is 0 and Maximized is 2.
                .SetAttribute("windowstate", CInt(form.WindowState))

                '在记录状态下不记录位置和大小
                If form.WindowState <> FormWindowState.Maximized Then
                    .SetAttribute("top", form.Top)
                    .SetAttribute("left", form.Left)
                    .SetAttribute("width", form.Width)
                    .SetAttribute("height", form.Height)
                Else
                    '如果位置和大小数据存在，删除掉，以免以后错加进去了。
                    .RemoveAttribute("top")
                    .RemoveAttribute("left")
                    .RemoveAttribute("width")
                    .RemoveAttribute("height")
                End If
            End With

            doc.Save(SettingPath)
        Catch ex As System.Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the DataFilter content of rt with id rtId with the markup fragment fldXml. It
    ''' creates the rt and DataFilter elements when needed and ignores an empty rtId or a missing
    ''' file.
    ''' </summary>
    Public Shared Sub SaveFilterXml(rtId As String, fldXml As String)
        Try
            If String.IsNullOrEmpty(rtId) Then
                Exit Sub
            End If

            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, True)
            If xmlAppUserNode Is Nothing Then Exit Sub

            Dim rtElem As XmlElement = CType(xmlAppUserNode.SelectSingleNode("rt[@id ='" + rtId + "']"), Xml.XmlElement)

            If rtElem Is Nothing Then
                rtElem = doc.CreateElement("rt")
                xmlAppUserNode.AppendChild(rtElem)
                rtElem.SetAttribute("id", rtId)
            End If

            Dim dataFilterElem As XmlElement = CType(rtElem.SelectSingleNode("DataFilter"), Xml.XmlElement)
            If dataFilterElem Is Nothing Then
                dataFilterElem = doc.CreateElement("DataFilter")
                rtElem.AppendChild(dataFilterElem)
            End If

            ' RemoveAll clears both children and attributes before the new fragment is parsed. If
            ' fldXml is not well-formed, InnerXml throws and the Catch runs before the save, so
            ' the file keeps the old filter.
            dataFilterElem.RemoveAll()
            dataFilterElem.InnerXml = fldXml
            doc.Save(SettingPath)
        Catch ex As System.Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the DataFilter element itself, still attached to a document loaded just for this
    ''' call. It returns Nothing when the file, user chain or filter is missing, or on any error.
    ''' Changes to the returned node are written nowhere unless something saves its OwnerDocument.
    ''' </summary>
    Public Shared Function GetFilterXml(rtId As String) As XmlNode
        Try
            If Not File.Exists(SettingPath) Then
                Return Nothing
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, False)
            If xmlAppUserNode Is Nothing Then Return Nothing

            Return xmlAppUserNode.SelectSingleNode("rt[@id='" + rtId + "']/DataFilter")
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Applies the window state and bounds stored by SaveFormSettingsXml to form. It returns True
    ''' only after applying them, and False when nothing is stored or an error is reported.
    ''' </summary>
    Public Shared Function LoadFormSettingsXml(form As BaseDialogForm, rtId As String, Optional stdId As Integer = 0) As Boolean
        Try
            If Not File.Exists(SettingPath) Then
                Return False
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement
            root = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, False)
            If xmlAppUserNode Is Nothing Then Return False

            Dim formElem As XmlElement

            If stdId = 0 Then
                '详情表单
                formElem = CType(xmlAppUserNode.SelectSingleNode("rt[@id ='" + rtId + "']/form[@name='" & form.Name & "']"), Xml.XmlElement)
            Else
                formElem = CType(xmlAppUserNode.SelectSingleNode("rt[@id ='" + rtId + "']/std[@id='" + CStr(stdId) + "']/form[@name='" & form.Name & "']"), Xml.XmlElement)
            End If

            If formElem Is Nothing Then
                Return False
            End If

            ' The stored text is converted to an Integer and compared with the current state, and
            ' the form is changed only when they differ.
            If form.WindowState <> CInt(formElem.GetAttribute("windowstate")) Then
                form.WindowState = CInt(formElem.GetAttribute("windowstate"))
            End If

            ' Bounds are applied only for a non-maximized state, matching the save side, which
            ' drops them when maximized.
            If CInt(formElem.GetAttribute("windowstate")) <> FormWindowState.Maximized Then
                form.SuspendLayout()
                ' Top is set from the attribute text. A missing or non-numeric value makes the
                ' conversion throw, which lands in the Catch and returns False, though the window
                ' state may already have been changed.
                form.Top = formElem.GetAttribute("top")

                ' On a primary screen 1920 pixels wide, a stored left of 2500 or -30 is ignored
                ' and the form keeps its current Left. Top, Width and Height are not checked.
                Dim left As Integer = formElem.GetAttribute("left")
                '对X坐标的位置做些限制逻辑(避免异常情况下找不到窗体的情况)
                If left >= 0 AndAlso left <= Screen.PrimaryScreen.Bounds.Width Then
                    form.Left = left
                End If

                form.Width = formElem.GetAttribute("width")
                form.Height = formElem.GetAttribute("height")

                ' Layout is suspended across the four assignments and resumed once, so the form
                ' lays out after all bounds are set.
                form.ResumeLayout(True)
                form.PerformLayout()
            End If

            Return True
        Catch ex As System.Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

        Return False
    End Function

    '保存默认退出选项
    Public Shared Sub SaveCloseConfig(close As Boolean, hint As Boolean)
        ' There is no Try, so query or save failures reach the caller. A missing file is first
        ' created by LoadDoc.
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)

        Dim root As XmlElement
        root = doc.DocumentElement

        Dim element As XmlElement = GetServerAppUserElement(root, True)
        If element Is Nothing Then Exit Sub

        ' Stored as 1 or 0, and GetCloseConfig reads 1 as True.
        element.SetAttribute("Close", IIf(close, 1, 0))
        element.SetAttribute("Hint", IIf(hint, 1, 0))

        doc.Save(SettingPath)
    End Sub

    '获取默认退出选项
    Public Shared Sub GetCloseConfig(ByRef close As Boolean, ByRef hint As Boolean)
        ' Both flags default to True and are overwritten only once the user element is found.
        close = True
        hint = True

        Try
            Dim doc As New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement

            Dim element As XmlElement = GetServerAppUserElement(root, False)
            If element Is Nothing Then Exit Sub

            ' An absent attribute falls back to 1, so a flag is False only when something other
            ' than 1 is stored.
            close = getNodeAttr(element, "Close", "1") = "1"
            hint = getNodeAttr(element, "Hint", "1") = "1"

        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores 1 or 0 on the current user element. As in SaveCloseConfig, there is no Try, so
    ''' failures reach the caller.
    ''' </summary>
    Public Shared Sub SetDeptImportConfig(isCover As Boolean)
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)

        Dim root As XmlElement
        root = doc.DocumentElement

        Dim element As XmlElement = GetServerAppUserElement(root, True)
        If element Is Nothing Then Exit Sub

        element.SetAttribute("DeptImportCoveringOriginalDept", IIf(isCover, "1", "0"))

        doc.Save(SettingPath)
    End Sub

    Public Shared Function GetDeptImportConfig() As Boolean
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)

        Dim root As XmlElement
        root = doc.DocumentElement

        ' True builds a missing chain in memory only, since nothing is saved. The attribute then
        ' reads empty and the result is False.
        Dim element As XmlElement = GetServerAppUserElement(root, True)
        If element Is Nothing Then Return False
        Return element.GetAttribute("DeptImportCoveringOriginalDept") = "1"
    End Function

    Public Shared Sub SetUserImportConfig(isCover As Boolean)
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)

        Dim root As XmlElement
        root = doc.DocumentElement

        Dim element As XmlElement = GetServerAppUserElement(root, True)
        If element Is Nothing Then Exit Sub

        element.SetAttribute("UserImportCoveringOriginalUser", IIf(isCover, "1", "0"))

        doc.Save(SettingPath)
    End Sub

    Public Shared Function GetUserImportConfig() As Boolean
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)

        Dim root As XmlElement
        root = doc.DocumentElement

        ' As in GetDeptImportConfig, any value other than 1, or no attribute, gives False, and the
        ' chain built by True is not saved.
        Dim element As XmlElement = GetServerAppUserElement(root, True)
        If element Is Nothing Then Return False
        Return element.GetAttribute("UserImportCoveringOriginalUser") = "1"
    End Function

    '重置默认退出选项
    Public Shared Sub ResetDefaultCloseOption()
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)

        Dim root As XmlElement
        root = doc.DocumentElement

        Dim element As XmlElement = GetServerAppUserElement(root, False)
        If element Is Nothing Then Exit Sub

        ' Removing Close and Hint brings GetCloseConfig back to its True defaults for this user.
        element.RemoveAttribute("Close")
        element.RemoveAttribute("Hint")

        doc.Save(SettingPath)
    End Sub

    ''' <summary>
    ''' Keeps one stdstatus element per userId and stdId pair under the current user chain and
    ''' overwrites its status. Errors are swallowed and the file is left as it was.
    ''' </summary>
    Public Shared Sub SetStdListTreeExpandStatus(userId As Integer, stdId As Integer, status As Integer)
        Try
            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement
            root = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, True)
            If xmlAppUserNode Is Nothing Then
                Exit Sub
            End If

            ' The ids are inserted without quotes, so the XPath compares numbers: userId 5 and
            ' stdId 9 match stored values 5 and 9, and also 05 and 09.
            Dim ele As XmlElement = CType(xmlAppUserNode.SelectSingleNode(String.Format("stdstatus[@userId={0} and @stdId={1}]", userId, stdId)), Xml.XmlElement)

            If ele Is Nothing Then
                ele = doc.CreateElement("stdstatus")
                xmlAppUserNode.AppendChild(ele)
            End If

            ele.SetAttribute("userId", CStr(userId))
            ele.SetAttribute("stdId", CStr(stdId))
            ele.SetAttribute("status", CStr(status))

            doc.Save(SettingPath)
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Function GetStdListTreeExpandStatus(userId As Integer, stdId As Integer) As Integer
        Try
            Dim doc As New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement
            root = doc.DocumentElement

            ' True only builds a missing chain in memory, since this method saves nothing.
            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, True)
            If xmlAppUserNode Is Nothing Then
                Return 0
            End If

            Dim statusElement As XmlElement = CType(xmlAppUserNode.SelectSingleNode(String.Format("stdstatus[@userId={0} and @stdId={1}]", userId, stdId)), Xml.XmlElement)

            If statusElement Is Nothing Then
                Return 0
            End If

            ' The status text is converted to an Integer. A non-numeric value throws and the Catch
            ' returns 0, the same as no stored status.
            Return statusElement.GetAttribute("status")
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Uses the same layout as the expand status, with stdpagesize elements and a pageSize
    ''' attribute, so one size is kept per userId and stdId pair.
    ''' </summary>
    Public Shared Sub SetStdListPageSize(userId As Integer, stdId As Integer, pageSize As Integer)
        Try
            Dim doc As New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement
            root = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, True)
            If xmlAppUserNode Is Nothing Then
                Exit Sub
            End If

            Dim ele As XmlElement = CType(xmlAppUserNode.SelectSingleNode(String.Format("stdpagesize[@userId={0} and @stdId={1}]", userId, stdId)), Xml.XmlElement)

            If ele Is Nothing Then
                ele = doc.CreateElement("stdpagesize")
                xmlAppUserNode.AppendChild(ele)
            End If

            ele.SetAttribute("userId", CStr(userId))
            ele.SetAttribute("stdId", CStr(stdId))
            ele.SetAttribute("pageSize", CStr(pageSize))

            doc.Save(SettingPath)
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Function GetStdListPageSize(userId As Integer, stdId As Integer) As Integer
        Try
            Dim doc As New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement
            root = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, True)
            If xmlAppUserNode Is Nothing Then
                Return 0
            End If

            Dim statusElement As XmlElement = CType(xmlAppUserNode.SelectSingleNode(String.Format("stdpagesize[@userId={0} and @stdId={1}]", userId, stdId)), Xml.XmlElement)

            If statusElement Is Nothing Then
                Return 0
            End If

            ' 0 stands for no stored size, whether the element is missing or its value cannot be
            ' converted.
            Return statusElement.GetAttribute("pageSize")
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Builds a map from item key to a name and SortOrder pair, taken from the user's sort element.
    ''' Items missing key, name or value are skipped, and when two items share a key the first in
    ''' document order wins. An item with key g1, name colA and value 1 becomes g1 mapped to colA
    ''' with SortOrder 1.
    ''' </summary>
    Public Shared Function LoadGridSort() As Dictionary(Of String, KeyValuePair(Of String, SortOrder))
        Dim setting As New Dictionary(Of String, KeyValuePair(Of String, SortOrder))

        Dim doc As XmlDocument = New XmlDocument

        LoadDoc(doc, SettingPath)

        Dim root As XmlElement
        root = doc.DocumentElement
        ' True gives a non-Nothing element to call SelectSingleNode on. The chain created this way
        ' is not saved.
        Dim settNode As XmlNode = GetServerAppUserElement(root, True).SelectSingleNode("./sort")
        If settNode IsNot Nothing Then
            For Each it As XmlNode In settNode.ChildNodes
                If it.Attributes("key") IsNot Nothing AndAlso it.Attributes("name") IsNot Nothing AndAlso it.Attributes("value") IsNot Nothing Then
                    If Not setting.ContainsKey(it.Attributes("key").Value) Then
                        ' A non-numeric value makes CInt throw, and with no Try here the exception
                        ' reaches the caller.
                        setting.Add(it.Attributes("key").Value, New KeyValuePair(Of String, SortOrder)(it.Attributes("name").Value, CInt(it.Attributes("value").Value)))
                    End If
                End If
            Next
        End If
        Return setting
    End Function

    ''' <summary>
    ''' Upserts one item per dictionary key under the user's sort element and saves. Items in the
    ''' file whose keys are not in the dictionary stay as they are, so this method never removes an
    ''' entry.
    ''' </summary>
    Public Shared Sub SaveGridSort(setting As Dictionary(Of String, KeyValuePair(Of String, SortOrder)))
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement
        root = doc.DocumentElement
        Dim settNode As XmlNode = GetServerAppUserElement(root, True)
        If settNode Is Nothing Then Exit Sub

        If settNode.SelectSingleNode("./sort") Is Nothing Then
            ' AppendChild returns the node it appended, so settNode now points at the new sort
            ' element.
            settNode = settNode.AppendChild(doc.CreateElement("sort"))
        Else
            settNode = settNode.SelectSingleNode("./sort")
        End If

        Dim item As XmlNode
        For Each key As String In setting.Keys
            ' Existing items are found by their key attribute, and only their name and value are
            ' rewritten.
            item = settNode.SelectSingleNode("./item[@key='" & key & "']")
            If item Is Nothing Then
                item = settNode.AppendChild(doc.CreateElement("item"))
                item.Attributes.Append(doc.CreateAttribute("key")).Value = key
                item.Attributes.Append(doc.CreateAttribute("name")).Value = setting(key).Key
                ' SortOrder is stored as its integer, which LoadGridSort casts back.
                item.Attributes.Append(doc.CreateAttribute("value")).Value = CStr(CInt(setting(key).Value))
            Else
                item.Attributes("name").Value = setting(key).Key
                item.Attributes("value").Value = CStr(CInt(setting(key).Value))
            End If
        Next
        doc.Save(SettingPath)
    End Sub

    ''' <summary>
    ''' Stores one column width as an attribute named after the column, on the poplist std element
    ''' with that stdId. stdId 8, columnId 3 and width 120 give an std element with stdId 8 and
    ''' column-3-width 120. Other columns' attributes on the same element are kept.
    ''' </summary>
    Public Shared Sub SavePopListGridWidth(stdId As String, columnId As String, columnWidth As Integer)
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement = doc.DocumentElement
        Dim xmlServerNode As XmlNode = GetServerAppUserElement(root, True)
        If xmlServerNode Is Nothing Then Exit Sub

        Dim popListNode As XmlNode = xmlServerNode.SelectSingleNode("./poplist")
        If popListNode Is Nothing Then
            popListNode = doc.CreateElement("poplist")
            xmlServerNode.AppendChild(popListNode)
        End If

        Dim itemXmlNode As XmlNode = popListNode.SelectSingleNode("./std[@stdId='" + stdId + "']")
        Dim itemElem As XmlElement

        If itemXmlNode Is Nothing Then
            itemElem = doc.CreateElement("std")
            itemElem.SetAttribute("stdId", stdId)
            popListNode.AppendChild(itemElem)
        Else
            itemElem = CType(itemXmlNode, XmlElement)
        End If

        itemElem.SetAttribute("column-" + columnId + "-width", CStr(columnWidth))

        doc.Save(SettingPath)
    End Sub

    ''' <summary>
    ''' Returns -1 when the user chain, poplist, std entry or width attribute is missing, and
    ''' otherwise the stored width. There is no Try, so a stored non-numeric text makes CInt throw
    ''' to the caller.
    ''' </summary>
    Public Shared Function GetPopListGridWidth(stdId As String, columnId As String) As Integer
        Dim setting As New Dictionary(Of String, Integer)

        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement = doc.DocumentElement
        Dim xmlServerNode As XmlNode = GetServerAppUserElement(root, False)
        If xmlServerNode Is Nothing Then Return -1

        Dim popListNode As XmlNode = xmlServerNode.SelectSingleNode("./poplist")
        If popListNode Is Nothing Then
            Return -1
        End If

        Dim itemXmlNode As XmlNode = popListNode.SelectSingleNode("./std[@stdId='" + stdId + "']")
        If itemXmlNode Is Nothing Then
            Return -1
        End If

        Dim itemElem As XmlElement = CType(itemXmlNode, XmlElement)

        Dim val As String = itemElem.GetAttribute("column-" + columnId + "-width")

        ' GetAttribute gives an empty string for an absent attribute, and that is mapped to -1 so
        ' callers can tell no stored width from a real one.
        If String.IsNullOrEmpty(val) Then
            val = CStr(-1)
        End If

        Return CInt(val)
    End Function

    ''' <summary>
    ''' 设置打印机设置
    ''' </summary>
    ''' <param name="rtId">rtId</param>
    ''' <param name="printerName">打印机</param>
    ''' <remarks></remarks>
    Public Shared Sub SetPrinterSetting(rtId As String, printerName As String)
        ' Keeps one printer element per rtId in the current user chain. An existing element has
        ' its printerName overwritten.
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement = doc.DocumentElement
        Dim xmlServerNode As XmlElement = GetServerAppUserElement(root, True)
        If xmlServerNode Is Nothing Then Exit Sub

        Dim itemXmlNode As XmlElement = CType(xmlServerNode.SelectSingleNode(String.Format("./printer[@rtId='{0}']", rtId)), XmlElement)
        If itemXmlNode Is Nothing Then
            itemXmlNode = doc.CreateElement("printer")
            xmlServerNode.AppendChild(itemXmlNode)
        End If

        itemXmlNode.SetAttribute("rtId", rtId)
        itemXmlNode.SetAttribute("printerName", printerName)

        doc.Save(SettingPath)
    End Sub

    ''' <summary>
    ''' 获取打印机设置
    ''' </summary>
    ''' <param name="rtId">rtId</param>
    ''' <returns>如果未设置打印机，则返回“”</returns>
    ''' <remarks></remarks>
    Public Shared Function GetPrinterSetting(rtId As String) As String
        Dim setting As New Dictionary(Of String, Integer)

        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement = doc.DocumentElement
        Dim xmlServerNode As XmlNode = GetServerAppUserElement(root, False)
        If xmlServerNode Is Nothing Then Return ""

        Dim itemXmlNode As XmlElement = CType(xmlServerNode.SelectSingleNode(String.Format("./printer[@rtId='{0}']", rtId)), XmlElement)
        If itemXmlNode Is Nothing Then Return ""

        ' An element without printerName also yields an empty string, the same as no printer set.
        Return itemXmlNode.GetAttribute("printerName")
    End Function
    ''' <summary>
    ''' Returns the stored editor name and sets path from the editor element. When no editor is
    ''' stored it returns an empty string and leaves path unchanged. With no Try, an editor element
    ''' lacking either attribute makes the Value access throw to the caller.
    ''' </summary>
    Public Shared Function GetDefaultEditor(ByRef path As String) As String
        Dim setting As New Dictionary(Of String, KeyValuePair(Of String, SortOrder))

        Dim doc As XmlDocument = New XmlDocument

        LoadDoc(doc, SettingPath)

        Dim root As XmlElement
        root = doc.DocumentElement
        Dim settNode As XmlNode = GetServerAppUserElement(root, True).SelectSingleNode("./editor")
        If settNode IsNot Nothing Then
            path = settNode.Attributes("path").Value
            Return settNode.Attributes("name").Value
        End If
        Return String.Empty
    End Function

    ''' <summary>
    ''' Creates the editor element and both attributes when absent, then overwrites name and path,
    ''' so a call without path stores an empty path.
    ''' </summary>
    Public Shared Sub SaveDefaultEditor(name As String, Optional path As String = "")
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement
        root = doc.DocumentElement
        Dim settNode As XmlNode = GetServerAppUserElement(root, True)
        If settNode Is Nothing Then Exit Sub

        If settNode.SelectSingleNode("./editor") Is Nothing Then
            settNode = settNode.AppendChild(doc.CreateElement("editor"))
        Else
            settNode = settNode.SelectSingleNode("./editor")
        End If
        If settNode.Attributes("name") Is Nothing Then
            settNode.Attributes.Append(doc.CreateAttribute("name"))
        End If
        If settNode.Attributes("path") Is Nothing Then
            settNode.Attributes.Append(doc.CreateAttribute("path"))
        End If
        settNode.Attributes("name").Value = name
        settNode.Attributes("path").Value = path
        doc.Save(SettingPath)
    End Sub

    ''' <summary>
    ''' Returns the isChecked flag of the PageFilter element with this id, read through
    ''' PubFunc.getNodeAttr with the text False as fallback. CBool parses the stored text true or
    ''' false, and False comes back when there is no element.
    ''' </summary>
    Public Shared Function GetPageFilter(id As String) As Boolean
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement

        root = doc.DocumentElement
        Dim filterNode As XmlNode = GetServerAppUserElement(root, True).SelectSingleNode(String.Format("./PageFilter[@id='{0}']", id))
        If filterNode IsNot Nothing Then
            Return CBool(PubFunc.getNodeAttr(CType(filterNode, XmlElement), "isChecked", CStr(False)))
        End If
        Return False
    End Function

    Public Shared Sub SavePageFilter(id As String, isChecked As Boolean)
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement
        root = doc.DocumentElement
        Dim settNode As XmlNode = GetServerAppUserElement(root, True)
        If settNode Is Nothing Then Exit Sub

        If settNode.SelectSingleNode(String.Format("./PageFilter[@id='{0}']", id)) Is Nothing Then
            ' A new element gets empty id and isChecked attributes, so both branches can share the
            ' assignments below.
            settNode = settNode.AppendChild(doc.CreateElement("PageFilter"))
            settNode.Attributes.Append(doc.CreateAttribute("id"))
            settNode.Attributes.Append(doc.CreateAttribute("isChecked"))
        Else
            settNode = settNode.SelectSingleNode(String.Format("./PageFilter[@id='{0}']", id))
        End If
        settNode.Attributes("id").Value = id
        ' Stored as the text true or false, which CBool in GetPageFilter parses back.
        settNode.Attributes("isChecked").Value = IIf(isChecked, "true", "false")
        doc.Save(SettingPath)
    End Sub

    ''' <summary>
    ''' 图片浏览过滤器记忆
    ''' </summary>
    ''' <param name="id"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetImgPreview(id As String) As Boolean
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement

        root = doc.DocumentElement
        ' Follows the GetPageFilter pattern with ImgPreview elements: no element gives False, and
        ' otherwise the isChecked text goes through CBool.
        Dim previewNode As XmlNode = GetServerAppUserElement(root, True).SelectSingleNode(String.Format("./ImgPreview[@id='{0}']", id))
        If previewNode IsNot Nothing Then
            Return CBool(PubFunc.getNodeAttr(CType(previewNode, XmlElement), "isChecked", CStr(False)))
        End If
        Return False
    End Function

    ''' <summary>
    ''' 图片浏览过滤器记忆
    ''' </summary>
    ''' <param name="id"></param>
    ''' <param name="isChecked"></param>
    ''' <remarks></remarks>
    Public Shared Sub SaveImgPreview(id As String, isChecked As Boolean)
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement
        root = doc.DocumentElement
        Dim settNode As XmlNode = GetServerAppUserElement(root, True)
        If settNode Is Nothing Then Exit Sub

        ' A new ImgPreview element gets empty id and isChecked attributes first, so the
        ' assignments below work for both branches.
        If settNode.SelectSingleNode(String.Format("./ImgPreview[@id='{0}']", id)) Is Nothing Then
            settNode = settNode.AppendChild(doc.CreateElement("ImgPreview"))
            settNode.Attributes.Append(doc.CreateAttribute("id"))
            settNode.Attributes.Append(doc.CreateAttribute("isChecked"))
        Else
            settNode = settNode.SelectSingleNode(String.Format("./ImgPreview[@id='{0}']", id))
        End If

        settNode.Attributes("id").Value = id
        settNode.Attributes("isChecked").Value = IIf(isChecked, "true", "false")

        doc.Save(SettingPath)
    End Sub

    Public Shared Function GetDataFilterAdv(id As String) As Boolean
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement

        root = doc.DocumentElement
        ' Follows the GetPageFilter pattern with DataFilterAdv elements. The True argument only
        ' builds the chain in memory.
        Dim filterNode As XmlNode = GetServerAppUserElement(root, True).SelectSingleNode(String.Format("./DataFilterAdv[@id='{0}']", id))
        If filterNode IsNot Nothing Then
            Return CBool(PubFunc.getNodeAttr(CType(filterNode, XmlElement), "isChecked", CStr(False)))
        End If
        Return False
    End Function

    Public Shared Sub SaveDataFilterAdv(id As String, isChecked As Boolean)
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement
        root = doc.DocumentElement
        Dim settNode As XmlNode = GetServerAppUserElement(root, True)
        If settNode Is Nothing Then Exit Sub

        ' Upserts DataFilterAdv with this id, storing isChecked as true or false text for
        ' GetDataFilterAdv to parse.
        If settNode.SelectSingleNode(String.Format("./DataFilterAdv[@id='{0}']", id)) Is Nothing Then
            settNode = settNode.AppendChild(doc.CreateElement("DataFilterAdv"))
            settNode.Attributes.Append(doc.CreateAttribute("id"))
            settNode.Attributes.Append(doc.CreateAttribute("isChecked"))
        Else
            settNode = settNode.SelectSingleNode(String.Format("./DataFilterAdv[@id='{0}']", id))
        End If
        settNode.Attributes("id").Value = id
        settNode.Attributes("isChecked").Value = IIf(isChecked, "true", "false")
        doc.Save(SettingPath)
    End Sub

    '导入图片预设筛选
    Public Shared Function GetInitLinkPicDataFilter(rtId As String) As String
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement

        root = doc.DocumentElement
        ' Returns the Filter text of the InitLinkPicDataFilter element with id rtId, or an empty
        ' string when the element is absent.
        Dim filterNode As XmlNode = GetServerAppUserElement(root, True).SelectSingleNode(String.Format("./InitLinkPicDataFilter[@id='{0}']", rtId))
        If filterNode IsNot Nothing Then
            Return PubFunc.getNodeAttr(CType(filterNode, XmlElement), "Filter", "")
        End If
        Return ""
    End Function

    '导入图片预设筛选
    Public Shared Sub SaveInitLinkPicDataFilter(rtId As String, filter As String)
        Dim doc As XmlDocument = New XmlDocument
        LoadDoc(doc, SettingPath)
        Dim root As XmlElement
        root = doc.DocumentElement
        Dim settNode As XmlNode = GetServerAppUserElement(root, True)
        If settNode Is Nothing Then Exit Sub

        ' A new element gets empty id and Filter attributes, and both branches then overwrite
        ' them, so an existing filter is replaced.
        If settNode.SelectSingleNode(String.Format("./InitLinkPicDataFilter[@id='{0}']", rtId)) Is Nothing Then
            settNode = settNode.AppendChild(doc.CreateElement("InitLinkPicDataFilter"))
            settNode.Attributes.Append(doc.CreateAttribute("id"))
            settNode.Attributes.Append(doc.CreateAttribute("Filter"))
        Else
            settNode = settNode.SelectSingleNode(String.Format("./InitLinkPicDataFilter[@id='{0}']", rtId))
        End If

        settNode.Attributes("id").Value = rtId
        settNode.Attributes("Filter").Value = filter

        doc.Save(SettingPath)
    End Sub

    '获取程序在用户本地目录安装的路径
    '如果是安装在本地的程序，则可以通过注册表中的InstallLocation
    '如果是绿色版安装的程序，则通过当前注册表中不存在，则存在于本文中，
    '也可以通过本文判断是否为绿色版
    Public Shared Function GetProgPath(nodeId As Integer) As String
        ' Reads the text of the progPath item with this nodeId under the root. The value is
        ' therefore shared by every server, app and user in this file. It returns an empty string
        ' when any part is missing.
        Dim doc As New XmlDocument
        Dim root As XmlElement = Nothing
        Dim dirElem As XmlElement = Nothing
        Dim pathElem As XmlElement = Nothing

        Try
            If Not File.Exists(SettingPath) Then
                Return ""
            End If

            LoadDoc(doc, SettingPath)

            root = doc.DocumentElement

            dirElem = TryCast(root.SelectSingleNode("progPath"), System.Xml.XmlElement)
            If dirElem Is Nothing Then
                Return ""
            End If

            ' nodeId goes through CStr and is compared as text, so 4 matches nodeId 4.
            pathElem = TryCast(dirElem.SelectSingleNode("item[@nodeId='" + CStr(nodeId) + "']"), Xml.XmlElement)
            If pathElem Is Nothing Then
                Return ""
            End If

            If String.IsNullOrEmpty(pathElem.InnerText) Then
                Return ""
            End If

            Return pathElem.InnerText
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

        Return ""

    End Function

    '设置程序路径
    Public Shared Sub SetProgPath(nodeId As Integer, path As String)
        ' Writes path as the item text for nodeId, creating progPath and the item when needed. An
        ' empty path or a missing file leaves everything unchanged.
        Dim doc As New XmlDocument
        Dim pathElem As XmlElement
        Dim root As XmlElement = Nothing

        Try
            If String.IsNullOrEmpty(path) Then
                Exit Sub
            End If

            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If
            LoadDoc(doc, SettingPath)

            root = doc.DocumentElement

            Dim dirElem As XmlElement = TryCast(root.SelectSingleNode("progPath"), System.Xml.XmlElement)
            If dirElem Is Nothing Then
                dirElem = doc.CreateElement("progPath")
                root.AppendChild(dirElem)
            End If

            pathElem = TryCast(dirElem.SelectSingleNode("item[@nodeId='" + CStr(nodeId) + "']"), Xml.XmlElement)

            If pathElem Is Nothing Then
                pathElem = doc.CreateElement("item")
                pathElem.SetAttribute("nodeId", CStr(nodeId))
                dirElem.AppendChild(pathElem)
            End If

            pathElem.InnerText = path


            doc.Save(SettingPath)
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try

    End Sub


    '在加载配置文件时捕获所有到的错误，包含文件IO异常，编码出错等文件无法打开的异常。
    Private Shared Sub LoadDoc(doc As XmlDocument, ByRef fPath As String)
        ' Never throws to the caller. fPath is ByRef and callers pass the shared SettingPath; when
        ' the .xml fails to load, the .dat name is tried through a local copy, so SettingPath
        ' keeps pointing at the .xml file.
        Try
            ' With no resolver, Load does not fetch external DTDs or entities referenced by the
            ' file. The setting also covers the .dat attempt below, which reuses this document.
            doc.XmlResolver = Nothing
            doc.Load(fPath)
        Catch ex As Exception
            '如下过程主防止存在日文用户名的服务器，用文本编辑器打开文件会因为日文编码导致用户名中的中文字符串被破坏。与其它文本字符串失去关联。导致xml格式错误。
            '所以在文件打开失败时需要先检查当前目标文件夹下是否存在文件名相同，但后缀不同的文件（如Settings.xml,Settings.dat)。
            '如果存在，则尝试加载另一存在的文件。如不成功就当没有文件关联就是，并保存当前的Doc.

            Try
                Dim savePath As String = fPath
                If File.Exists(fPath) AndAlso fPath.EndsWith(".xml") Then
                    ' The File.Exists below checks the .dat file. For example,
                    ' C:\App\Settings.xml becomes C:\App\Settings.dat.
                    savePath = Path.GetDirectoryName(fPath) & "\" & Path.GetFileNameWithoutExtension(fPath) & ".dat"
                    If File.Exists(savePath) Then
                        Try
                            ' On success the caller works with the .dat content. Callers that save
                            ' write it to SettingPath, so the unreadable .xml is then replaced by
                            ' this content.
                            doc.Load(savePath)
                            Return
                        Catch ex1 As Exception

                        End Try
                    End If
                End If

                ' Reached when the file is missing, or when neither file loads. An empty Settings
                ' root is written to savePath, which is the .dat path in the second case; the
                ' unreadable .xml is left as it is. Failures here are swallowed.
                doc.AppendChild(doc.CreateElement("Settings"))
                doc.Save(savePath)
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' 保存待办搜索所有明细选项
    ''' </summary>
    ''' <param name="rtId"></param>
    ''' <param name="searchTodoDetail"></param>
    ''' <remarks></remarks>
    Public Shared Sub SaveTodoDetailSearchOpt(rtId As String, Optional searchTodoDetail As Boolean = False)
        ' Stores the flag as the text true or false on rt with id rtId under the current user. An
        ' empty rtId or a missing file stores nothing.
        Try
            If String.IsNullOrEmpty(rtId) Then
                Exit Sub
            End If

            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            Dim doc As XmlDocument = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement
            root = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, True)
            If xmlAppUserNode Is Nothing Then
                Exit Sub
            End If

            Dim rtElem As XmlElement = CType(xmlAppUserNode.SelectSingleNode("rt[@id ='" + rtId + "']"), Xml.XmlElement)

            If rtElem Is Nothing Then
                rtElem = doc.CreateElement("rt")
                xmlAppUserNode.AppendChild(rtElem)
                rtElem.SetAttribute("id", rtId)
            End If

            rtElem.SetAttribute("searchTodoAllDetail", IIf(searchTodoDetail, "true", "false"))

            doc.Save(SettingPath)

        Catch ex As System.Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Public Shared Function GetTodoDetailSearchOpt(rtId As String) As Boolean
        Try
            If Not File.Exists(SettingPath) Then
                Return False
            End If

            Dim doc As New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement
            root = doc.DocumentElement

            Dim xmlAppUserNode As XmlElement = GetServerAppUserElement(root, False)
            If xmlAppUserNode Is Nothing Then Return False

            Dim rtElement As XmlElement = CType(xmlAppUserNode.SelectSingleNode("rt[@id='" + rtId + "']"), Xml.XmlElement)
            ' True only when true is stored, though under Option Compare Text any letter case,
            ' such as TRUE, also counts. A missing rt element gives False.
            Return rtElement IsNot Nothing AndAlso rtElement.GetAttribute("searchTodoAllDetail") = "true"

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 保存上一次的用户登录方式
    ''' </summary>
    ''' <param name="server"></param>
    ''' <param name="db"></param>
    ''' <param name="type"></param>
    ''' <remarks></remarks>
    Public Shared Sub SaveLastLoginType(server As String, db As String, type As String)
        ' Keeps the last login type per server and database pair in a root-level lastLoginType
        ' element, shared by all users of the file.
        Try
            If Not File.Exists(SettingPath) Then
                Exit Sub
            End If

            Dim doc = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement
            ' The container is created first, so the item query and the AppendChild below always
            ' have a parent.
            If root.SelectSingleNode("./lastLoginType") Is Nothing Then
                root.AppendChild(doc.CreateElement("lastLoginType"))
            End If
            ' Both predicates must match, so server s1 with db d1 and server s1 with db d2 are
            ' separate items. On a match only type is updated.
            Dim ele As XmlElement = CType(root.SelectSingleNode("lastLoginType/item[@server ='" & server & "'][@db ='" & db & "']"), Xml.XmlElement)
            If ele Is Nothing Then
                ele = doc.CreateElement("item")
                ele.SetAttribute("server", server)
                ele.SetAttribute("db", db)
                ele.SetAttribute("type", type)
                root.SelectSingleNode("./lastLoginType").AppendChild(ele)
            Else
                ele.SetAttribute("type", type)
            End If

            doc.Save(SettingPath)
        Catch ex As System.Exception
            ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 获取上一次的用户登录方式
    ''' </summary>
    ''' <param name="server"></param>
    ''' <param name="db"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetLastLoginType(server As String, db As String) As String
        ' Nothing means no stored type, a missing file or an error. An item without a type
        ' attribute returns an empty string instead.
        Try
            If Not File.Exists(SettingPath) Then
                Return Nothing
            End If

            Dim doc = New XmlDocument
            LoadDoc(doc, SettingPath)

            Dim root As XmlElement = doc.DocumentElement
            Dim ele As XmlElement = CType(root.SelectSingleNode("lastLoginType/item[@server ='" & server & "'][@db ='" & db & "']"), Xml.XmlElement)
            If ele Is Nothing Then
                Return Nothing
            Else
                Return ele.GetAttribute("type")
            End If
        Catch ex As System.Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Value type holding the login-screen options filled by GetUiSetting. Reading m_customSetting
    ''' into a variable gives a copy, so changes to that copy do not reach the shared field,
    ''' although LoginTypes still refers to the same list.
    ''' </summary>
    Public Structure tpCustomSetting
        Public showSavePwd As Boolean

        Public customIcon As Boolean
        Public customHeaderImg As Boolean
        Public customNewsImg As Boolean '自定义登录页新闻图片
        Public newsUrl As String    '自定义新闻新闻链接

        ''' <summary>
        ''' Filled from the title attribute, while title below comes from the name attribute.
        ''' </summary>
        Public windowCaption As String    '窗体

        Public HasLoginTitle As Boolean
        Public title As String    '是登录框标题
        ''' <summary>
        ''' On when regUser is absent or empty, not only when it is 1.
        ''' </summary>
        Public RegUserEnabled As Boolean    '是否允许新建用户
        ''' <summary>
        ''' On when resetPwd is absent or empty, not only when it is 1.
        ''' </summary>
        Public ResetPwdEnabled As Boolean    '允许重置密码
        Public showAutoLogin As Boolean
        Public Ads As String
        Public RegEmailRequired As Boolean
        ''' <summary>
        ''' Stays Nothing unless a ui/login element was found.
        ''' </summary>
        Public LoginTypes As List(Of LoginType)
        Public AdminCantViewLog As Boolean
        Public AdminCantDelLog As Boolean
    End Structure
End Class
End Namespace
