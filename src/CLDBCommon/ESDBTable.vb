Namespace CLDBCommon
    ''' <summary>A data table of the system: the real table in the database and its columns.</summary>
    Public Class ESDBTable
        Public Id As Integer
        Public Name As String = ""
        Public RealName As String = ""
        Public Created As Boolean
        ''' <summary>The data source: 0 for a table of the system database.</summary>
        Public DsId As Integer
        ''' <summary>The ids of the templates mapped onto this table, as a comma list.</summary>
        Public MapByRtIds As String = ""
        Public Fields As New ESDBFields
        ''' <summary>A view (es_view) offered beside the tables; ViewClassPath is its class path ".3.7.".</summary>
        Public IsView As Boolean
        Public ViewClassPath As String = ""
        Public FdsName As String = ""
        Public BuiltIn As Boolean
        Public IsWebApi As Boolean
        Public WebApiClassPath As String = ""
    End Class
End Namespace
