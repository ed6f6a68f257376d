Namespace CLDBCommon
    ''' <summary>Kind of a field's hyperlink. 0 is no link; the grid's names for each kind share its value.</summary>
    Public Enum Enum_LinkType
        ltNone = 0
        esNoLink = 0
        NULL = 0
        ltR = 1
        Query = 1
        ltUrl = 2
        [Enum] = 2
        ltMixR = 3
        UseText = 3
        ltNetHd = 4
        Text = 4
    End Enum
End Namespace
