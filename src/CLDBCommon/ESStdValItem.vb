Namespace CLDBCommon
    ''' <summary>One value of a fixed value set: its text, key and (in a tree) parent key.</summary>
    Public Class ESStdValItem
        Public Key As String = ""
        Public Val As String = ""
        Public Fkey As String = ""
    End Class
End Namespace
