' Modal editor for one workflow link. ShowEditor stores the caller's link, note, countersign flag,
' start-task type and line colour in fields before ShowDialog. Load fills the controls from those
' fields, and the radio handlers keep dependent controls in step. OK validates the joint settings
' and writes the controls back onto the link, which the caller gets back only on OK.
Option Compare Text
Option Strict Off
Option Explicit On

Imports ObtaTor.PubFunc, ObtaTor.ErrorControl
Imports ObtaTor.frmDgn_Exp

Namespace ObtaTor
Partial Friend Class WorkflowLinkDialog
	Inherits BaseDialogForm

    ''' <summary>
    ''' On Cancel neither ByRef argument is reassigned, so a colour picked in the dialog is dropped.
    ''' m联系 is cleared afterwards so the form holds no link.
    ''' </summary>
    Public Function ShowEditor(ByRef i联系 As cWfLink, ByVal s线注 As String _
                      , ByVal b会签式 As Boolean, ByVal i起点任务类型 As Integer, ByRef c连线颜色 As Color) As DialogResult
        m联系 = i联系
        m连线注释 = s线注
        m是会签式 = b会签式
        m起点任务类型 = i起点任务类型
        m连线颜色 = c连线颜色
        Dim ret As DialogResult = ShowDialog()
        If ret = Windows.Forms.DialogResult.OK Then
            i联系 = m联系
            c连线颜色 = m连线颜色
        End If
        m联系 = Nothing
        Return ret
    End Function

	''' <summary>
	''' Set by ShowEditor and read by Load, the OK handler and the colour picker.
	''' </summary>
	Dim m连线注释 As String
	Dim m是会签式 As Boolean
	Dim m起点任务类型 As Integer
	Dim m联系 As cWfLink
    Dim m连线颜色 As Drawing.Color

	Private Sub cmdExp_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExp.Click
		'加载编辑表达式对话窗体
        Dim dlg As New frmDgn_Exp
        On Error GoTo EH
        With dlg
            Dim strExps As MetroFramework.Controls.MetroTextBox = txtExp
            ' Asks for a boolean expression for the CanDo_WfStop use, seeded with the current text
            ' and the link note.
            Dim nRet As DialogResult = .ShowAndReturn(strExps.Text, False, Enum_ExpDataType.BooleanType, Enum_esExpUseFor.CanDo_WfStop, Enum_ExpDataType.BooleanType, "", m连线注释, "", False, 0, "", "", "", "", False)
            If nRet = Windows.Forms.DialogResult.OK Then
            End If
        End With
        dlg = Nothing
        Exit Sub
EH:
        EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

	Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        On Error GoTo EH
		
        ' On a failed check the message has already been shown and the dialog stays open with the
        ' link untouched.
        If Not 检查会签设置() Then Exit Sub
		With m联系
            .ExpDesc = Trim(txtExp.Text)
            ' An expression counts only when the conditional option is chosen and text remains
            ' after ClearSpecChar and trimming. ExpDesc keeps the raw text either way.
            .HasExp = _optCond_1.Checked And Trim(ClearSpecChar(txtExp.Text)) <> ""
            .JointType = IIf(_optMf_1.Checked, CESEnum_wfJointType.JointType_AsConditionItem, CESEnum_wfJointType.JointType_AllTaskDone)
            If .JointType = CESEnum_wfJointType.JointType_AsConditionItem Then
                ' Option Strict Off converts the text implicitly; an empty box stores 0.
                .JointNum = IIf(txtJointNum.Text = "", 0, txtJointNum.Text)
                .JointNumType = cboJointType.ItemData
            Else
                .JointNum = 0
                .JointNumType = CESEnum_wfJointNumType.JointNumType_Num
            End If
            If String.IsNullOrEmpty(txtLinkDesc.Text) Then
                .LinkDesc = ""
            Else
                ' Angle brackets are stored escaped, so "a<b" becomes "a&lt;b"; Load reverses
                ' this.
                .LinkDesc = txtLinkDesc.Text.Replace("<", "&lt;").Replace(">", "&gt;")
            End If
		End With
		Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
		
ExitHere:
		Exit Sub
EH:
        EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume ExitHere
	End Sub

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
	End Sub

	Private Sub frmDgn_wfLine_Load(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandle

        ' Each caption takes one of two localized keys, depending on whether m起点任务类型 equals 2. Tab
        ' 1 is set here, before Load may remove it.
        chkMf.Text = DpiScaler.LocalizeText("R" & CStr(IIf(m起点任务类型 = 2, 34917, 34903)))
        SSTab1.TabPages.Item(1).Text = DpiScaler.LocalizeText("R" & CStr(IIf(m起点任务类型 = 2, 34918, 34905)))
        Label5.Text = DpiScaler.LocalizeText("R" & CStr(IIf(m起点任务类型 = 2, 34920, 34909)))
        Frame1.Text = DpiScaler.LocalizeText("R" & CStr(IIf(m起点任务类型 = 2, 34919, 34910)))

        ColorCombo.BackColor = m连线颜色

		'初始化
		cboJointType.Clear()

		Dim i As Integer
		' Adds item data 0 and 1; 检查会签设置 caps the count at 100 for item data 1.
		For i = 0 To 1
			cboJointType.AddItem(i, DpiScaler.LocalizeText("R" & (34914 + i)), True)
		Next 
		
		With m联系

            txtFromTask.Text = .FromTaskName
            txtToTask.Text = .ToTaskName
			chkMf.Checked = m是会签式
			If .HasExp Then
				_optCond_0.Checked = False
                _optCond_1.Checked = True
				cmdExp.Enabled = True
                txtExp.Text = .ExpDesc
			Else
				_optCond_0.Checked = True
                _optCond_1.Checked = False
				cmdExp.Enabled = False
                txtExp.Text = ""
			End If
			optCond_click(IIf(.HasExp, _optCond_1, _optCond_0), New System.EventArgs())
            If .JointType = CESEnum_wfJointType.JointType_AsConditionItem Then
                _optMf_1.Checked = True
                _optMf_0.Checked = False
                txtJointNum.Enabled = False
                cboJointType.Enabled = False
                txtJointNum.Text = .JointNum
                cboJointType.ItemData = .JointNumType
            Else
                _optMf_1.Checked = False
                _optMf_0.Checked = True
                txtJointNum.Enabled = True
                cboJointType.Enabled = True
                txtJointNum.Text = .JointNum
                cboJointType.ItemData = .JointNumType
            End If
            If String.IsNullOrEmpty(.LinkDesc) Then
                txtLinkDesc.Text = ""
            Else
                txtLinkDesc.Text = .LinkDesc.Replace("&lt;", "<").Replace("&gt;", ">")
            End If
            ' Sets the final enabled state of the count controls from the chosen option,
            ' overriding the branches above.
            optMf_Click(IIf(.JointType = CESEnum_wfJointType.JointType_AsConditionItem, _optMf_1, _optMf_0), New System.EventArgs())
		End With
        If Not m是会签式 Then
            SSTab1.TabPages.RemoveAt(1)
        End If
		
ExitHere:
		Exit Sub
ErrHandle: 
		EchoError(Err.Number, Err.Description, Me.Text, True, 0)
		Resume ExitHere
	End Sub

	Private Sub optCond_click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optCond_0.CheckedChanged, _optCond_1.CheckedChanged
		' Both radio buttons raise CheckedChanged on a switch; acting only for the newly checked
		' one avoids doing the work twice.
		If eventSender.Checked Then
			cmdExp.Enabled = _optCond_1.Checked
			If _optCond_0.Checked Then txtExp.Text = ""
		End If
	End Sub

    Private Sub optMf_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _optMf_1.CheckedChanged, _optMf_0.CheckedChanged
        If eventSender.Checked Then
            txtJointNum.Enabled = _optMf_1.Checked
            cboJointType.Enabled = _optMf_1.Checked
            If _optMf_0.Checked Then txtJointNum.Text = ""
        End If
    End Sub

	Private Sub txtJointNum_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtJointNum.KeyPress
		' Lets through only numeric keys while the box holds fewer than four characters, and
		' always lets backspace through. With "1234" in the box, a fifth digit is rejected.
		If (Not IsNumeric(eventArgs.KeyChar) Or txtJointNum.Text.Length >= 4) And Not (eventArgs.KeyChar = ChrW(8)) Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Runs only for the conditional joint option. The count must be present, numeric and at least
	''' 1, and at most 100 when the type's item data is 1; 150 fails there but passes with item data
	''' 0. On failure it shows tab 1, focuses the box and raises Label5's caption, and the function
	''' returns its default False.
	''' </summary>
	Private Function 检查会签设置() As Boolean
        On Error GoTo EH

        If _optMf_1.Checked Then
            If Len(txtJointNum.Text) = 0 Then
                SSTab1.SelectedIndex = 1
                txtJointNum.Focus()
                Err.Raise(-1,  , Label5.Text)
            End If
            If Not IsNumeric(txtJointNum.Text) Then
                SSTab1.SelectedIndex = 1
                txtJointNum.Focus()
                Err.Raise(-1,  , Label5.Text)
            End If

			If CInt(txtJointNum.Text) < 1 Then
				SSTab1.SelectedIndex = 1
				txtJointNum.Focus()
				Err.Raise(-1,  , Label5.Text)
			End If

            If cboJointType.ItemData = 1 Then
                If CInt(txtJointNum.Text) > 100 Then
                    SSTab1.SelectedIndex = 1
                    txtJointNum.Focus()
                    Err.Raise(-1,  , Label5.Text)
                End If
            End If
		End If

		检查会签设置 = True
		Exit Function
EH: 
		EchoError(Err.Number, Err.Description, Me.Text, True, 0)
	End Function

    Private Sub cboColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorCombo.Click
        ' The caller receives the new colour only if the link dialog itself closes with OK.
        Dim colorFrm As New ColorDialog()
        If colorFrm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            m连线颜色 = colorFrm.Color
            ColorCombo.BackColor = colorFrm.Color
        End If
    End Sub
End Class
End Namespace
