Namespace CLDBCommon
    ''' <summary>One hyperlink of a field: the template it opens and how.</summary>
    Public Class ESRtFldLink
        Public LinkRtId As String = ""
        Public LinkRtName As String = ""
        Public LinkPara As String = ""
        Public LinkToUrl As String = ""
        Public OpCond As String = ""
        Public LinkEditMode As Integer
        Public LinkIgnoreFill As Boolean
        Public CheckAuth As Boolean
        Public CloseOriCase As Boolean
    End Class
End Namespace
