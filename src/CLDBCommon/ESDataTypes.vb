Namespace CLDBCommon
    ''' <summary>
    ''' Value types of a parameter or a column. The Excel-style and test names are aliases of the
    ''' same types. ES_AUTO takes the type from the value.
    ''' </summary>
    Public Enum ESDataTypes
        ES_AUTO = 0
        ES_STRING = 1
        xlString = 1
        testString = 1
        ES_INT = 2
        xlNumber = 3
        ES_DATE = 4
        ES_BINARY = 5
    End Enum
End Namespace
