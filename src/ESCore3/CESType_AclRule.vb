Namespace ESCore3
    ''' <summary>ACL settings: ids (comma list) of the users who may design every template.</summary>
    Public Class CESType_AclRule
        Public DesignAllUserIds As String = ""
    End Class
End Namespace
