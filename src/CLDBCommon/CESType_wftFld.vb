Namespace CLDBCommon
    ''' <summary>A template field as a workflow task sees it, with what the task may do to it.</summary>
    Public Class CESType_wftFld
        Public Property RtfId As Integer
        Public Property RtfName As String = ""
        Public Property FldAlias As String = ""
        Public Property RttId As Integer
        Public Property DtName As String = ""
        Public Property TabAlias As String = ""
        Public Property Style As Integer
        Public Property BaseType As CESEnum_BaseType
        Public Property IsVirtual As Boolean
        Public Property Editable As Boolean = True
        Public Property Hidden As Boolean
        Public Property DelData As Boolean
        Public Property ClearAtBack As Boolean
        Public Property AutoCommitData As String = ""
    End Class
End Namespace
