Namespace ObtaTor
    ''' <summary>Properties of a file, media or map field that can be written into another field (rows of the bind grid).</summary>
    Public Enum FldPropType
        Type_FileName = 0
        Type_FileExt = 1
        Type_FileSize = 2
        Type_ModifyTime = 3
        Type_MD5 = 4
        Type_Base64_Data = 5
        Type_LON_Data = 6
        Type_LAT_DATA = 7
    End Enum
End Namespace
