Imports System.Drawing.Drawing2D

Namespace CLDBCommon
    ''' <summary>
    ''' One watermark: text (Type 0) or picture (Type 1), drawn at an angle and opacity (alpha
    ''' 1-255) at a position (0 centre, 1-3 top, 4-6 bottom, 7 tiled) of a page of Width x Height.
    ''' </summary>
    Public Class WaterMarking
        Public Type As Integer
        Public Word As String = ""
        Public FontName As String = ""
        Public FontSize As Integer
        Public FontColor As Color = Color.Gray
        Public Angle As Integer
        Public Opacity As Integer
        Public Position As Integer
        Public Image As Image
        Public ImageFormat As String = ".png"
        Public ImagePath As String = ""
        Public ImgWidth As Integer
        Public ImgHeight As Integer
        Public Width As Integer = 500
        Public Height As Integer = 500

        ''' <summary>Draws the watermark on a transparent page of Width x Height and saves it as PNG to file.</summary>
        Public Sub CreatePic(ByVal file As String)
            Using bmp As New Bitmap(Math.Max(Width, 1), Math.Max(Height, 1)), g As Graphics = Graphics.FromImage(bmp)
                g.Clear(Color.Transparent)
                g.SmoothingMode = SmoothingMode.AntiAlias
                Dim alpha As Integer = If(Opacity <= 0, 255, Math.Min(255, Opacity))
                Dim sz As SizeF
                Dim fnt As Font = Nothing
                If Type = 0 Then
                    fnt = New Font(If(FontName = "", "Arial", FontName), If(FontSize <= 0, 24, FontSize))
                    sz = g.MeasureString(Word, fnt)
                ElseIf Image IsNot Nothing Then
                    sz = New SizeF(If(ImgWidth > 0, ImgWidth, Image.Width), If(ImgHeight > 0, ImgHeight, Image.Height))
                Else
                    Exit Sub
                End If
                ' Cells of a 3 x 3 grid: 0 centre, 1-3 top, 4-6 bottom, 7 every cell (tiled).
                Dim cells As Integer() = If(Position = 7, New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8}, New Integer() {New Integer() {4, 0, 1, 2, 6, 7, 8}(Math.Max(0, Math.Min(6, Position)))})
                For Each k As Integer In cells
                    g.ResetTransform()
                    g.TranslateTransform(Width * (k Mod 3 + 0.5F) / 3, Height * (k \ 3 + 0.5F) / 3)
                    g.RotateTransform(-Angle)
                    If Type = 0 Then
                        Using br As New SolidBrush(Color.FromArgb(alpha, FontColor))
                            g.DrawString(Word, fnt, br, -sz.Width / 2, -sz.Height / 2)
                        End Using
                    Else
                        Dim cm As New Imaging.ColorMatrix With {.Matrix33 = alpha / 255.0F}
                        Using ia As New Imaging.ImageAttributes
                            ia.SetColorMatrix(cm)
                            g.DrawImage(Image, New Rectangle(CInt(-sz.Width / 2), CInt(-sz.Height / 2), CInt(sz.Width), CInt(sz.Height)), 0, 0, Image.Width, Image.Height, GraphicsUnit.Pixel, ia)
                        End Using
                    End If
                Next
                If fnt IsNot Nothing Then fnt.Dispose()
                bmp.Save(file, Imaging.ImageFormat.Png)
            End Using
        End Sub
    End Class
End Namespace
