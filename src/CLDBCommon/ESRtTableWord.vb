Namespace CLDBCommon
    ''' <summary>A data table of a Word template; Fields by name.</summary>
    Public Class ESRtTableWord
        Public Id As Integer
        Public Name As String = ""
        Public Style As CESEnum_TabStyle
        Public Fields As New Dictionary(Of String, ESRtFieldWord)(StringComparer.OrdinalIgnoreCase)
    End Class
End Namespace
