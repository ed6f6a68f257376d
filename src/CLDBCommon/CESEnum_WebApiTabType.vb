Namespace CLDBCommon
    ''' <summary>Kinds of web-API tables: a JSON object (0, the kind whose values the editor offers the success code), parameter lists (headers, query, path), and a JSON array of records.</summary>
    Public Enum CESEnum_WebApiTabType
        Simple = 0
        Params = 1
        List = 2
    End Enum
End Namespace
