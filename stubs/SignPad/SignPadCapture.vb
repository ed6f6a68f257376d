' Stand-in for the signature pads (the electronic seal pad and the Huawei tablet), which cannot be
' had here: a capture draws a plain signature image and saves it as a bitmap at the given path.
Namespace ESSignPad
    Friend Class SignPadCapture
        Friend Shared Function Capture(ByVal path As String, ByVal who As String) As Boolean
            ' Written through a FileStream, which maps the host's \ paths as all other file access
            ' does under Mono (MONO_IOMAP); GDI+ would take the whole path as one file name.
            Using bmp As New Bitmap(240, 90), g As Graphics = Graphics.FromImage(bmp), fs As New IO.FileStream(path, IO.FileMode.Create)
                g.Clear(Color.White)
                g.DrawBezier(Pens.Black, 20, 60, 70, 10, 120, 80, 220, 30)
                g.DrawString(who, SystemFonts.DefaultFont, Brushes.Black, 10, 70)
                bmp.Save(fs, Imaging.ImageFormat.Bmp)
            End Using
            Return True
        End Function
    End Class
End Namespace
