Namespace CLDBCommon
    ''' <summary>How the file made from a Word template is named.</summary>
    Public Enum CESEnum_TmpWordNamingRule
        Date_SNo = 0
    End Enum
End Namespace
