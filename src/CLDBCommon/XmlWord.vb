Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace CLDBCommon
    ''' <summary>
    ''' Fills a Word template (.docx) with data. A placeholder is a field name in braces, {Name}.
    ''' Data sets keyed "table|style": style 1 (one record) replaces the placeholders anywhere in
    ''' the document; other styles repeat each table row holding one of their placeholders once
    ''' per record.
    ''' </summary>
    Public Class XmlWord

        ''' <summary>
        ''' Writes the document of rt filled with data to file. Returns 0, -1 for a .doc template
        ''' (only .docx can be filled) and -2 for PDF output (no converter here).
        ''' </summary>
        Public Shared Function FillDataToWord(ByVal rt As ESTmpWord, ByVal data As Dictionary(Of String, Dictionary(Of String, Object)), ByVal file As String, ByVal conn As ESCore3.CESTypeConnState, Optional ByVal overwrite As Boolean = True) As Integer
            If rt.FileFormat = 1 Then Return -1
            If rt.ExportFileType = CESEnum_ExportFileType.Pdf Then Return -2
            Dim repo As New ESTmpWordRepo
            repo.Connect(conn)
            Dim src As String = ""
            If Not repo.GetTmpFile(rt.RtId, src, "docx", rt.FileFormat, True) Then Throw New InvalidOperationException(repo.ErrDescription)
            If src = "" Then Throw New IO.FileNotFoundException("模板 " & rt.RtName & " 没有Word文件")
            IO.File.Copy(src, file, overwrite)
            Using doc As WordprocessingDocument = WordprocessingDocument.Open(file, True)
                Dim body As W.Body = doc.MainDocumentPart.Document.Body
                For Each kv As KeyValuePair(Of String, Dictionary(Of String, Object)) In data
                    Dim style As Integer = CInt(Val(kv.Key.Substring(kv.Key.LastIndexOf("|"c) + 1)))
                    If style <= 1 Then
                        Dim one As New Dictionary(Of String, String)
                        For Each f As KeyValuePair(Of String, Object) In kv.Value
                            Dim l As ArrayList = TryCast(f.Value, ArrayList)
                            one(f.Key) = If(l Is Nothing OrElse l.Count = 0, "", Text(TryCast(l(0), WordData)))
                        Next
                        Replace(body, one)
                        For Each h As HeaderPart In doc.MainDocumentPart.HeaderParts : Replace(h.Header, one) : Next
                        For Each ft As FooterPart In doc.MainDocumentPart.FooterParts : Replace(ft.Footer, one) : Next
                    Else
                        FillRows(body, kv.Value)
                    End If
                Next
                doc.MainDocumentPart.Document.Save()
            End Using
            Return 0
        End Function

        ''' <summary>The text of one value: dates by TimeFmt, others by DataFormat when given.</summary>
        Private Shared Function Text(ByVal d As WordData) As String
            If d Is Nothing OrElse d.Val Is Nothing OrElse IsDBNull(d.Val) Then Return ""
            If d.BaseType = CESEnum_BaseType.TimePtr AndAlso IsDate(d.Val) Then
                Select Case d.TimeFmt
                    Case CESEnum_TimeFmt.PureDate : Return CDate(d.Val).ToString("yyyy-MM-dd")
                    Case CESEnum_TimeFmt.PureTime : Return CDate(d.Val).ToString("HH:mm:ss")
                    Case Else : Return CDate(d.Val).ToString("yyyy-MM-dd HH:mm:ss")
                End Select
            End If
            If d.DataFormat <> "" AndAlso IsNumeric(d.Val) Then Return Format(CDbl(d.Val), d.DataFormat)
            Return CStr(d.Val)
        End Function

        ''' <summary>Replaces {name} by its value in every paragraph under root (the runs of a changed paragraph are merged into its first).</summary>
        Private Shared Sub Replace(ByVal root As DocumentFormat.OpenXml.OpenXmlElement, ByVal values As Dictionary(Of String, String))
            For Each p As W.Paragraph In root.Descendants(Of W.Paragraph)().ToList()
                Dim ts As List(Of W.Text) = p.Descendants(Of W.Text)().ToList()
                If ts.Count = 0 Then Continue For
                Dim s As String = String.Concat(ts.Select(Function(t) t.Text))
                If s.IndexOf("{"c) < 0 Then Continue For
                Dim n As String = s
                For Each v As KeyValuePair(Of String, String) In values
                    n = Microsoft.VisualBasic.Replace(n, "{" & v.Key & "}", v.Value, 1, -1, CompareMethod.Text)
                Next
                If n = s Then Continue For
                ts(0).Text = n
                ts(0).Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve
                For i As Integer = 1 To ts.Count - 1 : ts(i).Text = "" : Next
            Next
        End Sub

        ''' <summary>Repeats each table row holding a placeholder of fields once per record.</summary>
        Private Shared Sub FillRows(ByVal body As W.Body, ByVal fields As Dictionary(Of String, Object))
            Dim n As Integer = 0
            For Each f As Object In fields.Values
                Dim l As ArrayList = TryCast(f, ArrayList)
                If l IsNot Nothing Then n = Math.Max(n, l.Count)
            Next
            For Each row As W.TableRow In body.Descendants(Of W.TableRow)().ToList()
                Dim s As String = row.InnerText
                If Not fields.Keys.Any(Function(k) s.IndexOf("{" & k & "}", StringComparison.OrdinalIgnoreCase) >= 0) Then Continue For
                For i As Integer = 0 To n - 1
                    Dim one As New Dictionary(Of String, String)
                    For Each f As KeyValuePair(Of String, Object) In fields
                        Dim l As ArrayList = TryCast(f.Value, ArrayList)
                        one(f.Key) = If(l Is Nothing OrElse i >= l.Count, "", Text(TryCast(l(i), WordData)))
                    Next
                    Dim copy As W.TableRow = CType(row.CloneNode(True), W.TableRow)
                    Replace(copy, one)
                    row.Parent.InsertBefore(copy, row)
                Next
                row.Remove()
            Next
        End Sub
    End Class
End Namespace
