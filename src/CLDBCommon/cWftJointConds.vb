Namespace CLDBCommon
    ''' <summary>Merge fields of a joint.</summary>
    Public Class cWftJointConds
        Inherits List(Of CESType_wftJointCond)
    End Class
End Namespace
