' Shows a save dialog that asks whether to also save the record to a local file and, when the
' record is in a workflow, which user to assign to each task. ShowWorkflowSaveDialog copies the
' caller's values into fields, shows the form modally, and on an OK result writes the task strings
' and local-file settings back through its ByRef parameters. Form_Load fills the controls and
' builds the task grid from the task XML and the pipe-separated all-task string. btnOK_Click
' validates the input and rebuilds both strings from the grid, while the Cancel and Close buttons
' only record their choice in meChoice.
Option Compare Text

Namespace ObtaTor
Friend Class WorkflowSaveForm
    Inherits BaseDialogForm

    Private mstrTask As String
    Private mstrRT As String
    Private mlngRTID As Integer
    Private mstrFileName As String = ""
    Private mblnSaveToLocal As Boolean
    Private mstrLocalPath As String
    ''' <summary>
    ''' Holds the button the user picked. It is reset to cancel on each show, so closing the window
    ''' any other way reports cancel.
    ''' </summary>
    Private meChoice As CESEnum_SaveChoice


    Private mstrDepartment As String
    Private mlngFormat As Integer ' 保存到本地的格式
    ''' <summary>
    ''' In batch mode only the caption changes.
    ''' </summary>
    Private mbln是否批保存Form As Boolean
    Public Function ShowWorkflowSaveDialog(
    ByVal strDepartment As String,
    ByVal strRT As String,
    ByVal lngRTID As Integer,
    ByRef strTask As String,
    ByRef bln是否保存本地 As Boolean,
    ByRef strFileName As String,
    ByVal lngFormat As Integer,
    ByVal bln否显示不保存按钮 As Boolean,
    ByRef eChoice As CESEnum_SaveChoice,
    ByVal bln是否批保存 As Boolean, ByRef strTaskAll As String) As DialogResult
        On Error Resume Next

        mstrDepartment = strDepartment
        mstrRT = strRT
        mlngRTID = lngRTID

        mstrTask = strTask
        mblnSaveToLocal = bln是否保存本地
        mstrLocalPath = strFileName
        ' The caller's eChoice is overwritten even when no button is pressed.
        meChoice = CESEnum_SaveChoice.eChoiceCancel
        mlngFormat = lngFormat
        mbln是否批保存Form = bln是否批保存
        mstrAllTask = strTaskAll

        ' The close button is hidden only when the caller asks for it and no task XML was passed;
        ' Cancel then moves into its slot.
        If bln否显示不保存按钮 And Len(strTask) = 0 Then
            cmdClose.Visible = False
            cmdCancel.Top = cmdClose.Top
        End If

        MyBase.ShowAndReturn()

        ' Cancel and Close also set OK, so the ByRef values are written back then too. Their
        ' handlers leave the fields untouched, so the caller gets its own inputs back and must
        ' read eChoice to tell the buttons apart.
        Select Case Me.DialogResult
            Case System.Windows.Forms.DialogResult.OK
                strTask = mstrTask
                bln是否保存本地 = mblnSaveToLocal
                strFileName = mstrLocalPath
                strTaskAll = mstrAllTask
        End Select

        eChoice = meChoice
        Return Me.DialogResult

    End Function
    Private Function IsDataValid() As Boolean
        If (chkSaveLocal.CheckState = System.Windows.Forms.CheckState.Checked) And Trim(Me.txtFileName.Text) = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R26810"), True, DpiScaler.LocalizeText("R14"))
            Return False
        End If


        ' Every task row needs column 4, the assigned user, filled in. The first empty row stops
        ' saving, switches to tab index 1 and selects that row.
        If Me.tabs.TabPages.Contains(Me.P1) Then
            For i As Integer = 0 To Me.grd.RowCount - 1
                If Me.grd.Text(i, 4) = "" Then
                    ErrorControl.EchoMsg(DpiScaler.LocalizeText("R26811"), True, DpiScaler.LocalizeText("R14"))
                    Me.tabs.SelectedIndex = 1
                    Me.grd.Focus()
                    Me.grd.SelectedRow(i)
                    Return False
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Clears the popup cell and the hidden cell to its right, which together hold one selection.
    ''' </summary>
    Private Sub DelUserInfo(ByVal iRow As Integer, ByVal iCol As Integer) Handles grd.popClear
        Me.grd.Text(iRow, iCol) = ""
        Me.grd.Text(iRow, iCol + 1) = ""
    End Sub
    Private Sub Grd_Popup(ByVal sender As Object, ByVal e As ControlLibrary.BtnPopupEventArgs) Handles grd.popup

        Dim strUserInfo() As String = Nothing
        Dim bln排除已填写 As Boolean
        Dim bln所有用户 As Boolean
        Dim bln查询到其它任务 As Boolean

        Dim xe As System.Xml.XmlElement
        Dim xe_Task As System.Xml.XmlElement

        Dim strAssignUser As String ' 用户名的id
        Dim strRole As String
        Dim strDepartment As String

        Dim xd As System.Xml.XmlDocument

        Dim old As String
        old = Me.grd.Text(e.RowIndex, e.ColumnIndex + 1)

        xd = New System.Xml.XmlDocument()
        xd.LoadXml(mstrTask)
        xe = xd.DocumentElement

        ' The task id from column 2 is placed unquoted in the XPath predicate, so it is matched as
        ' a number.
        xe_Task = xe.SelectSingleNode("Task[@Id=" & Me.grd.Text(e.RowIndex, 2) & "]")

        ' The attribute strings are converted implicitly to Boolean, so they must hold values such
        ' as True, False or numbers.
        bln排除已填写 = xe_Task.GetAttribute("ExceptCom")
        bln所有用户 = xe_Task.GetAttribute("AllUser")

        bln查询到其它任务 = xe_Task.GetAttribute("AssignedInOther")
        strAssignUser = xe_Task.GetAttribute("AssignedUsers")
        strRole = xe_Task.GetAttribute("Roles")
        strDepartment = xe_Task.GetAttribute("Depts")

        If Not SelectionDialogs.SelectItem(old, bln排除已填写, bln所有用户, bln查询到其它任务, strAssignUser, strRole, strDepartment, Me.mstrDepartment) Then
            Return
        End If

        ' The selection is split on "|", with element 1 shown in the popup column and element 0
        ' stored in the next column. For example, "a|b" puts "b" in the popup cell and "a" beside
        ' it.
        strUserInfo = Split(old, "|")

        Me.grd.Text(e.RowIndex, e.ColumnIndex) = strUserInfo(1)
        Me.grd.Text(e.RowIndex, e.ColumnIndex + 1) = strUserInfo(0)


        ' 释放对象
        xd = Nothing
        xe = Nothing
        xe_Task = Nothing

    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo lbl_Err
        ' Without a record type, loading stops before any control is filled.
        If mstrRT = "" Then Exit Sub

        ' 解决原form_Initial
        If mbln是否批保存Form Then Me.Text = DpiScaler.LocalizeText("R26814")

        ' 对窗体控件赋值
        Call InitCtrlVal()

        ' 设置界面可操作性
        Call SetGUIStatus()

        ' The task tab is kept only when there is both a nonzero record type id and task XML.
        If Not (mlngRTID <> 0 And mstrTask <> "") Then
            Me.tabs.TabPages.Remove(P1)
        End If

        If Me.tabs.TabPages.Contains(Me.P1) Then
            ' 初始化工作流个体
            Call Init工作流()
            Me.tabs.SelectedIndex = 1
        End If


        Exit Sub
