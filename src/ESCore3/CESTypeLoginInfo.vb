Namespace ESCore3
    ''' <summary>
    ''' The signed-in user. feature/featureName are the licence level and licensed items.
    ''' </summary>
    Public Class CESTypeLoginInfo
        Public userId As Integer
        Public userName As String = ""
        Public feature As Integer = ESFeature.NONE
        Public featureName As String = ""
        Public workDir As String = ""
        Public loginOk As Boolean
        Public appId As Integer
        Public sesId As String = ""
        Public chargeDeptId As String = ""
    End Class
End Namespace
