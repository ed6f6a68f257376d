' Collects timestamped debug messages into a list. ShowMessage posts each message through a
' delegate created in the constructor, so AddMessage runs on the form's thread. A user close only
' hides the window.
Namespace ObtaTor
Public Class frmDgn_Debug
    Private Delegate Sub MessageHandler(ByVal s As String)
    Private messageHandlerInstance As MessageHandler = Nothing

    Private Sub AddMessage(ByVal s As String)
        MessageList.Items.Add(s)
    End Sub

    Public Sub ShowMessage(ByVal s As String)
        ' BeginInvoke queues AddMessage to the thread that owns the form and returns at once, so
        ' callers on any thread can log.
        BeginInvoke(messageHandlerInstance, New Object() {DateTime.Now.ToLocalTime.ToLongTimeString & ": " & s})
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        messageHandlerInstance = New MessageHandler(AddressOf AddMessage)

    End Sub
    Private Sub frmDgn_Debug_FormClosing(ByVal sender As Object, _
          ByVal e As FormClosingEventArgs) _
          Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            ' Hiding instead of closing keeps the form and its list for later ShowMessage calls.
            ' Other close reasons still close it.
            e.Cancel = True
            Me.Visible = False
        End If
    End Sub

    Private Sub MessageList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MessageList.SelectedIndexChanged
        If MessageList.SelectedIndices.Count > 0 Then
            HelpTips.Active = True
            HelpTips.SetToolTip(Me.MessageList, MessageList.Items.Item(MessageList.SelectedIndex).ToString)
        Else
            HelpTips.Active = False
        End If
    End Sub
End Class
End Namespace
