Namespace CLDBCommon
    ''' <summary>
    ''' A saved data query: its name, description and filter XML, with the user, template (or view),
    ''' filter type and host it belongs to. DfId 0 is a filter not yet saved.
    ''' </summary>
    Public Class CESType_DataFilter
        Public DfId As Integer
        Public FilterName As String = ""
        Public FilterDesc As String = ""
        Public DataFilter As String = ""
        Public DataType As Integer
        Public UserId As Integer
        Public RtId As String = ""
        Public FilterType As Integer
        Public TId As Integer

        ''' <summary>A shallow copy (all members are values or strings).</summary>
        Public Function Clone() As CESType_DataFilter
            Return CType(MemberwiseClone(), CESType_DataFilter)
        End Function
    End Class
End Namespace
