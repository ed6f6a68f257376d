' Builds XML describing which columns a form shows. The result is a "field" element named after
' the form, with one "c" child per column, optionally tagged with a localized label looked up from
' a numeric code. GetFieldElement reads the user's saved column XML from the session and picks the
' entry for this form. A saved entry is rebuilt by AddFieldColumns so its labels are current.
' Otherwise BuildFieldXml produces the form's full default list from GetFieldNames. Option Compare
' Text makes plain string comparisons here case-insensitive.
Option Compare Text
Namespace ObtaTor
Public Class userDisplayCols
    Friend Shared Function BuildFieldXml(ByVal fm As String, ByVal withFieldName As Boolean) As String
        Dim ay() As String
        Dim i As Integer
        Dim u As Integer
        Dim docu As New Xml.XmlDocument
        Dim fmFld As Xml.XmlElement
        Dim col As Xml.XmlElement
        Dim s As String = GetFieldNames(fm)
        ' For an unknown form the list is empty, and VB's Split then returns one empty element, so
        ' a single empty "c" still gets built.
        ay = Split(s, ",")
        u = UBound(ay)
        fmFld = docu.CreateElement("field")
        fmFld.SetAttribute("name", fm)
        For i = 0 To u
            col = docu.CreateElement("c")
            col.InnerText = ay(i)
            If withFieldName Then
                ' The attribute holds the localized label text, not the column name.
                col.SetAttribute("fldName", GetFieldId(ay(i)))
            End If
            fmFld.AppendChild(col)
        Next
        BuildFieldXml = fmFld.OuterXml
        fmFld = Nothing
        col = Nothing
        If IsArray(ay) Then Erase ay
    End Function
    '构造字段的ls_string代号
    Friend Shared Function GetFieldId(ByVal fld As String) As String
        Dim fldNo As Integer
        Dim fldValue As String = UCase(fld)

        ' Input is upper-cased, so "CreDate" matches "CREDATE", giving 5405 and then
        ' LocalizeText("5405"). Unlisted names fall to code 0.
        Select Case fldValue
            Case "DATATABLE" : fldNo = 5409

            Case "LOCKSTATE" : fldNo = 5410

            Case "LSTFILLERNAME" : fldNo = 5411

            Case "FILLDATE" : fldNo = 5412

            Case "FILLUSERNAME" : fldNo = 5413

            Case "FILLDEPTNAME" : fldNo = 5414

            Case "RCDESC" : fldNo = 5427

            Case "PRINTTIME" : fldNo = 5423

            Case "LSTFILLDATE" : fldNo = 5424

            Case "REPLACERNAME_LSTFILL" : fldNo = 5425

            Case "TNAME" : fldNo = 5403

            Case "CREBYNAME" : fldNo = 5404

            Case "CREDATE" : fldNo = 5405

            Case "WIDESC" : fldNo = 5406

            Case "DLDATE" : fldNo = 5407

            Case "COMDATE" : fldNo = 5408

            Case "COMBYNAME_A" : fldNo = 5425

            Case "PRINTFREQUENCY" : fldNo = 5426

            Case Else : fldNo = 0
        End Select

        GetFieldId = DpiScaler.LocalizeText(CStr(fldNo))
    End Function
    '某一表的字段
    Friend Shared Function GetFieldNames(ByVal frmName As String) As String
        Dim s As String = String.Empty
        ' Under Option Compare Text, "Report" also matches "report". Unknown forms return an empty
        ' string.
        Select Case frmName
            Case "report"
                s = "lockstate,datatable"
            Case "works"
                s = "tName,CreByName,CreDate,wiDesc,dlDate,ComDate,ComByName_A"
            Case "work"
                s = "CreByName,CreDate,ComDate,datatable"
            Case "workings"
                s = "tName,CreByName,CreDate,wiDesc,dlDate"
            Case "working"
                s = "CreByName,CreDate,dlDate,datatable"
        End Select
        GetFieldNames = s
    End Function

    '取用户已经存储的字段，没有存过则返回所有字段
    Friend Shared Function GetFieldElement(ByVal frmName As String, Optional ByVal colNameMode As String = "") As String
        ' Any failure, such as malformed saved XML, makes the function return an empty string.
        On Error GoTo L1
        Dim ele As System.Xml.XmlElement = Nothing
        Dim ae As System.Xml.XmlElement = Nothing
        Dim doc As Xml.XmlDocument

        Dim tmpfld As String = SessionContext.UserOption.ShowField
        doc = New Xml.XmlDocument
        If tmpfld = "" Then
            ae = doc.CreateElement("fields")
        Else
            doc.LoadXml(tmpfld)
            ae = doc.DocumentElement
        End If

        If Not ae Is Nothing Then
            ' The lookup key gets the mode as a suffix, so "works" with mode "a" searches for
            ' field[@name='works_a'].
            ele = ae.SelectSingleNode("field[@name='" & IIf(colNameMode = "", frmName, frmName & "_" & colNameMode) & "']")
        End If
        '没有找到,加上一中XML
        If ele Is Nothing Then
            ' The fallback is named with frmName alone, without the mode suffix, and always
            ' carries labels.
            doc.LoadXml(BuildFieldXml(frmName, True))
            ele = doc.DocumentElement
        Else
            ' The saved entry is rebuilt so its labels reflect the current localization.
            AddFieldColumns(ele, frmName)
        End If
        GetFieldElement = ele.OuterXml
L0:
        ele = Nothing
        ae = Nothing
        Exit Function
L1:
        GetFieldElement = ""
        Resume L0
    End Function
    ''' <summary>
    ''' Replaces the caller's element with a copy in a new document. Only "c" children are kept, in
    ''' their original order, and each gets a fresh label. The name attribute becomes formname, and
    ''' other attributes are dropped.
    ''' </summary>
    Friend Shared Sub AddFieldColumns(ByRef prefs As Xml.XmlElement, ByVal formname As String)
        Dim xe As Xml.XmlElement
        Dim newEle As Xml.XmlElement = Nothing '这是新的
        Dim dc As New Xml.XmlDocument
        newEle = dc.CreateElement("field")
        newEle.SetAttribute("name", formname)
        Dim olldEle As Xml.XmlElement
        '新框和prefs就是一一对应的
        For Each xe In prefs.ChildNodes
            If xe.Name = "c" Then
                '对于c:字段是相同的，属性相等
                olldEle = dc.CreateElement("c")
                olldEle.InnerText = xe.InnerText
                olldEle.SetAttribute("fldName", GetFieldId(xe.InnerText))
                newEle.AppendChild(olldEle)
            End If
        Next
        xe = Nothing
        prefs = newEle
    End Sub
End Class

End Namespace
