' Edits a field's not-null condition in a modal dialog. The caller passes the field to
' ShowForField, and Load connects a repository and fills the controls from it. OK copies the
' controls into the field and then saves or removes the condition. The field is handed back
' through the ByRef parameter only when the dialog closes with OK.
Option Compare Text
Imports ObtaTor

Friend Class NotNullCondDialog
    Dim _expF As ESRtField
    Dim _title As String
    Dim _rep As ESRtFieldRepo

    ''' <summary>
    ''' Load reads _expF, so the dialog must be opened through this method rather than ShowDialog
    ''' directly.
    ''' </summary>
    Public Function ShowForField(ByRef expF As ESRtField, title As String) As DialogResult
        _expF = expF
        _title = title

        Dim u = Me.ShowDialog()
        If u = Windows.Forms.DialogResult.OK Then
            expF = _expF
        End If

        Return u
    End Function

    Private Sub cmdCancel_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdCancel.Click

        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cmdOk_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdOk.Click
        Try
            _expF.NotNullCond.Cond = ExpressionTextBox.Text
            _expF.NotNullCond.Distinct = Me.DistinctCheckBox.Checked
            ' An empty condition deletes the stored one instead of saving a blank. Any repository
            ' failure is raised, so the dialog stays open and shows the message.
            If Not String.IsNullOrEmpty(_expF.NotNullCond.Cond) Then
                If Not _rep.SaveNotNullCond(_expF) Then
                    Err.Raise(_rep.ErrNumber, , _rep.ErrDescription)
                End If
            Else
                If Not _rep.RemoveNotNullCond(_expF) Then
                    Err.Raise(_rep.ErrNumber, , _rep.ErrDescription)
                End If
            End If

            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    Private Sub frmDgn_NotNullCond_Load(sender As Object, e As EventArgs) Handles Me.Load
        _rep = New ESRtFieldRepo
        _rep.Connect(SessionContext.ConnState, "", "")
        Me.ExpressionTextBox.Text = _expF.NotNullCond.Cond
        Me.DistinctCheckBox.Checked = _expF.NotNullCond.Distinct
    End Sub

    Private Sub btnExp_Click(sender As Object, e As EventArgs) Handles btnExp.Click

        Dim frm As New frmDgn_Exp
        ' On OK the textbox is reloaded from the field's condition, which is the editor's first
        ' argument.
        If frm.ShowAndReturn(_expF.NotNullCond.Cond, False, Enum_ExpDataType.Exp_Bind, Enum_esExpUseFor.Exp_NotNullCond, Enum_ExpDataType.Exp_Bind, "", _title, DpiScaler.LocalizeText("2700"), False, 0, "", "", "", "", False) = DialogResult.OK Then
            Me.ExpressionTextBox.Text = _expF.NotNullCond.Cond
        End If
    End Sub

End Class
