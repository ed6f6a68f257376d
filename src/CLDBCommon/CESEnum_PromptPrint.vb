Namespace CLDBCommon
    ''' <summary>Print prompt after saving; the values equal the positions of the prompt combo.</summary>
    Public Enum CESEnum_PromptPrint
        PP_NoPrint = 0
        CESEnum_PromptNone = 0
        PP_NormalPrint = 1
        PP_SpecialPrint = 2
    End Enum
End Namespace
