Namespace ESCore3
    ''' <summary>A sign-in choice of the UI settings (ui/login/loginTypes/loginType).</summary>
    Public Class LoginType
        Public Server As String = ""
        Public Port As String = ""
        Public AppName As String = ""
        Public Types As String = ""
    End Class
End Namespace
