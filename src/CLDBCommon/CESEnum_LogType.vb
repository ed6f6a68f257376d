Namespace CLDBCommon
    ''' <summary>Kind of a log entry.</summary>
    Public Enum CESEnum_LogType
        Operation = 0
        [Error] = 1
    End Enum
End Namespace
