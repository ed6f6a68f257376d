Namespace CLDBCommon
    ''' <summary>
    ''' Type of a workflow task. The task dialog offers Exec, View and (for a transfer task) Start;
    ''' a drawn node keeps its toolbar style as type from the joint on (3 join, 4 entry, 6 end).
    ''' </summary>
    Public Enum CESEnum_wfTaskType
        Exec = 0
        eNormal = 0
        eStart = 0
        View = 1
        Deal_Flow = 1
        CESE_Form = 1
        ''' <summary>转添任务: starts a task of another workflow.</summary>
        Start = 2
        eEnd = 2
        Outside_Infr = 2
        eJoint = 3
        eIn = 4
        wfTT_log = 6
    End Enum
End Namespace
