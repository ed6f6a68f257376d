Namespace ObtaTor
    ''' <summary>Shows the structured content a decoded barcode carries (link, contact, Wi-Fi, ...), one line a value.</summary>
    Friend Class frmAdm_ExtendedResultForm
        Inherits BaseDialogForm

        Private ReadOnly mText As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
        Private mResult As ZXing.Client.Result.ParsedResult

        Public Sub New()
            Text = DpiScaler.LocalizeText("R59552", "扩展信息")
            Size = New Size(420, 300)
            StartPosition = FormStartPosition.CenterParent
            Controls.Add(mText)
        End Sub

        Public Property Result As ZXing.Client.Result.ParsedResult
            Get
                Return mResult
            End Get
            Set(ByVal value As ZXing.Client.Result.ParsedResult)
                mResult = value
                mText.Text = If(value Is Nothing, "", value.Type.ToString & vbCrLf & value.DisplayResult.Replace(vbLf, vbCrLf))
            End Set
        End Property
    End Class
End Namespace
