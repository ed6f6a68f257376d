Namespace CLDBCommon
    ''' <summary>
    ''' Comparison operators of a filter condition. The filter grid, the single-condition dialog and
    ''' the operator texts use three naming schemes; aliases share one value. 1 to 6 compare with
    ''' one value, 7 takes two, 8 one, 9 to 11 none. The text key of 7 to 10 is 27519 + op - 7.
    ''' </summary>
    Public Enum CESEnum_CompOp
        CS_None = 0
        Null = 0
        CS_Equal = 1
        CESEnum_CompOp_eq = 1
        Eq = 1
        CS_NotEqual = 2
        CESEnum_CompOp_ne = 2
        CS_Greater = 3
        CESEnum_CompOp_gt = 3
        CS_Greater_Eq = 4
        CESEnum_CompOp_ge = 4
        CS_Less = 5
        CESEnum_CompOp_lt = 5
        CS_Less_Eq = 6
        CESEnum_CompOp_le = 6
        CS_Between_Equal = 7
        BegInHasMark = 7
        CS_Contain = 8
        BegIn = 8
        CS_not_null = 9
        NotNull = 9
        CS_IS_NULL_EMPTY = 10
        IsNull = 10
        CS_repeat = 11
        CESEnum_CompOp_Repeated = 11
        CS_count = 12
        CESEnum_CompOp_count = 12
    End Enum
End Namespace