lbl_Err:
        Call ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        ' After a load error, OK stays disabled so a half-filled form cannot be confirmed.
        Me.cmdOk.Enabled = False
    End Sub

    Private Sub Init工作流()
        Dim xd As System.Xml.XmlDocument
        Dim xe_Task, xe As System.Xml.XmlElement
        Dim strInfo() As String
        Dim strList() As String
        Dim i As Integer
        Dim strRTID As String
        Dim strTaskId As String
        Dim strTaskUserInfo As String

        On Error GoTo lbl_Err

        With Me.grd
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R26808", "任务名称"), 80)
            .AddCol("", 0)

            ' With DPI scaling on and a scale above 1, the width is divided by the scale. For
            ' example, a scale of 1.5 gives 100.
            .AddCol(DpiScaler.LocalizeText("R26809", "指定执行人"), CInt(IIf(DpiScaler.UseDpiScaling AndAlso DpiScaler.DpiScale > 1, 150 / DpiScaler.DpiScale, 150)), 4)
            .AddCol("", 0)
            .RowCount = 0
        End With

        ' 如果已经进入了工作流，则显示工作流信息
        xd = New System.Xml.XmlDocument()
        If mstrTask <> "" Then

            xd.LoadXml(mstrTask)
            xe = xd.DocumentElement
            ' Adds one row per Task element, filled with its Name and Id.
            For Each xe_Task In xe.SelectNodes("Task")

                Me.grd.RowCount = Me.grd.RowCount + 1
                Me.grd.SetRow(Me.grd.RowCount - 1, xe_Task.GetAttribute("Name"), xe_Task.GetAttribute("Id"))
            Next
        End If

        ' Items have the form "taskId-user-rtid" and are separated by "|". For example, "7-u1-3"
        ' gives the row whose id is 7 the value "3" in column 3 and "u1" in column 4. Ids with no
        ' matching row are ignored.
        If mstrAllTask <> "" Then
            strList = Split(mstrAllTask, "|")
            For i = 0 To UBound(strList)
                strInfo = Split(strList(i), "-")
                strTaskId = strInfo(0)
                strTaskUserInfo = strInfo(1)
                strRTID = strInfo(2)

                Dim j As Integer
                j = Me.grd.FindRow(2, strTaskId, 0)
                If j >= 0 Then
                    Me.grd.Text(j, 3) = strRTID
                    Me.grd.Text(j, 4) = strTaskUserInfo
                End If
            Next i
        End If

