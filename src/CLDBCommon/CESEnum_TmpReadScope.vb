Namespace CLDBCommon
    ''' <summary>Which filled forms of a template a right lets its holder read.</summary>
    Public Enum CESEnum_TmpReadScope
        CESEnum_TmpReadScope_Personal = 0
        CESEnum_TmpReadScope_SameDeptExBelow = 1
        CESEnum_TmpReadScope_SameDeptInBelow = 2
        CESEnum_TmpReadScope_AllDept = 3
        tmpRead_AllDataAdminBy = 3
        CESEnum_TmpReadScope_SelByDeptOrRole = 4
        CESEnum_TmpReadScope_UseAdvScope = 5
        CESEnum_TmpReadScope_SelByFlds = 6
        CESEnum_TmpReadScope_UserRoleGrp = 7
        CESEnum_TmpReadScope_AddCond = 8
        CESEnum_TmpReadScope_DanCond = 9
    End Enum
End Namespace
