Namespace CLDBCommon
    ''' <summary>The update part of a right: fields that may be filled, fields hidden, own forms only.</summary>
    Public Class cAclAdvUpd
        Public FillFlds As String = ""
        Public HiddenFlds As String = ""
        Public SelfUpd As Boolean
    End Class
End Namespace
