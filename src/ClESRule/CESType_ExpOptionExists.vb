Namespace ClESRule
    ''' <summary>Which variable groups the expression editor offers besides tables and functions.</summary>
    Public Structure CESType_ExpOptionExists
        Public hasDT_SysVar_Rep As Boolean
        Public hasInputVar As Boolean
        Public hasSysVar_Rep As Boolean
        Public hasSysVar_User As Boolean
        Public hasSysVar_CurrentForm As Boolean
        Public hasSysVar_WebApi As Boolean
    End Structure
End Namespace
