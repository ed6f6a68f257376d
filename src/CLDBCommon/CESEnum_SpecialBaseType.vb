Namespace CLDBCommon
    ''' <summary>Special kinds of a field's value that can bind properties (media, maps, places).</summary>
    Public Enum CESEnum_SpecialBaseType
        None = 0
        cplBaseLOCVIDEO = 1
        cplBaseLOCAUDIO = 2
        cplBasePICFiles = 3
        cplBaseMAP = 4
        cplBaseGeoPoint = 5
    End Enum
End Namespace
