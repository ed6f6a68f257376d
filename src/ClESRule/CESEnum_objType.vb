Namespace ClESRule
    ''' <summary>Kind of object an expression belongs to.</summary>
    Public Enum CESEnum_objType
        esPR_Template = 0
        esPR_ReportSchema = 1
    End Enum
End Namespace
