' Stand-in for the cloud text-recognition service: one line item of a recognised VAT invoice.
Namespace ExcelAlgorithm
    Public Class VatInvoiceItem
        Public LineNo As String = ""
        Public Name As String = ""
        Public Spec As String = ""
        Public Unit As String = ""
        Public Quantity As String = ""
        Public UnitPrice As String = ""
        Public AmountWithoutTax As String = ""
        Public TaxRate As String = ""
        Public TaxAmount As String = ""
    End Class
End Namespace
