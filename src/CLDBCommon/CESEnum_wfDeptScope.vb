Namespace CLDBCommon
    ''' <summary>Departments a role of a task is taken from; 1 is the departments listed with it.</summary>
    Public Enum CESEnum_wfDeptScope
        wfDeptSpecified = 1
        wfDeptStarter = 7
    End Enum
End Namespace
