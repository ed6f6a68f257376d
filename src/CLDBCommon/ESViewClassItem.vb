Namespace CLDBCommon
    ''' <summary>A view class (category): its parent and its full name ("A,B,C" from the root).</summary>
    Public Class ESViewClassItem
        Public Id As Integer
        Public Name As String = ""
        Public SuperId As Integer
        Public FullName As String = ""
        Public SuperFullName As String = ""
    End Class
End Namespace
