Namespace CLDBCommon
    ''' <summary>Notice of a task; the value is the number of its node (N1..N6) in the task dialog.</summary>
    Public Enum CESEnum_wftNoticeType
        CESE_wftNotice_Agree = 1
        SubmitNotice = 1
        CESE_wftNotice_Against = 2
        CommitedNotice = 2
        CESE_wftNotice_Eliminate = 3
        RejectNotice = 3
        CESE_wftNotice_Recede = 4
        Att_Fld_Change = 4
        CESE_wftNotice_Cancel = 5
        Body_Fld_Change = 5
        CESE_wftNotice_Wexin = 6
        Dtl_Row_Change = 6
    End Enum
End Namespace
