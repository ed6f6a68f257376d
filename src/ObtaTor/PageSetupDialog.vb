' Handles part of a page setup dialog's input. It rejects typed cell addresses that do not parse,
' and lets the user edit a custom watermark, with the editor button enabled only while the custom
' option is chosen. Preview validates and saves the settings before closing the dialog.
Imports MetroFramework.Controls
Imports MetroFramework.Forms
Imports Ocx11

Namespace ObtaTor
Partial Friend Class PageSetupDialog
    Inherits BaseDialogForm

    Private Enum GridColumn As Integer
        Address = 1
        Display = 2
        Delete = 3
        Exp = 4
        ExpType = 5
    End Enum

    Private Structure ColumnInfo
        Dim Index As Integer
        Dim Title As String
        Dim DataType As PrinterForms.MeasurementUnit
        Dim Width As Integer
        Dim Height As Integer
    End Structure

    Private Enum DisplayMode As Integer
        Display = 0
        Exp = 1
    End Enum

    ''' <summary>
    ''' Only the address column is checked, and an empty entry is allowed. A parse failure sets
    ''' e.Cancel, which keeps the user in the cell, and shows a localized message in the label.
    ''' </summary>
    Private Sub OnGridCellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Grid.CellValidating
        Dim row As Integer
        Dim col As Integer
        Dim column = Grid.RealColumnIndex(e.ColumnIndex)
        If (column <> GridColumn.Address) Then
            Exit Sub
        End If

        ' Any runtime error in the parse is passed to ErrorControl.EchoError, and the method then
        ' ends without cancelling the edit.
        On Error GoTo L0
        Dim address = CStr(e.FormattedValue)
        If String.IsNullOrEmpty(address) Then Exit Sub

        Dim errText As String = ""
        If (Not CellAddressHelper.TryParseCell(address, row, col, errText)) Then
            e.Cancel = True
            PrintVarLabel.Text = DpiScaler.LocalizeText(33030)
        End If
        Exit Sub

L0:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub


    Private Sub OnEditWaterMarkClick(sender As Object, e As EventArgs) Handles WaterMarkSettingButton.Click
        Dim editor As frmDgn_WaterMarkingSetting
        Dim mark As New ESWaterMarking
        ' The existing watermark object goes to the editor if there is one; otherwise a fresh
        ' default is used. _waterMark is assigned only when the editor returns OK.
        If (_waterMark IsNot Nothing) Then mark = _waterMark
        editor = New frmDgn_WaterMarkingSetting
        If editor.ShowAndReturn(mark, _expressionContext, True) = DialogResult.OK Then _waterMark = mark

    End Sub

    ''' <summary>
    ''' One handler serves all three radio buttons, so the button state always follows the custom
    ''' option after any of them is clicked.
    ''' </summary>
    Private Sub OnWatermarkTypeClick(sender As Object, e As EventArgs) Handles CustomWatermarkRadio.Click, SystemWatermarkRadio.Click, NoWatermarkRadio.Click
        Me.WaterMarkSettingButton.Enabled = Me.CustomWatermarkRadio.Checked
    End Sub


    Private Sub OnPreviewClick(sender As Object, e As EventArgs) Handles PreviewButton.Click

        If (Not ValidateAndSave()) Then Exit Sub

        ' Preview closes with Retry rather than OK, so callers must test for Retry.
        Me.DialogResult = DialogResult.Retry
        Me.Close()

    End Sub

End Class
End Namespace
