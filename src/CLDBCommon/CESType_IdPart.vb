Namespace CLDBCommon
    ''' <summary>One part of an auto-id: fixed text, a system variable, a date format, the sequence length or a form variable.</summary>
    Public Class CESType_IdPart
        Public PartId As Integer
        Public PartType As CESEnum_IdPartType
        Public FixText As String = ""
        Public SysVar As Integer
        Public YmdStyle As Integer
        Public NumLen As Integer
    End Class
End Namespace
