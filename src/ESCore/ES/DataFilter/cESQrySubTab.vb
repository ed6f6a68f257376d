Namespace ESCore.ES.DataFilter
    ''' <summary>A sub-table of a data query with its fields.</summary>
    Public Class cESQrySubTab
        Public DtId As Integer
        Public DtName As String = ""
        Public Flds As New List(Of QueryField)

        Public Function Fld(ByVal index As Integer) As QueryField
            Return Flds(index)
        End Function
    End Class
End Namespace
