' Shows the template-properties dialog modally after trimming its tabs, and hands the edited
' template code back through rtName only when the user confirms with OK.
Imports ObtaTor.Utils
Imports ClESRule_x64
Imports T = ObtaTor.clsType

Namespace ObtaTor
Partial Public Class frmDgn_TmpProp
    Inherits BaseDialogForm

    Private WithEvents FirstCaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents SecondCaptionLabel As MetroFramework.Controls.MetroLabel

#Region " Load bieu mau "

    Public Overloads Function ShowAndReturn(ByVal tabIndex As Integer, ByVal rtId As String, ByRef rtName As String) As DialogResult

        Me._currentTemplateId = rtId
        Me._currentTemplateCode = rtName

        If tabIndex > 0 Then
            ' Walking indices from 9 down to 0 keeps the positions of pages not yet removed
            ' stable; with tabIndex 3, every page except the fourth is removed, so ten pages must
            ' exist.
            For i = 9 To 0 Step -1
                If i <> tabIndex Then MainTabControl.TabPages.RemoveAt(i)
            Next
        End If

        MainTabControl.TabPages.Remove(_tabPage8)
        ' Feature levels of 3 or below hide the advanced tab.
        If SessionContext.ConnState.loginInfo.feature <= 3 Then
            MainTabControl.TabPages.Remove(Me.tpgAdvanced)
        End If

        If tabIndex = SettingTab.Auth Then btnDsnAuth.Visible = False

        MainTabControl.SelectedIndex = 0
        MyBase.ShowAndReturn()
        ShowAndReturn = Me.DialogResult

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ' If the dialog is cancelled, the caller's rtName is left as it was.
            rtName = _currentTemplateCode
        End If

    End Function

#End Region

End Class
End Namespace
