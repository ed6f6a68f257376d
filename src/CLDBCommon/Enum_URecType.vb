Namespace CLDBCommon
    ''' <summary>Kinds of a user's recent-items lists.</summary>
    Public Enum Enum_URecType
        模板 = 1
        Tmp = 1
        TmpFill = 2
        E_RT_TmpCurFill = 2
        Tmpls_UrlId = 3
        rcdUseFldLinkTo = 4
    End Enum
End Namespace
