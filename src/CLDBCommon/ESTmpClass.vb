Namespace CLDBCommon
    ''' <summary>A template class; FullName is the comma list of the class names from the top down.</summary>
    Public Class ESTmpClass
        Public ClassId As Integer
        Public ClassName As String = ""
        Public SuperId As Integer
        Public FullName As String = ""
        Public SuperFullName As String = ""
        ''' <summary>The ids from the top down as ".id.id.".</summary>
        Public Path As String = ""
    End Class
End Namespace
