Namespace CLDBCommon
    ''' <summary>System variables an auto-id part can hold (values of the editor's dropdown).</summary>
    Public Enum CESEnum_IdSysVar
        DeptNo = 1
        DeptName = 2
        OrgName = 8
        UserName = 9
        UserAccount = 10
    End Enum
End Namespace
