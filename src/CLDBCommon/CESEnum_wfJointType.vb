Namespace CLDBCommon
    ''' <summary>When a route after a countersign task is taken: all done, or a number of them.</summary>
    Public Enum CESEnum_wfJointType
        JointType_AllTaskDone = 0
        JointType_AsConditionItem = 1
    End Enum
End Namespace
