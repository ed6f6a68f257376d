Namespace CLDBCommon
    ''' <summary>What a template action is bound to.</summary>
    Public Enum CESEnum_TmpActObjType
        Field = 0
        Shape = 1
        ImagePicture = 2
    End Enum
End Namespace
