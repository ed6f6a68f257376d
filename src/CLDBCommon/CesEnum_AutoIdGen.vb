Namespace CLDBCommon
    ''' <summary>How an auto-id field gets its number: a new id, filled from its bound field, or a new id per bound value.</summary>
    Public Enum CesEnum_AutoIdGen
        NewId = 0
        no = -1
        BindFill = 1
        enable = 0
        BindNewId = 2
    End Enum
End Namespace
