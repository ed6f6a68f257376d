' Lets the user choose a signature image and hands its id, name and file path back to the caller.
' The image is either a stored signature for the logged-in user or a new one captured on a signing
' pad and saved as a .bmp under the session's work directory. ShowAndReturn records the pad flags,
' shows the dialog, then copies the three fields out only when the result is OK. Picking a list
' item or finishing a pad capture overwrites the same fields, so the last choice wins.
Option Compare Text
Imports CLDBCommon.BOSet
Namespace ObtaTor
Public Class frmRun_PopSign
    Inherits BaseDialogForm

    ''' <summary>
    ''' Connected in the Load handler before the user's stored signatures are read.
    ''' </summary>
    Dim sh As ESSignatureRepo = New ESSignatureRepo
    Dim signIndex As Integer
    ''' <summary>
    ''' Zero marks a pad-captured image; otherwise it holds the stored SignId, parsed back from the
    ''' list key.
    ''' </summary>
    Dim imageSignId As Integer              '签章Id
    Dim imageSignName As String             '签章名称
    Dim imageSignFilePath As String         '签章文件路径

    Dim useSignPad As Boolean               '使用电子印章
    Dim useHwSignPad As Boolean             '使用华为平板


    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    ''' <summary>
    ''' The ByRef outputs keep the caller's values unless the dialog closes with OK.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal useSignPad As Boolean, _
                                  ByVal useHW As Boolean, _
                                  ByRef signId As Integer, ByRef signName As String, _
                                  ByRef signPath As String) As System.Windows.Forms.DialogResult

        Me.useSignPad = useSignPad
        useHwSignPad = useHW
        '先显示完, 再把需要返回的值传回
        MyBase.ShowAndReturn()

        ' Read after the base dialog returns, so it holds the result set by the OK or Cancel
        ' handler.
        Dim ret As DialogResult = DialogResult
        If ret = System.Windows.Forms.DialogResult.OK Then
            signId = imageSignId
            signName = imageSignName
            signPath = imageSignFilePath

        End If

        Return ret
    End Function

    Private Sub frmRun_PopSign_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'get user sign from DB  sign table by userId
        Dim signatures As New ESSignatures
        If Not useSignPad Then
            ' Without a pad only stored signatures can be picked, so the capture button is turned
            ' off.
            SignButton.Enabled = False
        End If

        '直接调用华为平板
        If useHwSignPad Then
            ' The date parts in the file name are not zero-padded, so month 1 day 12 and month 11
            ' day 2 both give "112", and captures within the same second reuse one name.
            Dim frm As New ESSignPad.frmHWSignPad
            '获取签章图片保存的地址
            imageSignFilePath = SessionContext.ConnState.loginInfo.workDir + "\" + SessionContext.ConnState.loginInfo.sesId + "\Sign" _
                                    + Date.Now.Year.ToString + Date.Now.Month.ToString + Date.Now.Day.ToString _
                                    + Date.Now.Hour.ToString + Date.Now.Minute.ToString + Date.Now.Second.ToString + ".bmp"

            ' On a successful capture the preview starts loading, the id becomes 0 and the OK
            ' handler runs, closing the dialog with OK without user action.
            If frm.showAndReturn(imageSignFilePath) Then
                '获取到的路径签名图赋给SignPicture.Image
                Try
                    Me.SignPicture.LoadAsync(imageSignFilePath)
                    imageSignName = System.IO.Path.GetFileName(imageSignFilePath)
                    imageSignId = 0
                    btnOk_Click(sender, e)
                Catch ex As Exception
                End Try
            End If

        Else
            If useSignPad Then
                ' For the non-HW pad the capture window opens at once, as if the button had been
                ' pressed.
                picSign_Click(sender, e)
            End If
        End If

        With sh
            .Connect(SessionContext.ConnState, "", "")
            signatures = .GetUserSign(SessionContext.ConnState.loginInfo.userId)
        End With

        For Each es As ESSignature In signatures
            ' Entries without a file are skipped, and an image that fails to load is ignored so
            ' the remaining signatures are still listed.
            If es.SignatureFilePath = "" Then Continue For

            Try
                ' The Tag gets "name|path", which the list click handler splits back into the name
                ' and path fields.
                addSign(es.SignId.ToString, es.SignatureName + "|" + es.SignatureFilePath, Image.FromFile(es.SignatureFilePath))
            Catch
            End Try
        Next

    End Sub

    ''' <summary>
    ''' The same key names both the image and the list item, so the item shows its own picture and
    ''' can be found again by key.
    ''' </summary>
    Private Sub addSign(ByVal ImgKey As String, ByVal ItemName As String, ByVal Img As System.Drawing.Image)
        Me.SignImageList.Images.Add(ImgKey, Img)
        Me.SignListView.Items.Add(ImgKey, "", ImgKey)
        Me.SignListView.Items.Item(ImgKey).Tag = ItemName
    End Sub

    '调用电子印章
    Private Sub picSign_Click(sender As Object, e As EventArgs) Handles SignButton.Click
        '获取签章图片保存的地址
        Me.imageSignFilePath = SessionContext.ConnState.loginInfo.workDir + "\" + SessionContext.ConnState.loginInfo.sesId + "\Sign" _
                                + Date.Now.Year.ToString + Date.Now.Month.ToString + Date.Now.Day.ToString _
                                + Date.Now.Hour.ToString + Date.Now.Minute.ToString + Date.Now.Second.ToString + ".bmp"


        If useHwSignPad Then
            Dim frm As New ESSignPad.frmHWSignPad
            If frm.showAndReturn(imageSignFilePath) Then
                '获取到的路径签名图赋给SignPicture.Image
                Try
                    Me.SignPicture.LoadAsync(imageSignFilePath)
                    imageSignName = System.IO.Path.GetFileName(imageSignFilePath)
                    imageSignId = 0

                Catch ex As Exception
                End Try
            End If
        Else
            Dim frm As New ESSignPad.frmSignature

            If frm.showAndReturn(imageSignFilePath) Then
                '获取到的路径签名图赋给SignPicture.Image
                Try
                    Me.SignPicture.LoadAsync(imageSignFilePath)
                    imageSignName = System.IO.Path.GetFileName(imageSignFilePath)
                    imageSignId = 0

                Catch ex As Exception
                End Try
            End If
        End If

    End Sub

    Private Sub ltvSign_Click(sender As Object, e As EventArgs) Handles SignListView.Click
        Dim imageKey As String = Me.SignListView.SelectedItems(0).ImageKey
        Me.SignPicture.Image = Me.SignImageList.Images.Item(imageKey)
        Me.imageSignId = CInt(imageKey)

        ' The Tag "Seal|C:\s\a.png" splits into name "Seal" and path "C:\s\a.png".
        Dim tmp As Array = Split(CStr(Me.SignListView.Items(imageKey).Tag), "|")
        Me.imageSignName = tmp(0)
        Me.imageSignFilePath = tmp(1)
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    ''' <summary>
    ''' Closes without setting OK, so ShowAndReturn leaves the caller's outputs unchanged.
    ''' </summary>
    Private Sub btnCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
End Namespace
