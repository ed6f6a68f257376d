Imports System.Drawing.Printing

' Stand-in for the print engine's preview control ESPrinter3.ctlPrinter, which lays a filled Excel
' form out on paper and cannot be had here. This one takes what it is handed (the form, record,
' print-property and shape XML, the options "copies,range,sheet|print"), lists their texts on
' pages, shows the pages and prints them through System.Drawing.Printing.
Namespace ESPrinter3
    Public Class ctlPrinter
        Inherits UserControl

        Private Const LinesPerPage As Integer = 50
        Private ReadOnly _bar As New ToolStrip With {.Name = "bar", .Dock = DockStyle.Top}
        Private ReadOnly _view As New FlowLayoutPanel With {.Name = "view", .Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = Color.DimGray}
        Private ReadOnly _status As New ToolStripLabel With {.Name = "status"}
        Private _pages As New List(Of List(Of String))
        Private _printed As Boolean

        ''' <summary>Raised when the user closes the preview or a direct print has finished.</summary>
        Public Event OnExit As EventHandler

        Public Property App As EsPrintPrapareApp
        Public Property TpXml As String = ""
        Public Property RcXml As String = ""
        Public Property PropXml As String = ""
        Public Property Options As String = ""
        Public Property ShapeXml As String = ""
        Public Property PrinterName As String = ""
        Public Property RootPath As String = ""
        Public Property OpStackXml As String = ""
        Public Property ImgShape As Image

        ''' <summary>True once the pages went to the printer.</summary>
        Public ReadOnly Property Printed As Boolean
            Get
                Return _printed
            End Get
        End Property

        ''' <summary>The number of laid-out pages.</summary>
        Public ReadOnly Property PageCount As Integer
            Get
                Return _pages.Count
            End Get
        End Property

        Public Sub New()
            _bar.Items.Add(New ToolStripButton("Print", Nothing, Sub() PrintPages()) With {.Name = "btnPrint"})
            _bar.Items.Add(New ToolStripButton("Close", Nothing, Sub() RaiseEvent OnExit(Me, EventArgs.Empty)) With {.Name = "btnClose"})
            _bar.Items.Add(_status)
            Controls.Add(_view)
            Controls.Add(_bar)
        End Sub

        ''' <summary>Lays the pages out and shows them; with the print flag ("|1") prints at once and exits.</summary>
        Public Sub KickOff()
            Dim lines As New List(Of String)
            For Each x As String In New String() {TpXml, RcXml, PropXml, ShapeXml}
                AddTexts(x, lines)
            Next
            _pages = New List(Of List(Of String))
            For i As Integer = 0 To Math.Max(lines.Count - 1, 0) Step LinesPerPage
                _pages.Add(lines.GetRange(i, Math.Min(LinesPerPage, lines.Count - i)))
            Next
            _view.Controls.Clear()
            For i As Integer = 0 To _pages.Count - 1
                Dim bmp As New Bitmap(827, 1169)
                Using g As Graphics = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    DrawPage(g, New Rectangle(60, 60, 707, 1049), i)
                End Using
                _view.Controls.Add(New PictureBox With {.Image = bmp, .Size = bmp.Size, .Margin = New Padding(10)})
            Next
            _status.Text = _pages.Count & " page(s)"
            If OptionPart(1) = "1" Then
                PrintPages()
                If _printed Then RaiseEvent OnExit(Me, EventArgs.Empty)
            End If
        End Sub

        ''' <summary>Prints the pages (copies and "start-end" range from Options) on PrinterName or the default printer.</summary>
        Public Sub PrintPages()
            Try
                Using doc As New PrintDocument
                    If PrinterName <> "" Then doc.PrinterSettings.PrinterName = PrinterName
                    Dim opt() As String = Split(OptionPart(0), ",")
                    If Val(opt(0)) > 0 Then doc.PrinterSettings.Copies = CShort(Val(opt(0)))
                    Dim first As Integer = 0, last As Integer = _pages.Count - 1
                    If opt.Length > 1 AndAlso opt(1).Contains("-") Then
                        first = Math.Max(CInt(Val(Split(opt(1), "-")(0))) - 1, 0)
                        last = Math.Min(CInt(Val(Split(opt(1), "-")(1))) - 1, last)
                    End If
                    Dim pg As Integer = first
                    AddHandler doc.PrintPage, Sub(s, e)
                                                  DrawPage(e.Graphics, e.MarginBounds, pg)
                                                  pg += 1
                                                  e.HasMorePages = pg <= last
                                              End Sub
                    If first <= last Then doc.Print()
                End Using
                _printed = True
                _status.Text = "Printed"
            Catch ex As Exception
                _status.Text = "Not printed: " & ex.Message
            End Try
        End Sub

        Private Function OptionPart(ByVal i As Integer) As String
            Dim p() As String = Split(Options & "", "|")
            Return If(i < p.Length, p(i), "")
        End Function

        Private Sub DrawPage(ByVal g As Graphics, ByVal r As Rectangle, ByVal i As Integer)
            If i = 0 AndAlso ImgShape IsNot Nothing Then g.DrawImage(ImgShape, r.Right - ImgShape.Width, r.Top)
            Using f As New Font(FontFamily.GenericSansSerif, 10)
                Dim y As Single = r.Top
                For Each s As String In _pages(i)
                    g.DrawString(s, f, Brushes.Black, New RectangleF(r.Left, y, r.Width, f.Height))
                    y += f.Height + 2
                Next
                g.DrawString((i + 1) & " / " & _pages.Count, f, Brushes.Gray, r.Left + r.Width \ 2, r.Bottom)
            End Using
        End Sub

        ''' <summary>The texts of an XML string (element text and attribute values), or its raw lines.</summary>
        Private Shared Sub AddTexts(ByVal xml As String, ByVal lines As List(Of String))
            If String.IsNullOrEmpty(xml) Then Exit Sub
            Try
                Dim d As New System.Xml.XmlDocument With {.XmlResolver = Nothing}
                d.LoadXml(xml)
                For Each n As System.Xml.XmlNode In d.SelectNodes("//*")
                    Dim t As String = ""
                    For Each a As System.Xml.XmlAttribute In n.Attributes
                        t &= a.Name & "=" & a.Value & "  "
                    Next
                    If n.ChildNodes.Count = 1 AndAlso TypeOf n.FirstChild Is System.Xml.XmlText Then t &= n.InnerText
                    If t <> "" Then lines.Add(n.Name & ": " & t)
                Next
            Catch ex As System.Xml.XmlException
                lines.AddRange(Split(xml, vbLf))
            End Try
        End Sub
    End Class
End Namespace
