' Collects multi-line text in a modal dialog. ShowAndReturn puts the title and starting text into
' fields, and the Load handler copies them into the form. The OK handler copies the edited text
' back before closing, so ShowAndReturn can hand it to the caller's ByRef argument.
Namespace ObtaTor
Public Class frmPub_InputMultiline
    Private WinTitle As String
    Private ResultContent As String

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        '对情况进行处理
        ResultContent = txtContent.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub frmPub_InputMultiline_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtContent.Text = ResultContent
        If Not String.IsNullOrEmpty(WinTitle) Then
            Me.Text = WinTitle
        End If
    End Sub

    ''' <summary>
    ''' 返回数据
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowAndReturn(Optional ByVal title As String = "", Optional ByRef content As String = "") As DialogResult
        WinTitle = title
        ResultContent = content

        ' The caller's content is overwritten only on OK; on Cancel it keeps its original value.
        If Me.ShowDialog() = DialogResult.OK Then
            content = ResultContent
        End If

        Return Me.DialogResult
    End Function

    Private Sub txtContent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtContent.Click
    End Sub
End Class
End Namespace
