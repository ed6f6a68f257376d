Namespace CLDBCommon
    ''' <summary>
    ''' A field attached to a template table without cells of its own: computed from an expression
    ''' (AttchExpr), or joined from another table (Dt, JoinCond). BindRtfId binds it to a field of
    ''' the table whose value it fills.
    ''' </summary>
    Public Class ESAttchField
        Public Id As Integer
        Public RtId As String = ""
        Public RttId As Integer
        Public Name As String = ""
        Public No As Integer
        Public AttchType As CESEnum_AttchFldType
        Public AttchExpr As String = ""
        Public BindRtfId As Integer
        Public Dt As String = ""
        Public JoinCond As String = ""
        Public DataFormat As String = ""
        Public DFApplyToStdList As Boolean
        Public LinkType As Enum_LinkType
        Public FldLinks As New ESRtFldLinks
        Public IsVirtual As Boolean
    End Class
End Namespace
