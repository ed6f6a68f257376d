Namespace CLDBCommon
    ''' <summary>Source of a form control's items: a data table or a fixed value list.</summary>
    Public Enum CESEnum_StdDetailDsType
        SpecDetail = 0
        DicValue = 1
    End Enum
End Namespace
