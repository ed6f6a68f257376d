Namespace CLDBCommon
    ''' <summary>Target of a jump action: a cell or a field.</summary>
    Public Enum CESEnum_TmpActJumpType
        Cell = 0
        FreezeCell = 0
        Fld = 1
        FreeField = 1
    End Enum
End Namespace
