Namespace CLDBCommon
    ''' <summary>
    ''' An entry of a menu list: the object (Id, Name) and its class, as the id path ".3.7." (Path),
    ''' the class name (Menu) and the class names from the root ("A,B", MenuPath).
    ''' </summary>
    Public Class CESType_ESMenuItem
        Public Id As String = ""
        Public Name As String = ""
        Public Path As String = ""
        Public Menu As String = ""
        Public MenuPath As String = ""
    End Class
End Namespace
