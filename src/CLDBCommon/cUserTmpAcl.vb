Namespace CLDBCommon
    ''' <summary>A user's rights on one template, filled by FieldStore.GetBenchTmpTable.</summary>
    Public Class cUserTmpAcl
    End Class
End Namespace
