' Runs a dialog that creates a new template record, either blank or based on a chosen spreadsheet
' file, with an optional class. Callers go through ShowAndReturn, which stores the host file
' format and class id before the form loads. Load and the click handlers then build up the shared
' oTmp: its format, class fields, number and name. On OK, cmdOk_Click validates the input, adds
' the template through the repository together with the file path, and logs it among the user's
' recent entries. Only after that does ShowAndReturn hand the new id, name and file back through
' its ByRef parameters.
Option Compare Text

Imports ESSG

Namespace ObtaTor
Public Class frmDgn_TmpNew

    ''' <summary>
    ''' 模板ID
    ''' </summary>
    Private sTmpId As String
    ''' <summary>
    ''' 模板名称
    ''' </summary>
    Private sTmpName As String
    ''' <summary>
    ''' 模板文件地址
    ''' </summary>
    Private sTmpFile As String

    ''' <summary>
    ''' 文件格式
    ''' </summary>
    Private fileFormat As CESEnum_fileFormat

    ''' <summary>
    ''' The template being built; Load, the file picker and the class picker set parts of it before
    ''' cmdOk_Click saves it.
    ''' </summary>
    Private oTmp As New cTmp

    ''' <summary>
    ''' 业务数据仓库 - 模板
    ''' </summary>
    Private oTmpRepo As New cTmpRepo

    ''' <summary>
    ''' Written by the picker thread and read only after Join. A cancelled dialog leaves the earlier
    ''' path in place, so it is shown again.
    ''' </summary>
    Private fName As String = ""


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds a filter whose description and pattern are the same text. For an Xls host this is
    ''' "*.xls"; otherwise the list becomes "*.xls;*.xlsx;*.xlsm;*.xlsb".
    ''' </summary>
    Private Sub pSelOpenFile()
        Dim f As String
        Dim openFile As System.Windows.Forms.OpenFileDialog

        If fileFormat = CESEnum_fileFormat.Xls Then
            f = "xls"
        Else
            f = "xls,xlsx,xlsm,xlsb"
            f = Replace(f, ",", ";*.")
        End If

        openFile = New System.Windows.Forms.OpenFileDialog
        openFile.Filter = "*." & f & "|*." & f
        openFile.CheckFileExists = True

        If openFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            fName = openFile.FileName()
        End If

    End Sub

    Private Sub cmdFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFile.Click
        ' OpenFileDialog needs a single-threaded apartment, so it runs on its own STA thread. Join
        ' blocks the UI thread until the dialog closes.
        Dim t As New System.Threading.Thread(AddressOf pSelOpenFile)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        t.Join()

        If fName <> "" Then
            txtFileName.Text = fName
            Dim ff As CESEnum_fileFormat
            Dim postN As Integer
            Dim exT As String = ""
            ' Takes the text after the last dot. For "C:\a\b.xlsm" the reversed string has "." at
            ' position 5, so Mid returns "mslx", which reverses to "xlsm". With no dot, exT stays
            ' "" and the format falls to Xls.
            postN = InStr(StrReverse(fName), ".")
            If postN > 0 Then
                exT = StrReverse(Mid(StrReverse(fName), 1, postN - 1))
            End If
            Select Case LCase(exT)
                Case "xlsx"
                    ff = CESEnum_fileFormat.Xlsx
                Case "xlsm"
                    ff = CESEnum_fileFormat.Xlsm
                Case "xlsb"
                    ff = CESEnum_fileFormat.Xlsb
                Case Else
                    ff = CESEnum_fileFormat.Xls
            End Select

            oTmp.FileFormat = ff
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        On Error GoTo ErrHandle:
        Dim i As Integer

        txtNo.Text = PubFunc.ClearSpecChar(txtNo.Text)
        txtName.Text = PubFunc.ClearSpecChar(txtName.Text)
        ' A positive result stops the save. Codes 3, 4 and 5 move focus to the file button, the
        ' number box or the name box; other codes only return.
        i = ReportDialogHelpers.ValidateTemplateUnique(txtNo.Text, txtName.Text, optLayout1.Checked, txtFileName.Text)
        If i > 0 Then
            Select Case i
                Case 3
                    cmdFile.Focus()
                Case 4
                    txtNo.Focus()
                Case 5
                    txtName.Focus()
            End Select
            Exit Sub
        End If

        oTmpRepo.Connect(SessionContext.ConnState, "", "")

        With oTmp
            .RtNo = txtNo.Text
            .RtName = txtName.Text
            If .ClassFullName <> "" Then
                Dim p As Integer

                ' The class name is the text after the last comma, e.g. "A,B,C" gives "C"; with no
                ' comma the whole full name is used.
                p = InStrRev(.ClassFullName, ",", -1, vbTextCompare)
                If p > 0 Then
                    .ClassName = Mid(.ClassFullName, p + 1)
                Else
                    .ClassName = .ClassFullName
                End If
            End If

            .CreUid = SessionContext.ConnState.loginInfo.userId

            .Prop.CalculationFormula = True
            .Prop.CalculationFormulaUpd = True

            .Prop.MakeWeb = True
            .Prop.WebFillable = True
        End With

        ' A failed Add, or a failed SaveURecent below, is raised into ErrHandle. The error is
        ' shown and the form stays open.
        If oTmpRepo.Add(oTmp, txtFileName.Text, True) = False Then
            Err.Raise(oTmpRepo.ErrNumber, , oTmpRepo.ErrDescription)
        End If

        ' These fields change only after a successful Add, so ShowAndReturn returns the new
        ' values.
        sTmpId = oTmp.RtId
        sTmpName = oTmp.RtName
        sTmpFile = txtFileName.Text

        '添加到最近打开模板
        Dim oUserRepo As New ESUserRepo
        oUserRepo.Connect(SessionContext.ConnState, "", "")

        ' This runs after the template is already added, so a failure here leaves it stored while
        ' the form reports an error.
        If oUserRepo.SaveURecent(SessionContext.ConnState.loginInfo.userId, CStr(Enum_URecType.模板), sTmpId, 10) = False Then
            Err.Raise(oUserRepo.ErrNumber, , oUserRepo.ErrDescription)
        End If

        Me.Close()
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Exit Sub
ErrHandle:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub

    Private Sub cmdSelectClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectClass.Click
        On Error GoTo ErrHandle:

        Dim cID As Integer = oTmp.ClassId
        Dim sCName As String = txtClass.Text
        Dim cName As String = oTmp.ClassName

        ' The picker receives the current id and names ByRef. Only when it returns True are they
        ' copied into the text box and oTmp.
        If CMControl.ShowSelectTmpClassDialog(cID, sCName, cName, True, False, "") Then
            txtClass.Text = sCName
            With oTmp
                .ClassId = cID
                .ClassName = cName
                .ClassFullName = sCName
            End With
        End If

ExitHandle:
        Exit Sub
ErrHandle:
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
        Resume ExitHandle
    End Sub

    Private Sub frmDgn_TmpNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If fileFormat = CESEnum_fileFormat.Xls Then
            oTmp.FileFormat = 1
        Else
            oTmp.FileFormat = 0
        End If

        ' A class id passed to ShowAndReturn is resolved here to fill the names and text box. On a
        ' repository error the message is shown and loading of the class stops.
        If oTmp.ClassId <> 0 Then
            Dim oTC As New ESTmpClassRepo
            Dim pTmpClass As ESTmpClass

            oTC.Connect(SessionContext.ConnState, "", "")

            pTmpClass = oTC.GetOne(oTmp.ClassId)
            If oTC.ErrNumber <> 0 Then
                ErrorControl.EchoError(oTC.ErrNumber, oTC.ErrDescription, Me.Text, True, 0)
                Exit Sub
            End If

            oTmp.ClassFullName = pTmpClass.FullName
            oTmp.ClassName = pTmpClass.ClassName
            txtClass.Text = pTmpClass.FullName
        End If
    End Sub

    Private Sub optLayout0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLayout0.CheckedChanged
        ' Choosing the blank layout disables file selection and clears any chosen path.
        cmdFile.Enabled = Not optLayout0.Checked
        If optLayout0.Checked = True Then
            txtFileName.Text = ""
            ' A blank template takes the host's format again, as on Load.
            oTmp.FileFormat = IIf(fileFormat = CESEnum_fileFormat.Xls, 1, 0)
        End If
    End Sub

    Private Sub optLayout1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLayout1.CheckedChanged
        cmdFile.Enabled = optLayout1.Checked
    End Sub

    ''' <summary>
    ''' The ByRef arguments are overwritten only when the dialog ends with OK; otherwise the caller
    ''' keeps its own values.
    ''' </summary>
    Public Overloads Function ShowAndReturn( _
                    ByRef sRtId As String, ByRef sRtName As String, ByRef sTmpFile As String, _
                ByVal fileFormat As CESEnum_fileFormat, _
                Optional ByVal classId As Integer = 0) As DialogResult

        Me.sTmpId = sRtId
        Me.sTmpName = sRtName
        Me.sTmpFile = sTmpFile
        Me.fileFormat = fileFormat

        oTmp.ClassId = classId
        ' fileFormat and ClassId must be set before this call, because the form's Load handler,
        ' run while showing, reads them.
        MyBase.ShowAndReturn()

        Select Case DialogResult
            Case Windows.Forms.DialogResult.OK
                sRtId = Me.sTmpId
                sRtName = Me.sTmpName
                sTmpFile = Me.sTmpFile
        End Select

        Return DialogResult
    End Function


    Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
