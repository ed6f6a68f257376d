Namespace CLDBCommon
    ''' <summary>Fields a transfer task fills, or the fields of a template listed as such.</summary>
    Public Class cWftDataTrans
        Inherits List(Of CESType_wftDataTran)
    End Class
End Namespace
