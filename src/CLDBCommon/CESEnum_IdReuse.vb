Namespace CLDBCommon
    ''' <summary>When the sequence of an auto-id starts again, or whether freed numbers are used again.</summary>
    Public Enum CESEnum_IdReuse
        None = 0
        AnyOne = 1
        Daily = 2
        Monthly = 3
        Yearly = 4
    End Enum
End Namespace
