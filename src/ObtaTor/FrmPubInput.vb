' Modal text-input dialog: ShowAndReturn stores prompt, caption and initial text in fields, Load
' copies them into the controls, and the OK handler writes the text cleaned by
' PubFunc.ClearSpecChar back into mTxt so ShowAndReturn can return it to the caller by reference.
Namespace ObtaTor
Public Class FrmPubInput

    Private mStrCaption As String
    Private mTxt As String
    Private mstrPrompt As String
    Private StrExists As String

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        If txtContent.UseSystemPasswordChar = False Then
            ' Outside password mode, OK does nothing while the cleaned text is Nothing or empty;
            ' in password mode an empty value is accepted.
            If PubFunc.ClearSpecChar(txtContent.Text) Is Nothing Then Exit Sub
            If PubFunc.ClearSpecChar(txtContent.Text).Length = 0 Then Exit Sub
        End If

        mTxt = PubFunc.ClearSpecChar(txtContent.Text)

        '返回 确定
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub FrmPubInput_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtContent.Text = mTxt
        lblTitle.Text = mstrPrompt
        Me.Text = mStrCaption
        txtContent.SelectionLength = Len(mTxt)
        ' Cleared so mTxt holds only what OK stores; content is overwritten only when the dialog
        ' returns OK, so Cancel leaves the caller's value unchanged.
        mTxt = ""
    End Sub

    Public Overloads Function ShowAndReturn(prompt As String, Optional title As String = "", Optional ByRef content As String = "", Optional exists As String = "", Optional isPwd As Boolean = False, Optional noCancel As Boolean = False) As Windows.Forms.DialogResult
        mstrPrompt = prompt
        mStrCaption = title
        mTxt = content
        StrExists = exists
        txtContent.UseSystemPasswordChar = isPwd
        Me.cmdCancel.Visible = Not noCancel
        If Me.ShowDialog = DialogResult.OK Then
            content = mTxt
        End If

        Return DialogResult
    End Function
End Class
End Namespace
