Namespace CLDBCommon
    ''' <summary>Which standards ESFillStdRepo lists: one type, and the comma list of their ids (empty: all).</summary>
    Public Class CESType_FilterDropdown
        Public stdType As CESEnum_StdType
        Public Ids As String = ""
    End Class
End Namespace
