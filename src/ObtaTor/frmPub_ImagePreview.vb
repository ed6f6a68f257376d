' A non-modal preview window that shows a picture in MainPicture. The picture can come from a
' local file path, from a picture number resolved to a local file through Esm.picToLocal, or from
' raw file bytes. Bitmaps loaded by picture number are cached in picBuffer under that number, so
' repeat requests skip fetching and copying. On every resize, FitSize stretches MainPicture to the
' form. On close, the form's settings are saved and then the cache and current image are disposed.
' InitFrom shows the form topmost and restores its saved placement, or falls back to the screen's
' bottom-right corner.
Option Compare Text

Namespace ObtaTor
Public Class frmPub_ImagePreview
    Inherits BaseDialogForm

    ''' <summary>
    ''' Holds the bitmaps created by ShowPic. The form owns them until freePicBuffer disposes them.
    ''' </summary>
    Private picBuffer As Dictionary(Of String, Bitmap) = New Dictionary(Of String, Bitmap)

    Private Sub Im_BD_Resize(ByVal eventSender As Object, _
                             ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        FitSize()

    End Sub

    Private Sub Im_BD_FormClosed(ByVal sender As Object, _
                                 ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        SettingXmlHelper.SaveFormSettingsXml(Me, Me.Name, 0)

        '关闭窗体时，销毁图片控件
        freePicBuffer()

    End Sub

    Private Sub freePicBuffer()
        For Each key As String In picBuffer.Keys
            Dim bmp As Bitmap = picBuffer(key)
            bmp.Dispose()
            bmp = Nothing
        Next
        ' After this the field is Nothing, so a later ShowPic call fails on ContainsKey and is
        ' reported through its Catch.
        picBuffer = Nothing

        ' The current image may be a cached bitmap already disposed above. Any exception here is
        ' ignored.
        Try
            If MainPicture.Image IsNot Nothing Then
                MainPicture.Image.Dispose()
                MainPicture.Image = Nothing
            End If
        Catch

        End Try
    End Sub

    '显示本地文件
    Public Sub ShowFile(ByVal path As String)
        Dim pic As Image = Nothing
        If IO.File.Exists(path) AndAlso FileIsImage(path) Then
            ' The file is copied into memory and closed at once. Image.FromStream needs its stream
            ' for the image's lifetime, so the MemoryStream, not the file, stays tied to the
            ' image.
            Dim myf As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Delete)
            Dim mem As New IO.MemoryStream()
            Try
                myf.CopyTo(mem)
            Finally
                myf.Close()
            End Try
            mem.Position = 0
            pic = Image.FromStream(mem)
        End If
        ' A missing file or a non-image leaves pic as Nothing, which clears the display.
        MainPicture.Image = pic
    End Sub

    Public Sub ShowPic(ByVal picNo As String, ByVal style As CESEnum_PicOrLink)

        Try
            If picNo = "" Then
                MainPicture.Image = Nothing
                Exit Sub
            End If
            Dim bmp As Bitmap
            Dim fname As String = ""

            If picBuffer.ContainsKey(picNo) Then            '从缓存取数据
                bmp = picBuffer.Item(picNo)
            Else                                            '缓存无数据，从本地或服务器中取数据
                fname = Esm.picToLocal(picNo, style)
                ' A nonzero Esm.ErrNumber after the fetch counts as failure and clears the
                ' picture.
                If Esm.ErrNumber Then
                    MainPicture.Image = Nothing
                    Exit Sub
                End If
                '异常或本地文件名为空 2021.12.29 
                If fname = "" Then
                    MainPicture.Image = Nothing
                    Exit Sub
                End If
                '20220111 非图片文件直接返回
                If style = CESEnum_PicOrLink.ELink Then
                    If Not FileIsImage(fname) Then
                        MainPicture.Image = Nothing
                        Exit Sub
                    End If
                End If

                ' The bitmap is built from a copy because a Bitmap opened from a path keeps that
                ' file locked while the bitmap lives. For example, if GetFileExtend returns ".jpg"
                ' for "pic.jpg", the copy is "pic_1.jpg"; with no extension it is "pic_1".
                Dim extend As String = GetFileExtend(fname)
                Dim fName2 As String
                If extend = "" Then
                    fName2 = fname & "_1"
                Else
                    fName2 = fname.Substring(0, fname.Length - extend.Length) & "_1" & extend
                End If

                FileCopy(fname, fName2)

                bmp = New Bitmap(fName2)
                ' Add cannot hit a duplicate key because the ContainsKey check above routed
                ' existing numbers away.
                picBuffer.Add(picNo, bmp)               '获取数据写入缓存
            End If

            FitSize()
            MainPicture.Image = bmp
        Catch ex As Exception
            EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    '显示本地图片路径
    Public Sub ShowLocalPic(ByVal path As String)
        Try

            Dim fstream As Image
            Try
                ' A cached bitmap is not disposed because ShowPic may display it again. Other
                ' images are released before the new one loads.
                If (Not (Me.MainPicture.Image Is Nothing)) Then
                    If Not picBuffer.ContainsValue(TryCast(Me.MainPicture.Image, Bitmap)) Then
                        Me.MainPicture.Image.Dispose()
                    End If
                    Me.MainPicture.Image = Nothing
                End If
                Dim fName As Byte() = IO.File.ReadAllBytes(path)
                Dim bit As New IO.MemoryStream(fName)
                fstream = Image.FromStream(bit)
            Catch
                Me.Hide()
                Exit Sub
            End Try

            FitSize()
            MainPicture.Image = fstream
        Catch ex As Exception
            EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    Public Sub InitFrom()
        Me.TopMost = True
        Me.Show()
        If Not SettingXmlHelper.LoadFormSettingsXml(Me, Me.Name, 0) Then
            ' With no saved settings, the form goes to the bottom-right corner. On a 1920x1080
            ' screen, a 400x300 form lands at (1520, 780).
            Dim x As Integer = Screen.PrimaryScreen.Bounds.Width
            Dim y As String = Screen.PrimaryScreen.Bounds.Height
            Me.Location = New Drawing.Point((x - Me.Width), (y - Me.Height))
        End If
    End Sub

    '调整MainPicture到大小与窗体适应
    Private Sub FitSize()
        ' The picture box is always 20 narrower and 40 shorter than the form, so a 400x300 form
        ' gives 380x260.
        MainPicture.Top = 0
        MainPicture.Left = 0

        MainPicture.Width = Me.Width - 20
        MainPicture.Height = Me.Height - 40
    End Sub

    Public Sub CloseFrom()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Changing the size raises Resize, which calls FitSize to refit the picture box.
    ''' </summary>
    Public Sub SetSize(ByVal w As Integer, ByVal h As Integer)

        Me.Width = w
        Me.Height = h

    End Sub

End Class
End Namespace
