Namespace CLDBCommon
    ''' <summary>Deadline of a task: none, a span from receipt, a fixed time, a period, or a field.</summary>
    Public Enum CESEnum_wfdlType
        None = 0
        WfdlType_NoM = 0
        eNone = 0
        Days = 1
        WfdlType_TmFromR = 1
        eOffSet = 1
        Time = 2
        WfdlType_Tm = 2
        eTime = 2
        Year = 3
        WfdlType_TmFromTm = 3
        eDT = 3
        WfdlType_Field = 4
        eFld = 4
    End Enum
End Namespace
