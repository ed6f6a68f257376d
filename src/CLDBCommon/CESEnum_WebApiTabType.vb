Namespace CLDBCommon
    ''' <summary>Kinds of web-API tables: parameter lists (headers, query, path), a JSON object, and a JSON array of records.</summary>
    Public Enum CESEnum_WebApiTabType
        Params = 0
        Simple = 1
        List = 2
    End Enum
End Namespace
