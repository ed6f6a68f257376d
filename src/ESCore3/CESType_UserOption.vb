Namespace ESCore3
    ''' <summary>The user's client options: fields shown in lists and the paging of data lists.</summary>
    Public Class CESType_UserOption
        Public ShowField As String = ""
        Public PageSize As Integer
        Public MultiPage As Boolean
    End Class
End Namespace
