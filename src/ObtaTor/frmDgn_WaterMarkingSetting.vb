' Lets the user edit, in a modal dialog, the watermark settings of an ESWaterMarking object the
' caller passes in. ShowAndReturn keeps a reference to that object, and Load copies its
' WaterMarking values into the controls. RefreshData writes the controls back into the same
' object; both OK and Preview call it, so the caller sees those changes whatever the dialog
' returns. LoadSysVar must run before VerifyRtNameAndRtField, which uses its variable arrays and
' entity tables to turn text between the editable form and the stored form. Option Compare Text
' makes plain string comparisons here ignore case.
Option Compare Text
Namespace ObtaTor
Public Class frmDgn_WaterMarkingSetting
    Private strRtName As String
    ''' <summary>
    ''' One-based arrays filled by LoadSysVar; element 0 is never used. Each element here is the
    ''' alias that replaces the matching strAisName entry.
    ''' </summary>
    Private strFldName() As String
    Private strAisName() As String
    ''' <summary>
    ''' Starts empty and is only filled when a non-empty rtId is given, so with no rtId only system
    ''' variables are converted.
    ''' </summary>
    Private objRTs As New ESRtTables
    Private WaterMarkTmp As ESWaterMarking
    ''' <summary>
    ''' Enables or disables the position panel; the stored position is still written back either
    ''' way.
    ''' </summary>
    Private viewStyle As Boolean
    Public Overloads Function ShowAndReturn(ByRef esWaterMarking As ESWaterMarking, Optional ByVal rtId As String = "", Optional ByVal positionEnable As Boolean = True) As DialogResult
        WaterMarkTmp = esWaterMarking
        strRtName = rtId
        viewStyle = positionEnable
        Return Me.ShowDialog
    End Function
    Private Sub 水印设置_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadSysVar()
        ' Type 0 is text; any other value is treated as an image watermark.
        If WaterMarkTmp.WaterMarking.Type = 0 Then  '文字水印
            TextTypeRadio.Checked = True
        Else
            ImageTypeRadio.Checked = True
            ' Zero means no size was set, so the box stays blank, and RefreshData turns a blank
            ' box back into 0.
            If WaterMarkTmp.WaterMarking.ImgWidth <> 0 Then ImageWidthTextBox.Text = WaterMarkTmp.WaterMarking.ImgWidth
            If WaterMarkTmp.WaterMarking.ImgHeight <> 0 Then ImageHeightTextBox.Text = WaterMarkTmp.WaterMarking.ImgHeight
        End If
        ' Converts the stored content to its editable form; False runs VerifyRtNameAndRtField in
        ' the stored-to-display direction.
        ContentTextBox.Text = VerifyRtNameAndRtField(WaterMarkTmp.WaterMarking.Word, False)
        If Not String.IsNullOrEmpty(WaterMarkTmp.WaterMarking.FontName) Then FontNameTextBox.Text = WaterMarkTmp.WaterMarking.FontName
        If WaterMarkTmp.WaterMarking.FontSize <> 0 Then FontSizeUpDown.Value = WaterMarkTmp.WaterMarking.FontSize
        FontColorButton.BackColor = WaterMarkTmp.WaterMarking.FontColor
        AngleUpDown.Value = WaterMarkTmp.WaterMarking.Angle
        PreviewPictureBox.Image = WaterMarkTmp.WaterMarking.Image
        If WaterMarkTmp.WaterMarking.Opacity <> 0 Then OpacityUpDown.Value = WaterMarkTmp.WaterMarking.Opacity
        ' Position codes: 0 center, 1 to 3 top, 4 to 6 bottom, 7 tiled. Any other value checks no
        ' radio, and RefreshData then saves it as 0.
        If WaterMarkTmp.WaterMarking.Position = 1 Then
            TopLeftRadio.Checked = True
        ElseIf WaterMarkTmp.WaterMarking.Position = 2 Then
            TopCenterRadio.Checked = True
        ElseIf WaterMarkTmp.WaterMarking.Position = 3 Then
            TopRightRadio.Checked = True
        ElseIf WaterMarkTmp.WaterMarking.Position = 0 Then
            CenterRadio.Checked = True
        ElseIf WaterMarkTmp.WaterMarking.Position = 4 Then
            BottomLeftRadio.Checked = True
        ElseIf WaterMarkTmp.WaterMarking.Position = 5 Then
            BottomCenterRadio.Checked = True
        ElseIf WaterMarkTmp.WaterMarking.Position = 6 Then
            BottomRightRadio.Checked = True
        ElseIf WaterMarkTmp.WaterMarking.Position = 7 Then
            TiledRadio.Checked = True
        End If
        PositionPanel.Enabled = viewStyle
        Call RefreshControlEnabled()
    End Sub

    Private Sub btnSelFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectFontButton.Click
        '选择字体
        Dim fonts As System.Drawing.Text.InstalledFontCollection
        fonts = New System.Drawing.Text.InstalledFontCollection
        Dim dicFont As Dictionary(Of String, String)
        dicFont = New Dictionary(Of String, String)
        For Each v As System.Drawing.FontFamily In fonts.Families
            dicFont.Add(v.Name, v.Name)
        Next
        Dim PCTableName As String = ""
        Dim fs As New frmPub_ComboToGrid
        ' The font name is read from PCTableName only when the picker returns OK.
        If fs.ShowAndReturn(DpiScaler.LocalizeText(62809, "选择字体"), DpiScaler.LocalizeText(62810, "字体名称"), dicFont, PCTableName) = Windows.Forms.DialogResult.OK Then
            FontNameTextBox.Text = PCTableName
        End If
    End Sub

    Private Sub btnSelImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectImageButton.Click
        '选择图片
        Dim OpF As New OpenFileDialog()
        OpF.Filter = "(*.jpg,*.jpeg,*.gif,*.bmp,*.png)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
        If OpF.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim oldImage As System.Drawing.Image = PreviewPictureBox.Image
            ' The old preview image is disposed only if it is not the caller's WaterMarking.Image,
            ' which the object still refers to.
            PreviewPictureBox.Image = System.Drawing.Image.FromFile(OpF.FileName)
            If oldImage IsNot Nothing AndAlso oldImage IsNot WaterMarkTmp.WaterMarking.Image Then oldImage.Dispose()
            ' Only PNG keeps its format; JPG, GIF and BMP files are all recorded as ".jpg".
            If System.IO.Path.GetExtension(OpF.FileName).ToLower = ".png" Then
                WaterMarkTmp.WaterMarking.ImageFormat = ".png"
            Else
                WaterMarkTmp.WaterMarking.ImageFormat = ".jpg"
            End If
        End If
    End Sub

    Private Sub btnFontColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontColorButton.Click
        '字体颜色
        Dim OpC As New ColorDialog()
        If OpC.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FontColorButton.BackColor = OpC.Color
        End If
        AngleUpDown.Focus()
    End Sub

    ''' <summary>
    ''' Uses the same radio-to-code mapping as RefreshData, with 0 when nothing is checked.
    ''' </summary>
    Private Function SelectPosition() As Integer
        If TopLeftRadio.Checked Then
            SelectPosition = 1
        ElseIf TopCenterRadio.Checked Then
            SelectPosition = 2
        ElseIf TopRightRadio.Checked Then
            SelectPosition = 3
        ElseIf CenterRadio.Checked Then
            SelectPosition = 0
        ElseIf BottomLeftRadio.Checked Then
            SelectPosition = 4
        ElseIf BottomCenterRadio.Checked Then
            SelectPosition = 5
        ElseIf BottomRightRadio.Checked Then
            SelectPosition = 6
        ElseIf TiledRadio.Checked Then
            SelectPosition = 7
        Else
            SelectPosition = 0
        End If
    End Function

    ''' <summary>
    ''' Handles Click rather than CheckedChanged, so it runs when the user clicks either type radio.
    ''' </summary>
    Private Sub rdo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageTypeRadio.Click, TextTypeRadio.Click
        Call RefreshControlEnabled()
    End Sub

    ''' <summary>
    ''' Text-only and image-only controls switch on the type radios. Angle, opacity and position
    ''' controls are not touched here.
    ''' </summary>
    Private Sub RefreshControlEnabled()
        ContentTextBox.Enabled = TextTypeRadio.Checked
        SelectFontButton.Enabled = TextTypeRadio.Checked
        FontColorButton.Enabled = TextTypeRadio.Checked
        FontSizeUpDown.Enabled = TextTypeRadio.Checked
        SelectImageButton.Enabled = ImageTypeRadio.Checked
        ContentButton.Enabled = TextTypeRadio.Checked
        ImageWidthTextBox.Enabled = ImageTypeRadio.Checked
        ImageHeightTextBox.Enabled = ImageTypeRadio.Checked
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Call RefreshData()
        ' With no image, RefreshData has shown a message and stopped early. The dialog then stays
        ' open, although angle, opacity, type and position were already written.
        If ImageTypeRadio.Checked AndAlso PreviewPictureBox.Image Is Nothing Then Return
        ' The handler sets OK after Close, so ShowAndReturn hands OK to the caller. Cancel only
        ' calls Close.
        Me.Close()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub RefreshData()
        WaterMarkTmp.WaterMarking.Angle = AngleUpDown.Value
        WaterMarkTmp.WaterMarking.Opacity = OpacityUpDown.Value
        WaterMarkTmp.WaterMarking.Type = IIf(TextTypeRadio.Checked, 0, 1)
        If TopLeftRadio.Checked Then
            WaterMarkTmp.WaterMarking.Position = 1
        ElseIf TopCenterRadio.Checked Then
            WaterMarkTmp.WaterMarking.Position = 2
        ElseIf TopRightRadio.Checked Then
            WaterMarkTmp.WaterMarking.Position = 3
        ElseIf BottomLeftRadio.Checked Then
            WaterMarkTmp.WaterMarking.Position = 4
        ElseIf BottomCenterRadio.Checked Then
            WaterMarkTmp.WaterMarking.Position = 5
        ElseIf BottomRightRadio.Checked Then
            WaterMarkTmp.WaterMarking.Position = 6
        ElseIf TiledRadio.Checked Then
            WaterMarkTmp.WaterMarking.Position = 7
        Else
            WaterMarkTmp.WaterMarking.Position = 0
        End If
        ' Text mode saves content in stored form (True direction) and clears Image. Image mode
        ' keeps the earlier Word and font values unchanged.
        If TextTypeRadio.Checked Then
            WaterMarkTmp.WaterMarking.Word = VerifyRtNameAndRtField(ContentTextBox.Text.Trim, True)
            WaterMarkTmp.WaterMarking.FontName = FontNameTextBox.Text.Trim
            WaterMarkTmp.WaterMarking.FontSize = FontSizeUpDown.Value
            WaterMarkTmp.WaterMarking.FontColor = FontColorButton.BackColor
            WaterMarkTmp.WaterMarking.Image = Nothing
        Else
            If PreviewPictureBox.Image Is Nothing Then EchoMsg(DpiScaler.LocalizeText("R63412", "请选择图片")) : Return
            WaterMarkTmp.WaterMarking.Image = PreviewPictureBox.Image
            ' A blank box becomes 0. Otherwise the text, which the KeyPress handlers limit to
            ' typed digits, is converted to the number.
            WaterMarkTmp.WaterMarking.ImgWidth = IIf(String.IsNullOrEmpty(ImageWidthTextBox.Text), 0, ImageWidthTextBox.Text)
            WaterMarkTmp.WaterMarking.ImgHeight = IIf(String.IsNullOrEmpty(ImageHeightTextBox.Text), 0, ImageHeightTextBox.Text)
        End If
        ' ImagePath is cleared in both modes, so the watermark object is left to rely on Image.
        WaterMarkTmp.WaterMarking.ImagePath = ""

    End Sub

    Private Sub radioPosi_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call RefreshControlEnabled()
    End Sub
    '加载系统环境变量
    Private Sub LoadSysVar()
        Dim strFldNameR As String = ""  ' 设置返回的实体变量名
        Dim strAisNameR As String = ""   ' 设置返回的实体变量别名
        Dim sysVar As New cExpressionWrapper
        sysVar.GetSysVar(strFldNameR, strAisNameR)  '获取系统内置变量
        Dim strFLDNames() As String
        ' The two comma-separated lists must have the same count, and each field name needs a dot.
        ' For example, "X.a,X.b" with "A,B" gives nCount 2, strAisName(1) = "a" and strFldName(1)
        ' = "A".
        strFLDNames = Split(strFldNameR, ",")
        Dim strAisNames() As String
        strAisNames = Split(strAisNameR, ",")
        Dim nCount As Integer
        nCount = UBound(strAisNames) + 1
        ' ReDim to nCount makes indices 0 to nCount, and the loop fills 1 to nCount.
        ReDim strFldName(nCount)
        ReDim strAisName(nCount)
        Dim i As Integer
        For i = 1 To nCount
            strAisName(i) = Split(strFLDNames(i - 1), ".")(1)
            strFldName(i) = strAisNames(i - 1) ' 实体字段名称
        Next i
        '加载实体表
        If Not String.IsNullOrEmpty(strRtName) Then
            Dim tableRepo As ESRtTableRepo
            tableRepo = New ESRtTableRepo
            tableRepo.Connect(SessionContext.ConnState)
            objRTs = tableRepo.GetAll(strRtName)
            ' On a failed load the error is shown and an empty collection is put back, so the For
            ' Each in VerifyRtNameAndRtField still works.
            If objRTs Is Nothing Then
                EchoError(tableRepo.ErrNumber, tableRepo.ErrDescription)
                objRTs = New ESRtTables
                Return
            End If
        End If

    End Sub

    Private Sub btnContent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentButton.Click
        Dim str As String = ContentTextBox.Text
        Dim fm As New frmDgn_CustomWaterMarking
        ' The text box is overwritten with str afterwards; the return value of ShowAndReturn is
        ' not checked.
        fm.ShowAndReturn(True, objRTs, strAisName, str)
        ContentTextBox.Text = str
    End Sub
    ''' <summary>
    ''' 字段名称与水印相互转换
    ''' </summary>
    ''' <param name="strSource">源</param>
    ''' <param name="nParam">true表示源为字段名称</param>
    Private Function VerifyRtNameAndRtField(ByVal strSource As String, ByVal nParam As Boolean) As String
        Dim strDesc As String   '目的
        Dim strA As String      '原
        Dim strB As String      '原
        Dim y As ESRtTable   '单个字段
        Dim x As ESRtField
        Dim i As Integer
        ' Empty input returns an empty string without doing any replacements.
        VerifyRtNameAndRtField = ""
        If Len(strSource) = 0 Then Exit Function
        strDesc = strSource
        ' Each system variable appears in the editable text as "<prefix.name>", where the prefix
        ' is this localized text.
        Dim rtl As String = DpiScaler.LocalizeText(34954)
        With Me
            '先将表名称转成水印
            For i = 1 To UBound(strFldName)    ' 设置字段名称
                ' With True, "<prefix.a>" is replaced by "<A>"; with False, "<A>" goes back to
                ' "<prefix.a>".
                If nParam Then
                    strA = rtl & "." & strAisName(i)
                    strB = strFldName(i)
                Else
                    strA = strFldName(i)
                    strB = rtl & "." & strAisName(i)
                End If
                strA = "<" & strA & ">"
                strB = "<" & strB & ">"
                ' Replace starts at position 1, replaces every occurrence (count -1) and ignores
                ' case.
                strDesc = Replace(strDesc, strA, strB, 1, -1, CompareMethod.Text)
            Next i
            For Each y In objRTs
                ' Only simple-style tables are converted; fields of any other table style stay as
                ' they are.
                If y.Style = CESEnum_TabStyle.simple Then    '共有表字段
                    For Each x In y.Fields
                        If nParam Then    '实体字段
                            ' An alias is used when set, and the name otherwise. For example,
                            ' table Id 3 with alias "Order" and field Id 12 named "Qty" turn
                            ' "<Order.Qty>" into "<T3.F12>" with True. False reverses it.
                            strA = IIf(String.IsNullOrEmpty(y.Alias), y.Name, y.Alias) & "." & IIf(String.IsNullOrEmpty(x.Alias), x.Name, x.Alias)
                            strB = ("T" & CStr(y.Id)) & "." & ("F" & CStr(x.Id))
                        Else
                            strA = ("T" & CStr(y.Id)) & "." & ("F" & CStr(x.Id))
                            strB = IIf(String.IsNullOrEmpty(y.Alias), y.Name, y.Alias) & "." & IIf(String.IsNullOrEmpty(x.Alias), x.Name, x.Alias)
                        End If
                        strA = "<" & strA & ">"
                        strB = "<" & strB & ">"
                        strDesc = Replace(strDesc, strA, strB, 1, -1, CompareMethod.Text)
                    Next
                End If
            Next y
            VerifyRtNameAndRtField = strDesc
        End With
    End Function

    Private Sub txtImgWidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImageWidthTextBox.KeyPress
        ' Only digit keys and backspace (Chr(8)) get through; every other key press is discarded.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(8) Then '检查输入是否是 数字 和 退格键
            e.Handled = True
        End If
    End Sub

    Private Sub txtImgHeight_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImageHeightTextBox.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(8) Then '检查输入是否是 数字 和 退格键
            e.Handled = True
        End If
    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewButton.Click
        Try
            ' Writes the controls into the caller's object before rendering, so the preview shows
            ' the current values.
            Call RefreshData() '刷新数据
            Dim sv As New frmPub_ImagePreview
            sv.SetSize(500, 500)
            ' The file is deleted first, so each preview writes a fresh copy to the same path.
            Dim strFile As String = SessionContext.ConnState.loginInfo.workDir & "\wmPreview.png"
            If IO.File.Exists(strFile) Then IO.File.Delete(strFile)
            ' The watermark is rendered at the preview form's size after SetSize.
            WaterMarkTmp.WaterMarking.Width = sv.Width
            WaterMarkTmp.WaterMarking.Height = sv.Height
            WaterMarkTmp.WaterMarking.CreatePic(strFile)
            sv.ShowFile(strFile)
            sv.ShowAndReturn()
            ' Collection runs once the preview is closed, finalizing objects it left behind. The
            ' next preview deletes and rewrites this same file.
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Catch ex As Exception
            ' Any failure in refreshing, rendering or showing is reported with code -1, and the
            ' dialog stays open.
            EchoError(-1, ex.Message)
        End Try
    End Sub
End Class
End Namespace
