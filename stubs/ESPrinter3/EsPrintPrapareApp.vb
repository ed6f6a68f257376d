' Stand-in for the print engine library ESPrinter3 (cannot be had here): the kind of document the
' engine lays out. Only the Excel form is used.
Namespace ESPrinter3
    Public Enum EsPrintPrapareApp
        esXls = 0
    End Enum
End Namespace
