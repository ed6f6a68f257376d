Namespace ObtaTor
    ''' <summary>How a field's link opens its template (the items of the open-type combo, 0-4).</summary>
    Public Enum CESEnum_linkOpenType
        OpenNewCase = 0
        NoAuto = 2
    End Enum
End Namespace
