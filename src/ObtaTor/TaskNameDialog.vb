' Shows a modal dialog that edits a workflow task's number. ShowForTask stores the task and a
' comma-separated list of numbers already in use, then opens the form. Load fills the text box
' from the task's TName. OK writes the validated value back to the task before closing.
Option Compare Text
Imports ObtaTor.ErrorControl
Imports ObtaTor.PubFunc

Namespace ObtaTor
Partial Friend Class TaskNameDialog
    Inherits BaseDialogForm

    Private m_bEdit As Boolean
    Private m_MyTask As cWfTask = New cWfTask
    Private m_AllNo As String
    Private m_bTypeIn As Boolean

    ''' <summary>
    ''' Returns the dialog result and passes the same task object back through MyTask. It then
    ''' clears the form's reference so the closed dialog no longer holds the task.
    ''' </summary>
    Public Function ShowForTask(ByRef MyTask As cWfTask, ByVal bTypeIn As Boolean, ByVal strAllNo As String) As System.Windows.Forms.DialogResult
        m_MyTask = MyTask
        m_bTypeIn = bTypeIn
        m_AllNo = strAllNo
        ShowForTask = ShowDialog()
        MyTask = m_MyTask
        m_MyTask = Nothing
    End Function

    Private Sub CmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOk.Click
        On Error Resume Next

        Me.txtTaskName.Text = ClearSpecChar(Me.txtTaskName.Text)
        If Me.txtTaskName.Text = "" Then
            Call EchoMsg("流程序号不能为空！")
            txtTaskName.Focus()
            Exit Sub
        End If

        If Not IsNumeric(Me.txtTaskName.Text) Then
            Call EchoMsg("流程序号必须为数字！")
            txtTaskName.Focus()
            Exit Sub
        End If
        '检测是否重复
        Dim sAllNo As String
        ' Wrapping both the list and the entry in commas matches whole items only. With "1,2,10",
        ' entering "1" finds ",1," and is rejected, while "0" is accepted.
        sAllNo = "," & m_AllNo & ","
        If InStr(1, sAllNo, "," & Me.txtTaskName.Text & ",", CompareMethod.Text) > 0 Then
            Call EchoMsg("相同序号已存在！")
            txtTaskName.Focus()
            Exit Sub
        End If

        With m_MyTask
            .TName = txtTaskName.Text
        End With
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmDgn_wfIn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Log-type tasks get a different caption resource id than other tasks.
        Me.Text = DpiScaler.LocalizeText("R" & IIf(m_MyTask.TType = CESEnum_wfTaskType.wfTT_log, 34706, 34704))
        Me.Label1.Text = DpiScaler.LocalizeText("R" & IIf(m_MyTask.TType = CESEnum_wfTaskType.wfTT_log, 34707, 34700))
        Me.txtTaskName.Text = m_MyTask.TName
    End Sub

End Class
End Namespace