lbl_Exit:
        xd = Nothing
        xe = Nothing
        xe_Task = Nothing
        Exit Sub
lbl_Err:
        Call ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        ' Errors are reported, then execution resumes at the cleanup.
        Resume lbl_Exit
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim strPath As String
        Dim idx As Integer

        If Not IsDataValid() Then Exit Sub


        If Me.chkSaveLocal.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The folder, including its trailing backslash, is stored as the next default. For
            ' example, "C:\r\a.xls" gives idx 5 and the path "C:\r\". A name with no backslash
            ' after the first character is not stored.
            idx = InStrRev(Me.txtFileName.Text, "\")
            If idx > 1 Then
                strPath = Strings.Left(Me.txtFileName.Text, idx)
                SettingXmlHelper.SetDftPath(CESEnum_pathType.SaveRep2Local, strPath)
            End If
        End If

        mblnSaveToLocal = (Me.chkSaveLocal.CheckState = System.Windows.Forms.CheckState.Checked)
        mstrLocalPath = Me.txtFileName.Text


        ' Both strings are rebuilt from the grid as "id-user" and "id-user-rtid" items. The second
        ' string uses the order Init工作流 parses, so reopening the dialog restores each row. Without
        ' the task tab, both come back empty.
        mstrTask = ""
        mstrAllTask = ""
        If Me.tabs.TabPages.Contains(Me.P1) Then
            Dim i As Integer
            For i = 0 To Me.grd.RowCount - 1
                PubFunc.AppItemToList(Me.grd.Text(i, 2) & "-" & Me.grd.Text(i, 4), mstrTask, "|", False)
                PubFunc.AppItemToList(Me.grd.Text(i, 2) & "-" & Me.grd.Text(i, 4) & "-" & Me.grd.Text(i, 3), mstrAllTask, "|", False)
            Next
        End If

        meChoice = CESEnum_SaveChoice.eChoiceSave
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub InitCtrlVal()
        Me.txtRt.Text = mstrRT
        Me.txtUserName.Text = SessionContext.ConnState.loginInfo.userName
        Me.txtStartTime.Text = Format(Today, "yyyy-MM-dd")
    End Sub

    Private Sub SetGUIStatus()
        ' The local-save frame appears only when the caller allows local saving. A previously
        ' entered path rechecks the box.
        Me.Frame2.Visible = mblnSaveToLocal

        '解决保存表单时勾选保存本地，输入保存本地文件名称后，再次保存该表单，该保存本地文件名称消失的问题
        If mstrLocalPath <> "" Then
            Me.chkSaveLocal.Checked = True
            Me.txtFileName.Text = mstrLocalPath
        End If
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        meChoice = CESEnum_SaveChoice.eChoiceCancel
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ''' <summary>
    ''' Holds the pipe-separated "id-user-rtid" list shared by loading and OK.
    ''' </summary>
    Private mstrAllTask As String = ""
    Private Sub Cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        meChoice = CESEnum_SaveChoice.eChoiceClose
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub chkSaveLocal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveLocal.CheckedChanged
        Me.cmdBrowse.Enabled = (Me.chkSaveLocal.Checked)
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' The file dialog runs on a separate STA thread, and Join blocks this thread until it
        ' closes. The chosen name then passes back through the shared mstrFileName field.
        Me.Hide()

        Dim thrd As New System.Threading.Thread(AddressOf CmdBrowse_Thread)
        thrd.SetApartmentState(System.Threading.ApartmentState.STA)
        thrd.Start()
        thrd.Join()
        ' mstrFileName is never cleared, so a cancelled browse reapplies the last chosen name, if
        ' there is one.
        If mstrFileName <> "" Then Me.txtFileName.Text = mstrFileName

        Me.Show()
    End Sub

    Private Sub CmdBrowse_Thread()

        Dim strExt As String = ExcelFileHelper.GetFileExtension(CType(mlngFormat, CESEnum_fileFormat))
        Dim dlg As New SaveFileDialog()
        dlg.InitialDirectory = SettingXmlHelper.GetDftPath(CESEnum_pathType.SaveRep2Local)
        ' The filter shows only the extension for the requested format, for example "*.ext|*.ext".
        ' CheckFileExists is off so a new file name is accepted.
        dlg.Filter = "*." & strExt & "|*." & strExt
        dlg.CheckFileExists = False


        If (dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            mstrFileName = dlg.FileName
        End If
    End Sub

    Private Sub Form_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Turns off the application-wide wait cursor, then sends WM_SETCURSOR so the cursor
        ' updates at once rather than on the next mouse move.
        Application.UseWaitCursor = False
        NativeMethods.SendMessage(Me.Handle, NativeMethods.WM_SETCURSOR, Me.Handle, New IntPtr(1))
    End Sub

End Class
End Namespace
