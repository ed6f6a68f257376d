' Dialog for choosing how a value is converted to text on export: number-to-text, or date-to-text
' with a format picked from one of three radio-button groups (four-digit date, two-digit date,
' time). The radio handlers show only the active format group and preselect its default option. OK
' runs m_DoAction, which stores the choice in m_asType and m_styleStr. ShowAndReturn then copies
' those fields to the caller only when the dialog closed with OK.
Imports ESCore.EntityXls

Namespace ObtaTor
Public Class frmDgn_Exp_DateStyle

    Public Enum CESEnum_CastType
        NumToChar = 1 '数字到字符
        DateToChar = 0 '日期到字符
    End Enum

    ''' <summary>
    ''' Shows the dialog through the parameterless overload, then reads DialogResult. On any result
    ''' other than OK, the ByRef arguments keep the values the caller passed in.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef transType As Int32, ByRef typeStyle As String) As DialogResult
        ShowAndReturn()
        Dim retVal As DialogResult = Me.DialogResult
        If (retVal = DialogResult.OK) Then
            transType = Me.m_asType
            typeStyle = Me.m_styleStr
        End If
        Return retVal
    End Function

    ''' <summary>
    ''' Starts at 0, the DateToChar value, and m_DoAction only ever assigns NumToChar, so the date
    ''' paths rely on this initial value.
    ''' </summary>
    Private m_asType As Integer = 0
    Private m_styleStr As String

    ''' <summary>
    ''' 初始化日期的默认选择
    ''' </summary>
    Private Sub frmDgn_Exp_DateStyle_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Sets the same defaults the rbDate4 handler applies, so the form opens with the
        ' four-digit group shown and its first choice preselected.
        Me.rbDate2Char.Checked = True
        Me.rbDate4.Checked = True
        Me.grpDate4.Visible = True
        Me.RadioButton6.Checked = True
        Me.grpDate2.Visible = False
        Me.grpTime.Visible = False
    End Sub

    ''' <summary>
    ''' 日期到字符的组的可见性
    ''' </summary>
    Private Sub rbDate2Char_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbDate2Char.CheckedChanged
        Me.grpFormat.Visible = Me.rbDate2Char.Checked
    End Sub

    ''' <summary>
    ''' 数字到字符的组的可见性
    ''' </summary>
    Private Sub rbNum2Char_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbNum2Char.CheckedChanged
        ' Works with rbDate2Char's handler to keep the format panel visible exactly when a date
        ' conversion is selected.
        Me.grpFormat.Visible = Not Me.rbNum2Char.Checked
    End Sub

    ''' <summary>
    ''' 四位数的可见性
    ''' </summary>
    Private Sub rbDate4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDate4.CheckedChanged
        Me.grpDate4.Visible = True
        Me.RadioButton6.Checked = True
        Me.grpDate2.Visible = False
        Me.grpTime.Visible = False
    End Sub

    ''' <summary>
    ''' 两位数的可见性
    ''' </summary>
    Private Sub rbDate2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDate2.CheckedChanged
        Me.grpDate2.Visible = True
        ' Moves the group to the same left offset so whichever format group is active appears in
        ' one place.
        Me.grpDate2.Left = 6
        Me.RadioButton13.Checked = True
        Me.grpDate4.Visible = False
        Me.grpTime.Visible = False
    End Sub

    ''' <summary>
    ''' 时间的可见性
    ''' </summary>
    Private Sub rbTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTime.CheckedChanged
        Me.grpTime.Visible = True
        Me.grpTime.Left = 6
        Me.RadioButton19.Checked = True
        Me.grpDate2.Visible = False
        Me.grpDate4.Visible = False
    End Sub

    ''' <summary>
    ''' 确定按钮
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try
            Me.m_DoAction()
            ' DialogResult becomes OK only after m_DoAction succeeds; if it throws, the error is
            ' echoed and the form stays open.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Call ErrorControl.EchoError(-1, ex.Message, ex.Source, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 确定按钮
    ''' </summary>
    Private Sub m_DoAction()
        ' The number path records only the type, so m_styleStr is left unchanged.
        If Me.rbNum2Char.Checked Then
            Me.m_asType = CESEnum_CastType.NumToChar
            Exit Sub
        End If

        If Me.rbDate4.Checked Then
            For Each ctl As RadioButton In Me.grpDate4.Controls
                If ctl.Checked Then
                    ' Wraps the checked option's caption in single quotes, so a caption X becomes
                    ' 'X'. If no option in the group is checked, the previous m_styleStr stays.
                    Me.m_styleStr = "'" + ctl.Text + "'"
                    Exit For
                End If
            Next
        End If
        If Me.rbDate2.Checked Then
            For Each ctl As RadioButton In Me.grpDate2.Controls
                If ctl.Checked Then
                    Me.m_styleStr = "'" + ctl.Text + "'"
                    Exit For
                End If
            Next
        End If
        If Me.rbTime.Checked Then
            For Each ctl As RadioButton In Me.grpTime.Controls
                If ctl.Checked Then
                    Me.m_styleStr = "'" + ctl.Text + "'"
                    Exit Sub
                End If
            Next
        End If
    End Sub

End Class
End Namespace
