' Stand-in for the cloud text-recognition service (VAT invoices), which cannot be had here: the result of one recognition.
Namespace ExcelAlgorithm
    Public Class OCRInfo
        Public [Error] As String = ""
        Public Infos As New Dictionary(Of String, String)
        Public Items As New List(Of VatInvoiceItem)
    End Class
End Namespace
