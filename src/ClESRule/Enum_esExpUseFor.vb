Namespace ClESRule
    ''' <summary>
    ''' What an expression is written for; the editor offers the variable groups of each use.
    ''' Names written differently by the callers share one value.
    ''' </summary>
    Public Enum Enum_esExpUseFor
        esEXPUSE_4DB = 1
        esEXPUSE_4REP = 2
        esEXPUSE_4Format = 3
        esEXPUSE_4OWC = 4
        esEXPUSE_4OmigaChart = 5
        esEXPUSE_4Sort = 6
        General = 7
        esEXPUSE_4calcu_group = 8
        esEXPUSE_4ColCalculu_CSTMLabel = 9
        esExUse_4FilterMapping = 10
        esEsExUse_4FieldMapping = 11
        esEXPUSER_SearchScheme_InputValue = 12
        esEXPUSER_SearchScheme_Join = 13
        esEsUse_Answer_Validate = 14
        esEsUse_JobFlow_EventScript = 15
        CESEnum_esExpUseFor_Flow = 15
        CanDo_WfStop = 15
        esEXPUSE_4DB_WebApi = 16
        esEsUse_IO_DoubleCheck = 17
        DataFilter = 18
        esExpUseForDtFilter = 18
        TableFilter = 18
        esArray = 18
        ViewFilter = 19
        ViewField = 20
        Enum_FormulaField = 20
        g_ciExpUseFor_TmpLckDuBackground = 21
        g_ciExpUseFor_TmpHidDuBackground = 22
        EXP4LockDeleteTmp = 23
        Exp_NotNullCond = 24
        FldLinkCond = 25
        ForCRtFldCondition = 26
        Attch = 27
    End Enum
End Namespace
