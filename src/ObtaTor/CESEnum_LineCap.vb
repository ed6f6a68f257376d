Namespace ObtaTor
    ''' <summary>Start cap of a route line: a diamond marks a route with a condition.</summary>
    Public Enum CESEnum_LineCap
        eNoExp = 0
        eWithExpression = 1
    End Enum
End Namespace
