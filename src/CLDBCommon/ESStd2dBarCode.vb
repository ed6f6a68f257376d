Namespace CLDBCommon
    ''' <summary>
    ''' A 2D-barcode model: symbology, the named parts of its content joined by SplitChars, logo,
    ''' text style and error correction. SplitChars is kept in its shown form, where a symbol that
    ''' cannot be typed stands as {code} (e.g. "{9}" for a tab).
    ''' </summary>
    Public Class ESStd2dBarCode
        Inherits ESStdDef
        Public CodeType As Integer = CESEnum_CodeType.enuType_QRCODE
        Public PartNum As Integer
        Public SplitChars As String = ""
        Public HasLogo As Boolean
        Public LogoName As String = ""
        Public LogoPath As String = ""
        Public TextStyle As String = ""
        Public PureBarcode As Boolean
        Public ErrorCorrectionLevel As Integer = 1
        Public ProtectiveStrip As Boolean
        Public WebUrl As String = ""
        Public BuiltIn As Boolean
        Public BuiltInId As Integer
        Public Maximum As Integer
        Public Parts As New List(Of CESType_2dBarCodePart)

        Public Sub SetPartNumber(ByVal n As Integer)
            PartNum = n
            While Parts.Count > n : Parts.RemoveAt(Parts.Count - 1) : End While
            While Parts.Count < n : Parts.Add(New CESType_2dBarCodePart With {.No = Parts.Count}) : End While
        End Sub

        Public Sub SetPart(ByVal part As CESType_2dBarCodePart, ByVal index As Integer)
            If index >= Parts.Count Then SetPartNumber(index + 1)
            Parts(index) = part
        End Sub

        Public Function Getpart(ByVal index As Integer) As CESType_2dBarCodePart
            Return Parts(index)
        End Function

        ''' <summary>The separator as shown: symbols below a space become {code}.</summary>
        Public Function MakeSplitCharsDesc() As String
            Dim sb As New Text.StringBuilder
            For Each c As Char In If(SplitChars, "")
                If AscW(c) < 32 Then sb.Append("{" & AscW(c) & "}") Else sb.Append(c)
            Next
            Return sb.ToString
        End Function

        ''' <summary>The separator to use: each {code} of the shown form becomes its symbol.</summary>
        Public Function MakeSplitCharsSpec(ByVal desc As String) As String
            Return Text.RegularExpressions.Regex.Replace(If(desc, ""), "\{(\d+)\}", Function(m) ChrW(CInt(m.Groups(1).Value)).ToString)
        End Function
    End Class
End Namespace
