' Stand-in for MetroFramework (third-party WinForms skin): the point sizes behind its Small/Medium/Tall sizes.
Namespace MetroFramework
    Friend Module MetroFonts
        Friend Function SizeFont(size As Integer, Optional bold As Boolean = False) As Font
            Dim pt As Single = If(size = 0, 9.0F, If(size = 1, 10.5F, 13.5F))
            Return New Font("Microsoft YaHei", pt, If(bold, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Point)
        End Function
    End Module
End Namespace
