Namespace CLDBCommon
    ''' <summary>A field by which a joint merges the rows the joined branches send.</summary>
    Public Class CESType_wftJointCond
        Public Property RtfId As Integer
        Public Property RtfName As String = ""
        Public Property DtName As String = ""
    End Class
End Namespace
