Namespace CLDBCommon
    ''' <summary>CAD-client settings of a template: bound document types (comma list), match mode, operation.</summary>
    Public Class cTmpCaxProp
        Public BindDocType As String = ""
        Public DocMatch As Integer
        Public Op As Integer
    End Class
End Namespace
