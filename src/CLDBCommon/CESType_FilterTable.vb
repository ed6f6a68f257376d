Namespace CLDBCommon
    ''' <summary>Which data tables ESDBTableRepo.GetAll reads: those of a template, or by names (comma list).</summary>
    Public Class CESType_FilterTable
        Public rtId As String = ""
        Public dtNames As String = ""
        ''' <summary>Read the tables without their fields.</summary>
        Public simpleInfo As Boolean
    End Class
End Namespace
