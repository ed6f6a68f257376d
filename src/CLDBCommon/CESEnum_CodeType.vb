Namespace CLDBCommon
    ''' <summary>Barcode symbologies of a 2D-barcode model, as stored in its CodeType.</summary>
    Public Enum CESEnum_CodeType
        enuType_QRCODE = 1
        enuType_PDF417 = 2
        enuType_DataMatrix = 3
        enuType_Code128 = 4
        enuType_Code39 = 5
        enuType_ITF = 6
        enuType_EAN13 = 7
        enuType_Code39_Extended = 8
    End Enum
End Namespace
