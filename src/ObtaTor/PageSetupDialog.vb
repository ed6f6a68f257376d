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

    Private Sub OnGridCellValidating(b As Object, c As DataGridViewCellValidatingEventArgs) Handles Grid.CellValidating
        Dim ReturnValue As Integer
        Dim cen As Integer
        Dim esColumn = Grid.RealColumnIndex(c.ColumnIndex)
        ' Only the address column is checked; edits in every other column pass through
        ' unvalidated.
        If (esColumn <> GridColumn.Address) Then
            Exit Sub
        End If

        On Error GoTo L0
        Dim eXls = CStr(c.FormattedValue)
        ' An empty address is accepted, so the cell can be cleared.
        If String.IsNullOrEmpty(eXls) Then Exit Sub

        Dim ResultString As String = ""
        If (Not CellAddressHelper.TryParseCell(eXls, ReturnValue, cen, ResultString)) Then
            ' Cancelling keeps focus in the cell until the user types an address that parses.
            c.Cancel = True
            PrintVarLabel.Text = DpiScaler.LocalizeText(33030)
        End If
        Exit Sub

L0:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub


    Private Sub OnEditWaterMarkClick(b As Object, c As EventArgs) Handles WaterMarkSettingButton.Click
        Dim eDgn As frmDgn_WaterMarkingSetting
        Dim a As New ESWaterMarking
        ' An existing watermark is passed to the editor as is; a fresh one is kept only when the
        ' editor returns OK.
        If (_waterMark IsNot Nothing) Then a = _waterMark
        eDgn = New frmDgn_WaterMarkingSetting
        If eDgn.ShowAndReturn(a, _expressionContext, True) = DialogResult.OK Then _waterMark = a

    End Sub

    Private Sub OnWatermarkTypeClick(b As Object, c As EventArgs) Handles CustomWatermarkRadio.Click, SystemWatermarkRadio.Click, NoWatermarkRadio.Click
        ' Only a text watermark has settings to edit.
        Me.WaterMarkSettingButton.Enabled = Me.CustomWatermarkRadio.Checked
    End Sub


    Private Sub OnPreviewClick(b As Object, c As EventArgs) Handles PreviewButton.Click

        If (Not ValidateAndSave()) Then Exit Sub

        ' Preview closes with Retry rather than OK, so callers must test for Retry.
        Me.DialogResult = DialogResult.Retry
        Me.Close()

    End Sub

End Class
End Namespace
