Namespace CLDBCommon
    ''' <summary>The tables parsed from a web API's request or response JSON.</summary>
    Public Class ESWebApiTabs
        Inherits List(Of ESWebApiTab)

        Public Function GetTabByPath(ByVal path As String) As ESWebApiTab
            Return Find(Function(t) String.Equals(t.TabPath, path, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function GetTabByFldPath(ByVal fldPath As String) As ESWebApiTab
            Return Find(Function(t) t.Flds.GetFldByPath(fldPath) IsNot Nothing)
        End Function

        ''' <summary>The table that can serve as a data source: the first array of records, else the first object with values.</summary>
        Public ReadOnly Property SimpleTab As ESWebApiTab
            Get
                Return If(Find(Function(t) t.TabType = CESEnum_WebApiTabType.List AndAlso t.Flds.Count > 0), Find(Function(t) t.Flds.Count > 0))
            End Get
        End Property
    End Class
End Namespace
