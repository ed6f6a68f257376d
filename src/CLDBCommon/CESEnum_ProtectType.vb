Namespace CLDBCommon
    ''' <summary>
    ''' How a template's sheets are protected: none, the whole book, or the sheets marked one by one.
    ''' The values equal the positions of the protection combo of the save dialog.
    ''' </summary>
    Public Enum CESEnum_ProtectType
        PT_None = 0
        CESEnum_ProtectNone = 0
        NO_PROTECT = 0
        eNone = 0
        Protect_Unlimited = 0
        PT_WholeBook = 1
        CESEnum_ProtectByPwd = 1
        FULL_PROTECT = 1
        eReadOnly = 1
        Protect_OrgRange = 1
        PT_SomeSheet = 2
        CESEnum_ProtectByRole = 2
        PART_PROTECT = 2
        eCheck = 2
        Protect_Value = 2
    End Enum
End Namespace
