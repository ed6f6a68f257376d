Namespace CLDBCommon
    ''' <summary>The fields of a template as a workflow task sees them, looked up by field id.</summary>
    Public Class WorkflowFields
        Inherits List(Of CESType_wftFld)

        Public Function ContainsId(ByVal rtfId As Integer) As Boolean
            Return ItemById(rtfId) IsNot Nothing
        End Function

        Public Function ItemById(ByVal rtfId As Integer) As CESType_wftFld
            Return Find(Function(f) f.RtfId = rtfId)
        End Function
    End Class
End Namespace
