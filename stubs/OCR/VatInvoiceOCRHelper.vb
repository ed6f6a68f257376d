' Stand-in for the cloud text-recognition service (VAT invoices), which cannot be had here. It does
' not read the image: it reads the text file beside it (<file>.txt), whose "name=value" lines are the
' header fields and whose lines "|no|name|spec|unit|qty|price|amount|rate|tax" are the line items.
' Without that file the result carries an error, as the service gives for an unreadable invoice.
Namespace ExcelAlgorithm
    Public Class VatInvoiceOCRHelper
        Private ReadOnly mId As String, mKey As String

        Public Sub New(ByVal secretId As String, ByVal secretKey As String)
            mId = secretId : mKey = secretKey
        End Sub

        Public Function ReadVatInvoiceOCR(ByVal path As String, ByVal isPdf As Boolean, ByVal page As Integer) As OCRInfo
            Dim info As New OCRInfo
            Dim txt As String = path & ".txt"
            If Not IO.File.Exists(txt) Then
                info.Error = "no text found in " & IO.Path.GetFileName(path)
                Return info
            End If
            For Each line As String In IO.File.ReadAllLines(txt)
                If line.StartsWith("|") Then
                    Dim p() As String = (line & "||||||||||").Substring(1).Split("|"c)
                    info.Items.Add(New VatInvoiceItem With {.LineNo = p(0), .Name = p(1), .Spec = p(2), .Unit = p(3), .Quantity = p(4), .UnitPrice = p(5), .AmountWithoutTax = p(6), .TaxRate = p(7), .TaxAmount = p(8)})
                ElseIf line.Contains("=") Then
                    info.Infos(line.Substring(0, line.IndexOf("="c))) = line.Substring(line.IndexOf("="c) + 1)
                End If
            Next
            Return info
        End Function

        ''' <summary>The caption of a line-item value (the service names them in English).</summary>
        Public Shared Function VatDetialTrans(ByVal name As String) As String
            Return name
        End Function
    End Class
End Namespace
