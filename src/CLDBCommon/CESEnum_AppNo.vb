Namespace CLDBCommon
    ''' <summary>The application a log entry comes from.</summary>
    Public Enum CESEnum_AppNo
        ExcelApp = 0
        WordApp = 1
    End Enum
End Namespace
