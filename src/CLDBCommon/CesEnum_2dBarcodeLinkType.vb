Namespace CLDBCommon
    ''' <summary>How a filled 2D barcode links its sub-table rows.</summary>
    Public Enum CesEnum_2dBarcodeLinkType
        Advance = 0
        MustChoose = 1
        SubTabbleIdNo = 1
    End Enum
End Namespace
