Namespace ESCore3
    ''' <summary>Licence levels. NONE is the level of a session the licence server refused.</summary>
    Public Enum ESFeature
        NONE = 0
        FREE = 1
    End Enum
End Namespace
