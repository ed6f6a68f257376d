Namespace ClESRule
    ''' <summary>
    ''' Kind of a formula (rule). The numbers are those the rule grids caption (frmDgn_OpGrp).
    ''' </summary>
    Public Enum Enum_RuleType
        RT_GetData = 0
        Gen = 0
        CheckType_Formula = 0
        RT_ModiData = 1
        RT_NewRtf = 2
        NewPolicy = 2
        RT_AppendDt = 3
        RT_DeleteDt = 4
        RT_NewSMS = 5
        RT_NewEMail = 6
        RT_Clear = 7
        RT_CADReader = 9
        RT_GetApproval = 11
        RT_NewWord = 12
        RT_OpenApi_Get = 13
        RT_OpenApi_Call = 14
        RT_SetUser = 15
        RT_GetSqlData = 16
        RT_ExecSql = 17
    End Enum
End Namespace
