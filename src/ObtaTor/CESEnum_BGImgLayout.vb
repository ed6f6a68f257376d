Namespace ObtaTor
    ''' <summary>Layout of the canvas background image: ImageLayout's values, and ZoomFill (cropped to fill).</summary>
    Public Enum CESEnum_BGImgLayout
        None = 0
        Tile = 1
        Center = 2
        Stretch = 3
        Zoom = 4
        ZoomFill = 5
    End Enum
End Namespace
