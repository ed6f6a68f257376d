Namespace CLDBCommon
    ''' <summary>Which template tables ESRtTableRepo.GetAll reads: a template, a style, created ones only.</summary>
    Public Class CESType_FilterRtTable
        Public RtId As String = ""
        Public Style As Integer
        Public SheetId As Integer = -1
        Public CreatedOnly As Boolean
    End Class
End Namespace
