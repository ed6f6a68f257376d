Namespace CLDBCommon
    ''' <summary>A parameter a Word template asks for (its value feeds the rule queries), optionally from a standard.</summary>
    Public Class ESWordParam
        Public ParamId As Integer
        Public ParamNo As Integer
        Public ParamName As String = ""
        Public ParamDesc As String = ""
        Public ParamType As CESEnum_ParamType
        Public StdId As Integer
        Public StdType As CESEnum_StdType
        Public StdName As String = ""
        Public MultiLine As Boolean
        Public ListFill As String = ""
    End Class
End Namespace
