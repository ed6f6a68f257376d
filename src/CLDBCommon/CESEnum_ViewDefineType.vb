Namespace CLDBCommon
    ''' <summary>How a view is defined; the numbers are the items of the editor's mode box.</summary>
    Public Enum CESEnum_ViewDefineType
        Simple = 0
        Union = 1
        DirectSql = 2
    End Enum
End Namespace
