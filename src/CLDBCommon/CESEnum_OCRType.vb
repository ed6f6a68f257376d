Namespace CLDBCommon
    ''' <summary>Kinds of text recognition; T0 is the VAT invoice.</summary>
    Public Enum CESEnum_OCRType
        T0 = 0
    End Enum
End Namespace
