' Lets the user pick one system variable from a list whose names come from a comma-separated
' localized string, with each name shown wrapped in braces. OK and a double-click both store the
' selected text. ShowAndSelect opens the dialog modally and passes the stored text out only when
' the result is OK.
Option Compare Text

Friend Class SystemVariableDialog
	Inherits ObtaTor.BaseDialogForm
	
	Private m_result As String
	
	Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
		' The list's Text holds the braced form, such as "{Name}", so the caller receives it with
		' the braces.
		m_result = Me.lstSys.Text
		Me.DialogResult = Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub
	
	Private Sub frmStd_SelSysVar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim strItems() As String
		Dim lngI As Integer
		Dim strSysVars As String
		' With On Error Resume Next, a failure while reading or splitting the resource is skipped,
		' and the list can end up empty or partly filled instead of stopping the load.
		On Error Resume Next
		strSysVars = DpiScaler.LocalizeText("R34985")
		' Each comma-separated piece becomes one item, so "A,B" is shown as "{A}" and "{B}".
		strItems = Split(strSysVars, ",")
		For lngI = 0 To UBound(strItems)
			Me.lstSys.Items.Add("{" & strItems(lngI) & "}")
		Next lngI
	End Sub
	
	Private Sub lstSys_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSys.DoubleClick
		' A double-click counts as OK only when the list has items.
		If Me.lstSys.Items.Count > 0 Then
			cmdOK_Click(Me.cmdOK, New System.EventArgs())
		End If
	End Sub

    Public Function ShowAndSelect(ByRef sysVar As String) As System.Windows.Forms.DialogResult
        Dim nRet As System.Windows.Forms.DialogResult
        nRet = Me.ShowDialog()
        If nRet = Windows.Forms.DialogResult.OK Then
            sysVar = m_result
        End If
        Return nRet
    End Function
	
End Class
