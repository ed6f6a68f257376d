Namespace CLDBCommon
    ''' <summary>How a signature field is signed: the fields the signature covers ("||" list) and the pads it may use.</summary>
    Public Class ESRtFldSign
        Public BindRtfIds As String = ""
        Public UseSignPad As Boolean
        Public UseHW As Boolean
    End Class
End Namespace
