' Dialog that asks for a name and a type, checks the name, and returns it with a prefix and a type
' tag. ShowAndReturn shows the form, and the OK click runs DoValid before building the final
' string. Option Compare Text makes the combo-text comparisons below case-insensitive.
Option Compare Text
Imports ESCore3_x64

Namespace ObtaTor
Public Class frmDgn_Exp_Input

#Region "平台支持代码"
	Dim mName As String '返回对象名称
	''' <summary>
	''' inputItem is written only when the dialog closes with OK; otherwise the caller's value is
	''' left as it was.
	''' </summary>
	Public Overloads Function ShowAndReturn(ByRef inputItem As String) As DialogResult
		ShowAndReturn()
		Select Case Me.DialogResult
			Case Windows.Forms.DialogResult.OK
				inputItem = mName
		End Select

		Return Me.DialogResult
	End Function

#End Region

	Private Sub frmDgn_Exp_Input_Load(sender As Object, e As EventArgs) Handles Me.Load
		cboType.AddItem(DpiScaler.LocalizeText(3604), "", True) '字符
		cboType.AddItem(DpiScaler.LocalizeText(3605), "", True) '数字
		cboType.AddItem(DpiScaler.LocalizeText(3606), "", True) '日期

		' Selects the first item by default, so the string tag is used unless the user changes the
		' selection.
		cboType.SelectedIndex = 0
	End Sub

	Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CnlButton.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
		Try
			If Not DoValid() Then
				Return
			End If

			' Relies on DoValid having set mName. For example, "Qty" with the second item selected
			' becomes the localized prefix & ".Qty[N]".
			mName = DpiScaler.LocalizeText(3607) & "." & mName

			' If the combo text matches none of the three items, no tag is added.
			If cboType.Text = DpiScaler.LocalizeText(3604) Then
				mName &= "[S]"
			ElseIf cboType.Text = DpiScaler.LocalizeText(3605) Then
				mName &= "[N]"
			ElseIf cboType.Text = DpiScaler.LocalizeText(3606) Then
				mName &= "[D]"
			End If

			Me.DialogResult = System.Windows.Forms.DialogResult.OK
			Me.Close()

		Catch ex As Exception
			ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
		End Try
	End Sub

	Private Function DoValid() As Boolean
		' mName keeps the result of ClearSpecChar even when validation fails, but the next OK
		' click rebuilds it.
		mName = PubFunc.ClearSpecChar(TextBox1.Text)
		If Len(mName) = 0 Then
			ErrorControl.EchoMsg(DpiScaler.LocalizeText("3608", ""))
			Return False
		End If

		Dim errMsg As String = ""
		If Not ValidFunc.Valid_ObjName(mName, errMsg) Then
			ErrorControl.EchoError(-1, errMsg, "", True, 0)
			Return False
		End If

		Return True
	End Function
End Class
End Namespace
