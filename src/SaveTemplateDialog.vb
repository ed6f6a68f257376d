' Runs a modal dialog for saving a template, with a grid of its sheets and their protection, a
' protection mode, an output file format and an optional local file path. ShowMe stores its
' arguments in fields and shows the form. Load then fills the grid from the sheet XML and the
' stored template and sets up the format list. Each button clears the three choice flags through
' closeForm, sets one of them and closes the form. ShowMe copies the edited fields back to its
' ByRef arguments only on OK, and turns whichever flag is set into saveChoice. Option Compare Text
' makes string "=" comparisons here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Imports ObtaTor

Friend Class SaveTemplateDialog
    Inherits BaseDialogForm

    ''' <summary>
    ''' Template name used both as the title text and as the lookup key in initGrid; when it is
    ''' empty, Load skips all setup.
    ''' </summary>
    Private mCaption As String
    Private mReadOnly As Boolean
    Private bSaveLocal As Boolean
    ''' <summary>
    ''' Set only by the Close button, which ShowMe reports as eChoiceClose.
    ''' </summary>
    Private bSaveAs As Boolean
    Private bCancel As Boolean
    Private sfromXml As String
    Private saveWebPage As Boolean
    Private sSaveName As String
    Private bCheckOutSelf As Boolean
    Private sFontSize As Integer
    Private saveXlFileFormat As CESEnum_fileFormat
    ''' <summary>
    ''' Sheets parsed from fromXml. Grid rows are filled in the same order, so row j and item j
    ''' always describe the same sheet.
    ''' </summary>
    Private myTmpSheets As New cTmpSheets

    ''' <summary>
    ''' Written by the browse thread and read by cmdFile_Click after Join. It keeps its value across
    ''' clicks, so cancelling a later browse puts the earlier path back.
    ''' </summary>
    Private sInitPath As String = ""
    Public Function ShowMe(ByVal caption As String, _
                           ByVal ReadOnly_Renamed As Boolean, ByVal FontSize As Integer, _
                           ByRef fromXml As String, _
                           ByRef saveWebPage As Boolean, _
                           ByRef saveName As String, _
                           ByRef bCheckOutSelf As Boolean, _
                           ByRef saveXlFileFormat As CESEnum_fileFormat, ByRef saveChoice As CESEnum_SaveChoice _
                           ) As System.Windows.Forms.DialogResult
        mCaption = caption
        mReadOnly = ReadOnly_Renamed
        sfromXml = fromXml
        Me.sFontSize = FontSize
        Me.saveXlFileFormat = saveXlFileFormat

        ' Blocks until the form closes, so every field read below already holds the user's
        ' choices.
        MyBase.ShowAndReturn()

        ShowMe = Me.DialogResult
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            saveWebPage = Me.saveWebPage
            saveName = Me.sSaveName
            bCheckOutSelf = Me.bCheckOutSelf
            fromXml = Me.sfromXml
            saveXlFileFormat = Me.saveXlFileFormat
        End If

        ' When no button set a flag, for example when the window is closed from its title bar,
        ' saveChoice is left as the caller passed it.
        If Me.bCancel Then
            saveChoice = CESEnum_SaveChoice.eChoiceCancel
        ElseIf Me.bSaveAs Then
            saveChoice = CESEnum_SaveChoice.eChoiceClose
        ElseIf Me.bSaveLocal Then
            saveChoice = CESEnum_SaveChoice.eChoiceSave
        End If

    End Function

    Private Sub cboProtect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboProtect.SelectedIndexChanged
        ' Queues the update on the message loop so it runs after the combo has finished handling
        ' its own selection change.
        Me.BeginInvoke(New MethodInvoker(AddressOf _cboProtect_SelectedIndexChanged))
    End Sub

    Private Sub _cboProtect_SelectedIndexChanged()
        If Me.cboProtect.SelectedIndex = CESEnum_ProtectType.eCheck Then
            ' ReadOnly must be set before protectSheets, because that method copies it into every
            ' protect cell.
            Me.grdSheet.ReadOnly = False
            protectSheets(CESEnum_ProtectType.eCheck)
        Else
            Me.grdSheet.ReadOnly = True
            If Me.cboProtect.SelectedIndex = CESEnum_ProtectType.eReadOnly Then
                protectSheets(CESEnum_ProtectType.eReadOnly)
            ElseIf Me.cboProtect.SelectedIndex = CESEnum_ProtectType.eNone Then
                protectSheets(CESEnum_ProtectType.eNone)
            End If
        End If
    End Sub

    Private Sub protectSheets(ByVal enumTmpProtect As CESEnum_ProtectType)
        Dim j As Short
        Dim count As Short
        count = grdSheet.RowCount
        For j = 1 To count
            Select Case enumTmpProtect
                Case CESEnum_ProtectType.eReadOnly
                    Me.grdSheet.Text(j - 1, 2) = True
                Case CESEnum_ProtectType.eCheck
                    ' Stored flags are restored only when there is one for every row. Otherwise
                    ' the cells keep the values they show now.
                    If Me.myTmpSheets.Count >= count Then
                        Me.grdSheet.Text(j - 1, 2) = Me.myTmpSheets.Item(j - 1).IfProtect
                    End If
                Case CESEnum_ProtectType.eNone
                    Me.grdSheet.Text(j - 1, 2) = False
            End Select
            ' Protect cells can be edited only in eCheck mode, since the grid is read-only in the
            ' other two modes.
            Me.grdSheet.CellReadonly(j - 1, 2) = Me.grdSheet.ReadOnly
        Next
    End Sub

    Private Sub fixExtension()
        If Trim(Me.txtFileName.Text) = "" Then
            Exit Sub
        End If
        Me.txtFileName.Text = Trim(Me.txtFileName.Text)
        Dim namePos As Integer
        Dim mExt As String
        mExt = ExcelFileHelper.GetFileExtension(Me.saveXlFileFormat)
        ' Finds the last dot by searching the reversed text. For "Report.old" the reversed text is
        ' "dlo.tropeR", the dot is at 4, 10-4=6 characters "Report" are kept, and the helper's
        ' extension is added after a new dot. With no dot, namePos is 0 and the extension is
        ' simply appended.
        namePos = InStr(1, StrReverse(Me.txtFileName.Text), ".")
        Me.txtFileName.Text = Mid(Me.txtFileName.Text, 1, Len(Me.txtFileName.Text) - namePos) & "." & mExt
    End Sub

    Private Sub ChkSaveLocal_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSaveLocal.CheckedChanged
        cmdFile.Enabled = chkSaveLocal.Checked
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        closeForm()
        bSaveAs = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        closeForm()
        bCancel = True
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFile.Click

        ' The SaveFileDialog runs on its own STA thread. Join waits for it, so sInitPath is final
        ' before it is read below.
        Dim th As System.Threading.Thread = New System.Threading.Thread(AddressOf Me.ShowBrowseFileThread)
        th.SetApartmentState(System.Threading.ApartmentState.STA)
        th.Start()
        th.Join()

        If sInitPath <> "" Then
            txtFileName.Text = sInitPath
            sSaveName = txtFileName.Text
        End If
    End Sub

    Private Sub ShowBrowseFileThread()
        Dim fileDlg As System.Windows.Forms.SaveFileDialog
        Dim mExt As String
        mExt = ExcelFileHelper.GetFileExtension(Me.saveXlFileFormat)
        fileDlg = New System.Windows.Forms.SaveFileDialog
        fileDlg.InitialDirectory = SettingXmlHelper.GetDftPath(CESEnum_pathType.SaveTmp2Local)
        ' Builds a single filter entry whose label and pattern are both "*." plus the extension
        ' for the current format.
        fileDlg.Filter = "*." & mExt & "|*." & mExt
        fileDlg.CheckFileExists = False
        If (fileDlg.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            sInitPath = fileDlg.FileName
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        If Not validateSaveSelection() Then Exit Sub

        Dim j As Integer
        Dim seetProtect As CESEnum_ProtectType
        Dim numSheets As Integer

        If Me.chkSaveLocal.Checked Then
            Dim checkChar As Integer = InStrRev(Me.txtFileName.Text, "\")
            ' A backslash anywhere after the first character keeps the folder with its trailing
            ' backslash. "C:\Out\a.xls" gives "C:\Out\", which becomes the starting folder of the
            ' next browse.
            If checkChar > 1 Then
                Dim newPath As String = Strings.Left(txtFileName.Text, checkChar)
                SettingXmlHelper.SetDftPath(CESEnum_pathType.SaveTmp2Local, newPath)
            End If
        End If

        ' Clears all choice flags so that only bSaveLocal is set when ShowMe maps the result.
        closeForm()
        bSaveLocal = True
        saveWebPage = Me.chkSaveLocal.Checked
        sSaveName = txtFileName.Text
        bCheckOutSelf = Me.chkMakeWeb.Checked
        numSheets = myTmpSheets.Count
        ' SelectedIndex is compared directly with CESEnum_ProtectType values, so the combo item
        ' order has to follow that enum.
        seetProtect = Me.cboProtect.SelectedIndex
        For j = 0 To numSheets - 1
            If seetProtect = CESEnum_ProtectType.eNone Then
                myTmpSheets.Item(j).IfProtect = False
            ElseIf seetProtect = CESEnum_ProtectType.eReadOnly Then
                myTmpSheets.Item(j).IfProtect = True
            ElseIf seetProtect = CESEnum_ProtectType.eCheck Then
                ' Reads the grid row with the same index, relying on the row and sheet order
                ' shared with initGrid.
                myTmpSheets.Item(j).IfProtect = CBool(Me.grdSheet.Text(j, 2))
            End If
        Next
        ' The returned XML carries the protection flags applied just above.
        sfromXml = Me.myTmpSheets.ToXml(True)
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub frmDgn_TmpSave_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If String.IsNullOrEmpty(mCaption) Then
            Exit Sub
        End If
        Me.txtName.Text = mCaption
        Me.cmdClose.Enabled = Not mReadOnly
        initGrid()
        ' A font size of 0 becomes 11, which is below the 12 that GridSupportXlFileFormat needs,
        ' so the format list is hidden and the format falls back to Xls.
        If sFontSize = 0 Then
            sFontSize = 11
        End If
        initXlFileFormatControl()
        ' Hiding the checkbox also unchecks it, so a save then always returns bCheckOutSelf as
        ' False.
        If SessionContext.ConnState.loginInfo.feature <= 0 Then
            Me.chkMakeWeb.Visible = False
            Me.chkMakeWeb.Checked = False
            Me.lblMakeWeb.Visible = False
        End If
    End Sub

    Private Sub initXlFileFormatControl()
        If GridSupportXlFileFormat() Then
            Me.FileFormatComboBox.AddItem(CESEnum_fileFormat.Xlsx, DpiScaler.LocalizeText("R52951", "默认"), True)
            Me.FileFormatComboBox.AddItem(CESEnum_fileFormat.Xlsm, DpiScaler.LocalizeText("R53012", "Excel 启用宏的工作簿(*.xlsm)"), True)
            ' Xlsb is offered only when AppinstanceHost is 1. Otherwise an incoming Xlsb is
            ' changed to Xlsx so the selected item is one that exists in the list.
            If SessionContext.PropSettings.AppinstanceHost = 1 Then
                Me.FileFormatComboBox.AddItem(CESEnum_fileFormat.Xlsb, DpiScaler.LocalizeText("R53015", "Excel 二进制工作簿(*.xlsb)"), True)
            Else
                If saveXlFileFormat = CESEnum_fileFormat.Xlsb Then
                    saveXlFileFormat = CESEnum_fileFormat.Xlsx
                End If
            End If
            Me.FileFormatComboBox.AddItem(CESEnum_fileFormat.Xls, DpiScaler.LocalizeText("R53009", "兼容 Excel2003 及以下版本"), True)
            Me.FileFormatComboBox.ItemData = saveXlFileFormat
        Else
            Me.FileFormatLabel.Visible = False
            Me.FileFormatComboBox.Visible = False
            If saveXlFileFormat <> CESEnum_fileFormat.Xls Then
                saveXlFileFormat = CESEnum_fileFormat.Xls
            End If
        End If

    End Sub

    Private Sub closeForm()
        bSaveLocal = False
        bSaveAs = False
        bCancel = False
    End Sub

    Private Function validateSaveSelection() As Boolean
        validateSaveSelection = False
        If Me.chkSaveLocal.Checked And txtFileName.Text = "" Then
            Call ErrorControl.EchoMsg(DpiScaler.LocalizeText("R53000"))
            Exit Function
        Else
            validateSaveSelection = True
        End If
    End Function

    Private Sub initGrid()
        ' Any error is reported through EchoError, and execution then resumes at L1, which
        ' releases the record and exits with the grid partly filled.
        On Error GoTo L2
        Dim rsSheets As cTmp
        Dim i, nSheetCount As Integer
        Dim TmpRepo As cTmpRepo
        rsSheets = New cTmp
        TmpRepo = New cTmpRepo
        TmpRepo.Connect(SessionContext.ConnState, "", "")
        rsSheets = TmpRepo.GetOneByName(mCaption, True, False)
        If rsSheets Is Nothing Then
            ' A missing template becomes an error that carries the repository's own number and
            ' description.
            Err.Raise(TmpRepo.ErrNumber, , TmpRepo.ErrDescription)
        End If
        Dim tmpProtectType As CESEnum_ProtectType = rsSheets.Prop.ProtectType
        Me.chkMakeWeb.Checked = rsSheets.Prop.MakeWeb
        ' Grid rows come from this XML, not from the stored template. The stored template supplies
        ' only the protection mode and flags.
        If sfromXml <> "" Then myTmpSheets.FromXml(sfromXml)
        With grdSheet
            .ClearCols()
            .AddCol(DpiScaler.LocalizeText("R53013", "sheetName"), 200, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.eGridEditNone, ControlLibrary.MyGrid.CESEnum_GridColDataType.eGridStringType, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .AddCol(DpiScaler.LocalizeText("R53014", "protect"), 80, ControlLibrary.MyGrid.CESEnum_GridColEditStyle.eGridEditCheckBox, ControlLibrary.MyGrid.CESEnum_GridColDataType.eGridStringType, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
            .RowCount = 0
        End With
        nSheetCount = Me.myTmpSheets.Count
        Me.grdSheet.RowCount = nSheetCount
        For i = 0 To nSheetCount - 1
            Dim tmpSheet As cTmpSheet = Me.myTmpSheets.Item(i)
            Me.grdSheet.SetRow(i, tmpSheet.Name)
            ' In eCheck mode each sheet takes the stored flag of the first stored sheet with the
            ' same name, compared without regard to case. Sheets with no match keep the flag from
            ' the XML. Every other mode protects all sheets.
            If tmpProtectType = CESEnum_ProtectType.eCheck Then
                For j As Integer = 0 To rsSheets.Sheets.Count - 1
                    If tmpSheet.Name = rsSheets.Sheets.Item(j).Name Then
                        tmpSheet.IfProtect = rsSheets.Sheets.Item(j).IfProtect
                        Exit For
                    End If
                Next
            Else
                tmpSheet.IfProtect = True
            End If
        Next
        If Me.cboProtect.Items.Count > 0 Then
            ' Clearing first keeps a repeated load from adding a second set of three items.
            cboProtect.Clear()
        End If
        For i = 0 To 2
            ' Adds items 0 to 2, using resource keys built from a fixed base plus the index.
            Me.cboProtect.AddItem(i, DpiScaler.LocalizeText(CStr(52928 + i)), True)
        Next
        Me.cboProtect.ItemData = tmpProtectType
L1:
        rsSheets = Nothing
        Exit Sub
L2:
        Call ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume L1
    End Sub

    Private Sub frmDgn_TmpSave_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Clears the wait cursor for the whole application once the dialog is visible.
        System.Windows.Forms.Application.UseWaitCursor = False
        ' Sending WM_SETCURSOR makes the cleared wait cursor take effect without
        ' waiting for a mouse move.
        NativeMethods.SendMessage(Me.Handle, NativeMethods.WM_SETCURSOR, Me.Handle, CType(&H1, IntPtr))
    End Sub

    Private Function GridSupportXlFileFormat() As Boolean
        ' Only sizes of 12 or more show the format list.
        Return sFontSize >= 12
    End Function

    Private Sub cboXlFileFormat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles FileFormatComboBox.SelectedIndexChanged
        Me.saveXlFileFormat = CType(Me.FileFormatComboBox.ItemData, CESEnum_fileFormat)
        ' Changes the extension in the file name box to match the newly selected format.
        fixExtension()
    End Sub

End Class
