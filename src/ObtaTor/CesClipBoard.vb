' Reads, writes and clears the Windows Forms clipboard by running each operation on a new
' single-threaded-apartment thread and joining it, so callers on any apartment can use it. The
' shared TextOfClipboard field carries the text between the caller and that thread.
Imports ESCORE3_x64
Imports Ocx11_x64.Ocx.CadExcel.ExcelAddin
Imports EsBarcode_x64.EsBarcode
Imports ESPrinter3_x64.EsPrinter
Namespace ObtaTor

Public Class CesClipBoard
    Private Shared TextOfClipboard As String = ""

    Friend Shared Function GetString() As String
        TextOfClipboard = ""

        ' The clipboard API needs an STA thread, and Join makes the caller wait so the field is
        ' filled before it is returned; an empty or non-text clipboard leaves it as "".
        Dim Newthread As New System.Threading.Thread(AddressOf GetText)
        Newthread.SetApartmentState(Threading.ApartmentState.STA)
        Newthread.Start()
        Newthread.Join()
        Newthread = Nothing

        Return TextOfClipboard
    End Function

    Private Shared Sub GetText()
        Dim iData As IDataObject = System.Windows.Forms.Clipboard.GetDataObject()

        If iData IsNot Nothing AndAlso iData.GetDataPresent(DataFormats.Text) Then
            TextOfClipboard = iData.GetData(DataFormats.Text).ToString
        End If
    End Sub

    Friend Shared Sub SetString(ByVal content As String)
        ' Null or empty content returns at once and leaves the clipboard unchanged.
        If (String.IsNullOrEmpty(content)) Then Return
        TextOfClipboard = content

        Dim Newthread As New System.Threading.Thread(AddressOf SetText)
        Newthread.SetApartmentState(Threading.ApartmentState.STA)
        Newthread.Start()
        Newthread.Join()
        Newthread = Nothing
    End Sub

    Private Shared Sub SetText()
        If (String.IsNullOrEmpty(TextOfClipboard)) Then Return
        System.Windows.Forms.Clipboard.SetText(TextOfClipboard)
    End Sub

    Friend Shared Sub ClearClipboard()
        Dim Newthread As New System.Threading.Thread(AddressOf Clipboard.Clear)
        Newthread.SetApartmentState(Threading.ApartmentState.STA)
        Newthread.Start()
        Newthread.Join()
        Newthread = Nothing
    End Sub

End Class

End Namespace
