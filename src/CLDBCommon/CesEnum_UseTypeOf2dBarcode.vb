Namespace CLDBCommon
    ''' <summary>What a field bound to a 2D barcode does with it.</summary>
    Public Enum CesEnum_UseTypeOf2dBarcode
        Fill = 0
        SaveImage = 1
        Single_G1_H8W18 = 2
    End Enum
End Namespace
