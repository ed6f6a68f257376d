' Helpers behind the report and workflow screens. ValidateTemplateUnique checks a new template's
' number and name, using SessionContext.ConnState for its repository connection. The dialog
' wrappers each open a modal form and reduce its outcome to whether it returned DialogResult.OK.
' The builders turn comma-separated codes or field lists into localized text or XML. Option
' Compare Text makes the string Select Case in GetDefaultFieldList case-insensitive, so "Report"
' matches "report".
Option Compare Text

Imports ObtaTor
Imports CLDBCommon

Module ReportDialogHelpers

    Public LastExportPath As String

    '检查给新增加临时报表模板取得的模板编号和名称关键字段必须唯一的
    Public Function ValidateTemplateUnique(vTmpNameID As String, newTmpName As String, Optional bCheckNewTmpName As Boolean = False, Optional newTmpDesc As String = "") As Integer
        ' Returns 0 when every check passes, otherwise the code of the first failing check. The
        ' codes are 1 for a number that is empty or over 50, 2 for a name that is empty or over
        ' 50, 3 for a missing description when bCheckNewTmpName is set, 4 for a repository failure
        ' or a number already taken, and 5 for a name already taken.
        Dim rtnCode As Integer = 0, bNameUniq As Boolean
        Dim bNewTmpNameUniq As Boolean
        Dim TmpRepo As cTmpRepo
        ' Each check sets rtnCode before raising. The handler at L1 then shows the message, and
        ' Resume L0 returns that code instead of propagating the error.
        On Error GoTo L1
        TmpRepo = New cTmpRepo
        If vTmpNameID = "" Then
            rtnCode = 1
            Err.Raise(-2147184797, , DpiScaler.LocalizeText(36707))
        End If
        If Len(vTmpNameID) > 50 Then
            rtnCode = 1
            Err.Raise(-2147184792, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R36712", "模板编号长度不能大于 @ 个字符"), 50))
        End If
        If newTmpName = "" Then
            rtnCode = 2
            Err.Raise(-2147184796, , DpiScaler.LocalizeText(36708))
        End If
        If Len(newTmpName) > 50 Then
            rtnCode = 2
            Err.Raise(-2147184791, , ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R36713", "模板名称长度不能大于 @ 个字符"), 50))
        End If
        If bCheckNewTmpName And newTmpDesc = "" Then
            rtnCode = 3
            Err.Raise(-2147184795, , DpiScaler.LocalizeText(36709))
        End If
        TmpRepo.Connect(SessionContext.ConnState)
        ' IsUnique reports failure through its return value and the two uniqueness results through
        ' its ByRef flags. The flags are read only after the call succeeds.
        If TmpRepo.IsUnique(vTmpNameID, newTmpName, bNameUniq, bNewTmpNameUniq) = False Then
            rtnCode = 4
            Err.Raise(TmpRepo.ErrNumber, , TmpRepo.ErrDescription)
        Else
            If bNameUniq = False Then
                rtnCode = 4
                ErrorControl.RaiseError(36710, "", vTmpNameID)
            End If
            If bNewTmpNameUniq = False Then
                rtnCode = 5
                ErrorControl.RaiseError(36711, "", newTmpName)
            End If
        End If
L0:
        TmpRepo = Nothing
        ValidateTemplateUnique = rtnCode
        Exit Function
L1:
        ErrorControl.EchoError(Err.Number, Err.Description)
        Resume L0
    End Function

    Public Function SelectWorkflowRoles(ByRef cont As cWftRoles, ByRef usercode As String) As Boolean
        Dim rtv As Boolean
        Dim frm As New RoleAuthDialog
        ' Only DialogResult.OK counts as success; any other result from the dialog gives False.
        rtv = (frm.SelectRoles(cont, usercode) = System.Windows.Forms.DialogResult.OK)
        frm = Nothing
        Return rtv
    End Function

#Region "解析字段"
    Public Function ConvertCodesToNames(s As String) As String
        Dim ss() As String
        Dim Itm As String
        Dim s1 As String = ""
        ss = Split(s, ",")
        Dim i As Integer
        For i = 0 To UBound(ss)
            ' Each item is a number added to the resource base 36303, so "1,2" becomes
            ' LocalizeText(36304) and LocalizeText(36305) joined by a comma. An empty or
            ' non-numeric item makes CDbl throw.
            Itm = DpiScaler.LocalizeText(36303 + CDbl(ss(i)))
            s1 = s1 & "," & Itm
        Next
        If Len(s1) > 0 Then
            ' Removes the leading comma that the loop adds before the first item.
            s1 = Mid(s1, 2)
        End If
        ConvertCodesToNames = s1
    End Function
    '解析字段作为属性
    Public Function BuildFieldXml(fldName As String, isFldCName As Boolean) As String
        Dim allFlds As String
        ' An unknown fldName gives an empty list. Split turns that into one empty item, so the
        ' result holds a single empty c element.
        allFlds = GetDefaultFieldList(fldName)
        Dim sDoc As New Xml.XmlDocument
        Dim sId As Xml.XmlElement, EleRoot As Xml.XmlElement
        Dim sFlds() As String
        Dim iMin As Integer, iMax As Integer
        Dim i As Integer
        sFlds = Split(allFlds, ",")
        iMin = 0 : iMax = UBound(sFlds)
        ' For "report" the result is <field
        ' name="report"><c>lockstate</c><c>datatable</c></field>, with a fldName display-name
        ' attribute on each c when isFldCName is set. The root is never attached to sDoc; OuterXml
        ' is read from it directly.
        EleRoot = sDoc.CreateElement("field")
        EleRoot.SetAttribute("name", fldName)
        For i = iMin To iMax
            sId = sDoc.CreateElement("c")
            sId.InnerText = sFlds(i)
            If isFldCName Then
                sId.SetAttribute("fldName", SelectionDialogs.GetFieldDisplayName(sFlds(i)))
            End If
            EleRoot.AppendChild(sId)
        Next i
        BuildFieldXml = EleRoot.OuterXml
        sDoc = Nothing
        EleRoot = Nothing
        sId = Nothing
    End Function

    Public Function GetDefaultFieldList(ByVal tObj As String) As String
        Dim rst As String = ""
        Select Case tObj
            Case "report"
                rst = "lockstate,datatable"
            Case "works"
                rst = "tName,CreByName,CreDate,wiDesc,dlDate,ComDate,ComByName_A"
            Case "work"
                rst = "CreByName,CreDate,ComDate,datatable"
            Case "workings"
                rst = "tName,CreByName,CreDate,wiDesc,dlDate"
            Case "working"
                rst = "CreByName,CreDate,dlDate,datatable"
        End Select
        GetDefaultFieldList = rst
    End Function

#End Region

    Public Function ShowTaskDialog(ByRef taskTo As cWfTask, ByVal canAttch As Boolean, Optional vDesc As String = "", Optional Istemp As Boolean = False) As Boolean
        '存放返回值
        Dim isOk As Boolean
        ' A TType below 3 opens the regular task dialog, exactly 3 opens the joint editor, and
        ' anything above 3 opens the task-name dialog. Only the joint editor receives Istemp.
        If (taskTo.TType < 3) Then
            '常规任务
            Dim frmObj As New WorkflowTaskDialog
            isOk = (frmObj.ShowForTask(taskTo, canAttch, vDesc) = System.Windows.Forms.DialogResult.OK)
            frmObj = Nothing
        ElseIf (taskTo.TType = 3) Then
            '任务模板，涉及下一环节应该按照环节的类型匹配
            Dim frmPro As New WfJointDialog
            isOk = (frmPro.ShowJointEditor(taskTo, canAttch, vDesc, Istemp) = System.Windows.Forms.DialogResult.OK)
            frmPro = Nothing
        Else
            Dim frmTemp As New TaskNameDialog
            isOk = (frmTemp.ShowForTask(taskTo, canAttch, vDesc) = System.Windows.Forms.DialogResult.OK)
            frmTemp = Nothing
        End If
        Return isOk
    End Function

    Public Function ShowLinkDialog(ByRef Link As cWfLink, ByVal wiId As String, ByVal bNextSTModel As Boolean, ByVal iMode As Integer, ByRef fclr As System.Drawing.Color) As Boolean
        Dim isOk As Boolean
        Dim frm As New WorkflowLinkDialog
        isOk = (frm.ShowEditor(Link, wiId, bNextSTModel, iMode, fclr) = System.Windows.Forms.DialogResult.OK)
        frm = Nothing
        Return isOk
    End Function

    Public Sub ShowNoticeDialog(wiDesc As String, bRead As Boolean, dlDate As String)
        Dim frmcTask As New ReferenceInfoDialog
        frmcTask.ShowReferences(wiDesc, bRead, dlDate)
        frmcTask = Nothing
    End Sub

    Public Function ShowTableSettingsDialog(rpt As ESRtTable, ByVal i As Integer) As Boolean
        Dim frm As New FieldLinkDialog
        Dim rtv As Boolean = (frm.ShowFor(rpt, i) = System.Windows.Forms.DialogResult.OK)
        frm = Nothing
        Return rtv
    End Function
    '[数据链接]
    Public Function ShowFieldOverlapDialog(rtt As ESRtTable, rtts As ESRtTables, ByRef fld As ESRtField) As Boolean
        Dim frm As New ComboGridDialog
        Dim rtv As Boolean = (frm.EditField(rtt, rtts, fld) = System.Windows.Forms.DialogResult.OK)
        frm = Nothing
        Return rtv
    End Function
    '[填充属性编辑窗体]
    Public Function ShowFieldImportDialog(ByVal t As String, ByRef id As Integer, ByRef Vtext As String, ByRef stdType As CESEnum_StdType, _
                                strDefault As String, _
                                ByVal defineStyle As Integer, _
                                ByVal addListItems As Generic.Dictionary(Of Integer, String), _
                                ByRef sStyle As String _
                                ) As Boolean
        Dim frm As New FieldStandardDialog
        Dim rtv As Boolean = (frm.ShowEditor(t, id, Vtext, stdType, strDefault, defineStyle, addListItems, sStyle) = System.Windows.Forms.DialogResult.OK)
        frm = Nothing
        Return rtv
    End Function

End Module
