Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode.Internal

Namespace EsBarcode
    ''' <summary>
    ''' Draws and reads barcodes with ZXing.Net. The code types are those of a 2D-barcode model
    ''' (1 QR, 2 PDF-417, 3 Data Matrix, 4 Code 128, 5 Code 39, 6 ITF, 7 EAN-13, 8 Code 39 extended);
    ''' the last decode is kept for GetResultFound and LastParsedResult.
    ''' </summary>
    Public Class BarcodeHelper
        Private mLast As Result

        Private Shared Function Format(ByVal codeType As Integer) As BarcodeFormat
            Select Case codeType
                Case 2 : Return BarcodeFormat.PDF_417
                Case 3 : Return BarcodeFormat.DATA_MATRIX
                Case 4 : Return BarcodeFormat.CODE_128
                Case 5, 8 : Return BarcodeFormat.CODE_39
                Case 6 : Return BarcodeFormat.ITF
                Case 7 : Return BarcodeFormat.EAN_13
            End Select
            Return BarcodeFormat.QR_CODE
        End Function

        ''' <summary>
        ''' The barcode of content as a w x h image: with the text under it when showText (font from
        ''' textStyle &lt;root&gt;&lt;font fontName fontSize/&gt;&lt;/root&gt;), a logo in the middle of a QR
        ''' code, error correction 1 (high) to 4 (lowest), guard bars of EAN-13 when protectiveStrip.
        ''' </summary>
        Public Function Encode(ByVal content As String, ByVal codeType As Integer, ByVal w As Integer, ByVal h As Integer, ByVal hasLogo As Boolean, ByVal logoPath As String,
                               ByVal showText As Boolean, ByVal textStyle As String, Optional ByVal ecLevel As Integer = 1, Optional ByVal protectiveStrip As Boolean = False) As Image
            Dim fmt As BarcodeFormat = Format(codeType)
            Dim opts As New EncodingOptions With {.Width = w, .Height = h, .Margin = 1, .PureBarcode = Not showText}
            If fmt = BarcodeFormat.QR_CODE Then
                opts.Hints(EncodeHintType.ERROR_CORRECTION) = Choose(Math.Max(1, Math.Min(ecLevel, 4)), ErrorCorrectionLevel.H, ErrorCorrectionLevel.Q, ErrorCorrectionLevel.M, ErrorCorrectionLevel.L)
                opts.Hints(EncodeHintType.CHARACTER_SET) = "UTF-8"
            End If
            Dim writer As New BarcodeWriter With {.Format = fmt, .Options = opts}
            Dim fontName As String = "Arial", fontSize As Single = 9
            If showText AndAlso Not String.IsNullOrEmpty(textStyle) Then
                Dim x As New Xml.XmlDocument With {.XmlResolver = Nothing}
                x.LoadXml(textStyle)
                Dim n As Xml.XmlElement = x.SelectSingleNode("root/font")
                If n IsNot Nothing Then
                    If n.GetAttribute("fontName") <> "" Then fontName = n.GetAttribute("fontName")
                    If IsNumeric(n.GetAttribute("fontSize")) Then fontSize = CSng(n.GetAttribute("fontSize"))
                End If
            End If
            writer.Renderer = New Rendering.BitmapRenderer With {.TextFont = New Font(fontName, fontSize)}
            Dim bmp As Bitmap = writer.Write(content)
            If hasLogo AndAlso fmt = BarcodeFormat.QR_CODE AndAlso IO.File.Exists(logoPath) Then
                Using logo As Image = Image.FromFile(logoPath), g As Graphics = Graphics.FromImage(bmp)
                    Dim s As Integer = Math.Min(bmp.Width, bmp.Height) \ 5
                    g.DrawImage(logo, (bmp.Width - s) \ 2, (bmp.Height - s) \ 2, s, s)
                End Using
            End If
            Return bmp
        End Function

        ''' <summary>Saves the barcode to fileName, in the format of its extension (.svg draws it again as SVG).</summary>
        Public Sub saveBarcodeFile(ByVal img As Image, ByVal content As String, ByVal codeType As Integer, ByVal w As Integer, ByVal h As Integer, ByVal fileName As String, ByVal showText As Boolean)
            Select Case IO.Path.GetExtension(fileName).ToLowerInvariant
                Case ".svg"
                    Dim svg As New BarcodeWriterSvg With {.Format = Format(codeType), .Options = New EncodingOptions With {.Width = w, .Height = h, .PureBarcode = Not showText}}
                    IO.File.WriteAllText(fileName, svg.Write(content).Content)
                Case ".bmp" : img.Save(fileName, Imaging.ImageFormat.Bmp)
                Case ".tif", ".tiff" : img.Save(fileName, Imaging.ImageFormat.Tiff)
                Case ".jpg", ".jpeg" : img.Save(fileName, Imaging.ImageFormat.Jpeg)
                Case Else : img.Save(fileName, Imaging.ImageFormat.Png)
            End Select
        End Sub

        ''' <summary>The text of the first barcode found in img ("" when none).</summary>
        Public Function Decode(ByVal img As Bitmap) As String
            Dim reader As New BarcodeReader With {.AutoRotate = True}
            reader.Options.TryHarder = True
            reader.Options.CharacterSet = "UTF-8"
            mLast = reader.Decode(img)
            Return If(mLast Is Nothing, "", mLast.Text)
        End Function

        ''' <summary>The format and text of the last decode; found tells whether it gave a structured (parsed) result.</summary>
        Public Sub GetResultFound(ByRef typeText As String, ByRef data As String, ByRef found As Boolean)
            If mLast Is Nothing Then typeText = "" : data = "" : found = False : Return
            typeText = mLast.BarcodeFormat.ToString
            data = mLast.Text
            Dim p As Client.Result.ParsedResult = LastParsedResult()
            found = p IsNot Nothing AndAlso p.Type <> Client.Result.ParsedResultType.TEXT
        End Sub

        ''' <summary>The last decode parsed into a structured result (URL, contact, Wi-Fi, ...); Nothing when none.</summary>
        Public Function LastParsedResult() As Client.Result.ParsedResult
            Return If(mLast Is Nothing, Nothing, Client.Result.ResultParser.parseResult(mLast))
        End Function
    End Class
End Namespace
