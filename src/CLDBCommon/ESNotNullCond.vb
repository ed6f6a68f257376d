Namespace CLDBCommon
    ''' <summary>The condition under which a field must be filled, and whether its values must differ.</summary>
    Public Class ESNotNullCond
        Public Cond As String = ""
        Public Spec As String = ""
        Public Distinct As Boolean
    End Class
End Namespace
