Namespace CLDBCommon
    ''' <summary>One field a transfer task fills in the target template, and where its value comes from.</summary>
    Public Class CESType_wftDataTran
        Public Property DtName As String = ""
        Public Property DtNameFrom As String = ""
        Public Property RttIdTo As Integer
        Public Property RttIdFrom As Integer
        Public Property RtfIdTo As Integer
        Public Property RtfIdFrom As Integer
        Public Property RtfNameTo As String = ""
        Public Property RtfNameFrom As String = ""
        Public Property IfIndex As Integer
        Public Property FldRealName_From As String = ""
        Public Property FldRealName_To As String = ""
        Public Property RefName_From As String = ""
        Public Property RefName_To As String = ""
        Public Property Style_From As Integer
        Public Property Style_To As Integer
    End Class
End Namespace
