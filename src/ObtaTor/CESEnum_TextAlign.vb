Namespace ObtaTor
    ''' <summary>Where a shape's text sits in it.</summary>
    Public Enum CESEnum_TextAlign
        Left_Up = 0
        Center = 1
        Right_Down = 2
    End Enum
End Namespace
