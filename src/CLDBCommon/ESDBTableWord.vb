Namespace CLDBCommon
    ''' <summary>A database table behind a Word template and its fields.</summary>
    Public Class ESDBTableWord
        Public Name As String = ""
        Public Fields As New List(Of ESDBFieldWord)
    End Class
End Namespace
