Namespace CLDBCommon
    ''' <summary>Where a data domain or a file lives.</summary>
    Public Enum CESEnum_LocType
        Core = 0
        esLoc_Master = 0
        Other = 1
        cplLocalFiles = 2
        cplNetFiles = 3
    End Enum
End Namespace
