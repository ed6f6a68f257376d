Namespace CLDBCommon
    ''' <summary>Files a template (or a Word template) exports to.</summary>
    Public Enum CESEnum_ExportFileType
        EXT_ExcellOnly = 0
        EXT_WordOnly = 1
        EXT_2FileType = 2
        Docx = 10
        Doc = 11
        Pdf = 12
    End Enum
End Namespace
