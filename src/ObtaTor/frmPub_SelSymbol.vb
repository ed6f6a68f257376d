' Modal picker for a control character: each symbol button stores its Text, sets OK and closes,
' and ShowAndReturn hands that text back through desc.
Namespace ObtaTor
Public Class frmPub_SelSymbol

    Private mStrRet As String

    Public Overloads Function ShowAndReturn(ByRef desc As String) As System.Windows.Forms.DialogResult
        Me.ShowDialog()
        ShowAndReturn = DialogResult

        ' Assigned whatever the result, so closing without a button passes back mStrRet's previous
        ' value.
        desc = mStrRet
    End Function

    Private Sub frmPub_SelSymbol_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub SymbolButton_Click(sender As Object, e As EventArgs) Handles TabButton.Click, RsButton.Click, GsButton.Click, FsButton.Click, CarriageReturnButton.Click, LineFeedButton.Click

        mStrRet = sender.Text

        '返回 确定
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
