Namespace ESCore.ES.DataFilter
    ''' <summary>A data query: its main data source with its fields, and its sub-tables.</summary>
    Public Class Query
        Public Ds As New ESStdDataSource
        Public Flds As New List(Of QueryField)
        Public SubTabs As New List(Of cESQrySubTab)

        Public ReadOnly Property FldCount As Integer
            Get
                Return Flds.Count
            End Get
        End Property

        Public Function Fld(ByVal index As Integer) As QueryField
            Return Flds(index)
        End Function

        Public ReadOnly Property SubTabCount As Integer
            Get
                Return SubTabs.Count
            End Get
        End Property

        Public Function GetSubTab(ByVal index As Integer) As cESQrySubTab
            Return SubTabs(index)
        End Function
    End Class
End Namespace
