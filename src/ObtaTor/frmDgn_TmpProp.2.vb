Imports ObtaTor.Utils
Imports ClESRule_x64
Imports T = ObtaTor.clsType

Namespace ObtaTor
Partial Public Class frmDgn_TmpProp
    Inherits BaseDialogForm

    Friend WithEvents FirstOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents FirstActionButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FirstGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents NoEditComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents SecondOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ThirdOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents FourthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents FifthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents FirstNotesBox As System.Windows.Forms.RichTextBox
    Friend WithEvents SecondNotesBox As System.Windows.Forms.RichTextBox
    Private WithEvents DetailsTab As System.Windows.Forms.TabPage
    Friend WithEvents SecondGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents SixthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SeventhOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents EighthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents NinthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents FirstCaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents CountSpinner As System.Windows.Forms.NumericUpDown
    Private WithEvents SecondComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents TenthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SecondCaptionLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents FirstChoiceRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents SecondChoiceRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents ThirdChoiceRadio As MetroFramework.Controls.MetroRadioButton
    Private WithEvents EleventhOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TwelfthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ThirteenthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ThirdCaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FourthCaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents SecondCountSpinner As System.Windows.Forms.NumericUpDown
    Private WithEvents FifthCaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FirstPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SecondPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents NotesTab As System.Windows.Forms.TabPage
    Friend WithEvents ThirdNotesBox As System.Windows.Forms.RichTextBox
    Private WithEvents SecondActionButton As MetroFramework.Controls.MetroButton
    Private WithEvents SixthCaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FourteenthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ThirdPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents FifteenthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents LogoPicture As System.Windows.Forms.PictureBox
    Private WithEvents ThirdActionButton As MetroFramework.Controls.MetroButton
    Private WithEvents SeventhCaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents FourthActionButton As MetroFramework.Controls.MetroButton
    Friend WithEvents ThirdGroupBox As ControlLibrary.MyGroupBox
    Friend WithEvents FourthChoiceRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents FifthChoiceRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents SixthChoiceRadio As MetroFramework.Controls.MetroRadioButton
    Friend WithEvents FifthActionButton As MetroFramework.Controls.MetroButton
    Private WithEvents EighthCaptionLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents FourthGroupBox As ControlLibrary.MyGroupBox
    Private WithEvents FourthPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SixthActionButton As MetroFramework.Controls.MetroButton
    Friend WithEvents FourthNotesBox As System.Windows.Forms.RichTextBox
    Private WithEvents SixteenthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SeventeenthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents NinthCaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents EighteenthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents NineteenthOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents FifthPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SixthPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents SeventhPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents EighthPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TwentiethOptionCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents NinthPlainCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents TenthPlainCheckBox As MetroFramework.Controls.MetroCheckBox

#Region " Load bieu mau "

    ''' <summary>
    ''' Shows the dialog and returns its result. A tabIndex of 0 or below keeps every tab, and a
    ''' higher value keeps only the tab at that position. rtName carries the current template name
    ''' in and, only when the result is OK, the confirmed name out.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal tabIndex As Integer, ByVal rtId As String, ByRef rtName As String) As DialogResult

        Me._currentTemplateId = rtId
        ' Starts from the caller's name so that confirming without edits hands back the same
        ' value.
        Me._currentTemplateCode = rtName

        If tabIndex > 0 Then
            ' Removes pages from the highest position down so that positions not yet visited keep
            ' their meaning as pages are taken out. With 10 or more pages, only the one at
            ' tabIndex is left of positions 0 to 9. Fewer than 10 pages makes RemoveAt throw
            ' ArgumentOutOfRangeException.
            For i = 9 To 0 Step -1
                If i <> tabIndex Then MainTabControl.TabPages.RemoveAt(i)
            Next
        End If

        ' This page is removed whatever tabIndex is, so it is never shown.
        MainTabControl.TabPages.Remove(_tabPage8)
        ' Feature levels of 3 or below never get the advanced tab.
        If SessionContext.ConnState.loginInfo.feature <= 3 Then
            MainTabControl.TabPages.Remove(Me.DetailsTab)
        End If

        ' Only the single-tab view of position 2 hides this button.
        If tabIndex = 2 Then QuaternaryButton.Visible = False

        ' After the removals, position 0 is the first page left, which is the requested tab in
        ' single-tab mode.
        MainTabControl.SelectedIndex = 0
        MyBase.ShowAndReturn()
        ShowAndReturn = Me.DialogResult

        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ' On any result other than OK, the caller's rtName is left as it was passed in.
            rtName = _currentTemplateCode
        End If

    End Function

#End Region

End Class
End Namespace
