Option Compare Text
Imports ESCore.ES.DataFilter
Imports ESCore
Imports System.Xml

Namespace ObtaTor
''' <summary>
''' Shared helpers that turn filter sources into field labels, operator text and a common XML shape,
''' &lt;tabs&gt;&lt;tab id name&gt;&lt;fld id name dataType/&gt;&lt;/tab&gt;&lt;/tabs&gt;, so
''' callers can handle tables, queries and standard lists alike.
''' </summary>
Public Class DataFilterFunc

    ''' <summary>
    ''' Case-insensitive because of Option Compare Text and UCase, and an unknown name returns an
    ''' empty string. RCDESC and WIDESC share text 5427, and REPLACERNAME_LSTFILL and COMBYNAME_A
    ''' share 5425.
    ''' </summary>
    Friend Shared Function ResolveFilterLabel(ByVal fldName As String) As String
        Select Case UCase(fldName)
            Case "DATATABLE"
                ' Each branch returns a label through the numeric-id form of LocalizeText, so the
                ' wording comes from the localized text table and not from this code.
                ResolveFilterLabel = DpiScaler.LocalizeText(5409)

            Case "LOCKSTATE"
                ResolveFilterLabel = DpiScaler.LocalizeText(5410)
            Case "LSTFILLERNAME"
                ResolveFilterLabel = DpiScaler.LocalizeText(5411)
            Case "FILLDATE"
                ResolveFilterLabel = DpiScaler.LocalizeText(5412)
            Case "FILLUSERNAME"
                ResolveFilterLabel = DpiScaler.LocalizeText(5413)
            Case "FILLDEPTNAME"
                ResolveFilterLabel = DpiScaler.LocalizeText(5414)
            Case "RCDESC"
                ResolveFilterLabel = DpiScaler.LocalizeText(5427)
            Case "PRINTTIME"
                ResolveFilterLabel = DpiScaler.LocalizeText(5423)
            Case "LSTFILLDATE"
                ResolveFilterLabel = DpiScaler.LocalizeText(5424)
            Case "REPLACERNAME_LSTFILL"
                ResolveFilterLabel = DpiScaler.LocalizeText(5425)

            Case "TNAME"
                ResolveFilterLabel = DpiScaler.LocalizeText(5403)
            Case "CREBYNAME"
                ResolveFilterLabel = DpiScaler.LocalizeText(5404)
            Case "CREDATE"
                ResolveFilterLabel = DpiScaler.LocalizeText(5405)
            Case "WIDESC"
                ResolveFilterLabel = DpiScaler.LocalizeText(5427)
            Case "DLDATE"
                ResolveFilterLabel = DpiScaler.LocalizeText(5407)
            Case "COMDATE"
                ResolveFilterLabel = DpiScaler.LocalizeText(5408)
            Case "COMBYNAME_A"
                ResolveFilterLabel = DpiScaler.LocalizeText(5425)

            Case Else
                ResolveFilterLabel = ""
        End Select
    End Function

    ''' <summary>
    ''' Builds one &lt;tab&gt; per table in the collection and one &lt;fld&gt; per exported find
    ''' field. For example, two tables where only the first has a find field give "&lt;tabs
    ''' rtId=..&gt;&lt;tab id name tabstyle&gt;&lt;fld id name
    ''' dataType/&gt;&lt;/tab&gt;&lt;/tabs&gt;", and the second table is dropped.
    ''' </summary>
    Friend Shared Function ExportTabXml(ByVal tabs As ESRtTables, Optional ByVal showJustShowed As Boolean = True) As String
        ' The XmlDocument only creates elements. Nothing is attached to it, and the result is read
        ' from the detached <tabs> element through OuterXml.
        Dim fld As ESRtField, tab As ESRtTable, xUtil As New XmlDocument
        Dim xflds As XmlElement, xTabs As XmlElement, xTab As XmlElement, show As Boolean
        ' Stays empty unless at least one table keeps a field, as checked at the end.
        ExportTabXml = ""
        xTabs = xUtil.CreateElement("tabs")
        ' The rtId comes from the first table only, so the collection is expected to hold at least
        ' one table.
        xTabs.SetAttribute("rtId", tabs(0).RtId)
        For Each tab In tabs
            xTab = xUtil.CreateElement("tab")
            With xTab
                .SetAttribute("id", tab.Id)
                ' A non-empty alias wins over the table name. The same rule applies to fields
                ' below.
                .SetAttribute("name", IIf(tab.Alias.Length = 0, tab.Name, tab.Alias))
                ' The style is written as its CStr text, as is each field's BaseType below.
                .SetAttribute("tabstyle", CStr(tab.Style))
            End With

            For Each fld In tab.Fields
                show = True
                ' With the default True every find field is exported, hidden or not. Only False
                ' leaves hidden fields out.
                If showJustShowed = False Then
                    show = Not fld.Hidden
                End If

                ' Only find fields are considered at all, and the show flag then decides among
                ' them.
                If fld.IsFindFld Then
                    If show Then
                        xflds = xUtil.CreateElement("fld")
                        xTab.AppendChild(xflds)
                        With xflds
                            .SetAttribute("id", fld.Id)
                            .SetAttribute("name", IIf(fld.Alias.Length = 0, fld.Name, fld.Alias))
                            .SetAttribute("dataType", CStr(fld.BaseType))
                        End With
                    End If
                End If
            Next

            ' A table with no exported fields is left out of the result.
            If xTab.HasChildNodes Then
                xTabs.AppendChild(xTab)
            End If
        Next
        ' Returns an empty string when no table kept any field.
        If xTabs.HasChildNodes Then
            ExportTabXml = xTabs.OuterXml
        End If
    End Function


    ''' <summary>
    ''' Exports the query's own filter fields under one &lt;tab&gt; built from qry.Ds, then one
    ''' &lt;tab&gt; per sub-table in index order. Unlike ExportTabXml, tab ids and names come from
    ''' DtId and DtName with no alias rule, and there is no rtId attribute.
    ''' </summary>
    Friend Shared Function ExportQueryXml(ByVal qry As Query, Optional ByVal showJustShowed As Boolean = True) As String
        Dim xUtil As New XmlDocument, i As Integer, j As Integer, k As Integer
        Dim xflds As XmlElement, xTabs As XmlElement, xTab As XmlElement, show As Boolean, qFld As QueryField
        Dim subTab As cESQrySubTab
        ExportQueryXml = ""
        xTabs = xUtil.CreateElement("tabs")

        xTab = xUtil.CreateElement("tab")
        With xTab
            .SetAttribute("id", qry.Ds.DtId)
            .SetAttribute("name", qry.Ds.DtName)
        End With

        ' A query with FldCount 0 runs no iterations and leaves the main tab empty.
        For i = 0 To qry.FldCount - 1
            qFld = qry.Fld(i)
            show = True
            If showJustShowed = False Then
                show = Not qFld.Hidden
            End If

            If qFld.IsFilter Then
                If show Then
                    xflds = xUtil.CreateElement("fld")
                    xTab.AppendChild(xflds)
                    With xflds
                        .SetAttribute("id", qFld.FldId)
                        ' String.IsNullOrEmpty picks FldName when Alias is either Nothing or
                        ' empty.
                        .SetAttribute("name", IIf(String.IsNullOrEmpty(qFld.Alias), qFld.FldName, qFld.Alias))
                        .SetAttribute("dataType", CStr(qFld.BaseType))
                    End With
                End If
            End If
        Next

        ' If the main table has no exported field, it is dropped, so the first <tab> in the result
        ' may be a sub-table.
        If xTab.HasChildNodes Then
            xTabs.AppendChild(xTab)
        End If
        ' xTab is reused for each sub-table. By now the main tab has already been appended or
        ' dropped, so reusing it loses nothing.
        For j = 0 To qry.SubTabCount - 1
            subTab = qry.GetSubTab(j)
            xTab = xUtil.CreateElement("tab")
            With xTab
                .SetAttribute("id", subTab.DtId)
                .SetAttribute("name", subTab.DtName)
            End With
            ' The bound comes from subTab.Flds.Count, but fields are read through subTab.Fld(k),
            ' so both must index the same list.
            For k = 0 To subTab.Flds.Count - 1
                qFld = subTab.Fld(k)
                ' Sub-table fields skip hidden ones whatever showJustShowed says, unlike the main
                ' table above.
                If qFld.IsFilter AndAlso Not qFld.Hidden Then
                    xflds = xUtil.CreateElement("fld")
                    xTab.AppendChild(xflds)
                    With xflds
                        .SetAttribute("id", qFld.FldId)
                        .SetAttribute("name", IIf(String.IsNullOrEmpty(qFld.Alias), qFld.FldName, qFld.Alias))
                        .SetAttribute("dataType", CStr(qFld.BaseType))
                    End With
                End If
            Next
            If xTab.HasChildNodes Then
                xTabs.AppendChild(xTab)
            End If

        Next

        ' The result is empty only when neither the main table nor any sub-table kept a field.
        If xTabs.HasChildNodes Then
            ExportQueryXml = xTabs.OuterXml
        End If
    End Function

    ''' <summary>
    ''' Exports a standard list as a single &lt;tab&gt; from stdList.Ds. Each list field uses
    ''' DispName as its name, with no alias fallback.
    ''' </summary>
    Friend Shared Function ExportStdListXml(ByVal stdList As ESStdList) As String
        Dim xUtil As New XmlDocument, i As Integer
        Dim xflds As XmlElement, xTabs As XmlElement, xTab As XmlElement
        Dim lstFld As CESType_ListFld

        ExportStdListXml = ""
        xTabs = xUtil.CreateElement("tabs")

        xTab = xUtil.CreateElement("tab")
        With xTab
            .SetAttribute("id", stdList.Ds.DtId)
            .SetAttribute("name", stdList.Ds.DtName)
        End With
        ' Every list field is exported, with no filter or hidden check.
        For i = 0 To stdList.CountListFld - 1
            lstFld = stdList.ListFld(i)
            xflds = xUtil.CreateElement("fld")
            xTab.AppendChild(xflds)
            With xflds
                .SetAttribute("id", lstFld.FldId)
                .SetAttribute("name", lstFld.DispName)
                ' BaseType is passed straight to SetAttribute without CStr, so it relies on VB's
                ' implicit conversion to the attribute string.
                .SetAttribute("dataType", lstFld.BaseType)
            End With
        Next

        ' A list with CountListFld 0 leaves the tab childless, so the function returns an empty
        ' string.
        If xTab.HasChildNodes Then
            xTabs.AppendChild(xTab)
        End If

        If xTabs.HasChildNodes Then
            ExportStdListXml = xTabs.OuterXml
        End If
    End Function

    ''' <summary>
    ''' Queries and tables are exported with showJustShowed True, so hidden filter fields are
    ''' included. Any other object type gives an empty string.
    ''' </summary>
    Friend Shared Function ExportXml(ByVal ctl As Object) As String
        ' Dispatches on the runtime type. The checks run in order and the first match wins.
        ExportXml = ""
        If TypeOf ctl Is Query Then
            ExportXml = ExportQueryXml(CType(ctl, Query), True)
        ElseIf TypeOf ctl Is ESStdList Then
            ExportXml = ExportStdListXml(CType(ctl, ESStdList))
        ElseIf TypeOf ctl Is ESRtTables Then
            ExportXml = ExportTabXml(CType(ctl, ESRtTables), True)
        End If
    End Function

    ''' <summary>
    ''' The six relational operators map to fixed symbols that are never localized. Repeated and
    ''' count use string-keyed localized text, and every other value falls to the numeric offset
    ''' rule.
    ''' </summary>
    Friend Shared Function CompareOpText(ByVal compOp As CESEnum_CompOp) As String
        Select Case compOp
            Case CESEnum_CompOp.CESEnum_CompOp_eq
                CompareOpText = "="

            Case CESEnum_CompOp.CESEnum_CompOp_ne
                CompareOpText = "<>"

            Case CESEnum_CompOp.CESEnum_CompOp_gt
                CompareOpText = ">"

            Case CESEnum_CompOp.CESEnum_CompOp_ge
                CompareOpText = ">="

            Case CESEnum_CompOp.CESEnum_CompOp_lt
                CompareOpText = "<"

            Case CESEnum_CompOp.CESEnum_CompOp_le
                CompareOpText = "<="

            Case CESEnum_CompOp.CESEnum_CompOp_Repeated
                ' Uses the LocalizeText overload that takes a string key and a default text,
                ' unlike the numeric-id calls elsewhere in this class.
                CompareOpText = DpiScaler.LocalizeText("R27549", "重复值")

            Case CESEnum_CompOp.CESEnum_CompOp_count
                CompareOpText = DpiScaler.LocalizeText("R27559", "计数")
            Case Else
                ' Any other operator maps to a text number offset from 7, e.g. compOp 7 gives
                ' 27519 and compOp 9 gives 27521. New enum members therefore need a matching text
                ' number.
                CompareOpText = DpiScaler.LocalizeText(27519 + compOp - 7)

        End Select
    End Function
End Class
End Namespace
