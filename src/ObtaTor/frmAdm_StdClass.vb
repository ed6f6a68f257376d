' A dialog for creating or editing one standard classification of a given type, which can sit
' under an optional parent classification. The caller uses ShowAndReturn with a class id, where 0
' means a new class. It loads the stored record, or just the parent's full name, sets the caption
' and shows the dialog. The OK handler validates the name and saves through the shared repository,
' and only an OK result copies the id, parent id and name back to the caller. Option Compare Text
' makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Windows.Forms

Namespace ObtaTor
Public Class frmAdm_StdClass
    Inherits BaseDialogForm

    Private mSuperId As Integer
    Private mSuperFullName As String
    Private mStdType As CESEnum_StdType
    ''' <summary>
    ''' mOriginalName and mOriginalSuperId are filled only when an existing class is loaded, so
    ''' CheckInput can skip the uniqueness query when neither has changed.
    ''' </summary>
    Private mOriginalName As String
    Private mOriginalSuperId As Integer
    Private mReturnClass As String
    Private mStdClassId As Integer

    ''' <summary>
    ''' The load, uniqueness and save steps all share this one repository, and each entry point
    ''' reconnects it before use.
    ''' </summary>
    Private mStdClassRepo As New ESStdClassRepo()

    Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Try
            If Not Me.CheckInput() Then
                Exit Sub
            End If

            mStdClassRepo.Connect(SessionContext.ConnState, "", "")

            Dim aClass As ESStdClassItem = mStdClassRepo.GetOne(Me.mStdClassId)

            ' When no record is found, as with a new class, a fresh item is filled instead.
            If aClass Is Nothing Then
                aClass = New ESStdClassItem
            End If

            With aClass
                .Id = Me.mStdClassId
                .Name = Me.NameBox.Text
                .SuperId = Me.mSuperId
                .StdType = Me.mStdType
                ' FullName is the comma-joined path: a parent "A,B" and a name "C" give "A,B,C".
                ' This is why CheckInput rejects commas in names.
                If mSuperFullName <> "" Then
                    .FullName = Me.SuperClassBox.Text + "," + .Name
                Else
                    .FullName = .Name
                End If
            End With

            ' A failed save is re-raised with the repository's error, so the Catch block shows it
            ' and sets the result to Abort.
            If Not mStdClassRepo.Save(aClass) Then
                Err.Raise(mStdClassRepo.ErrNumber, , mStdClassRepo.ErrDescription)
            End If

            ' These values are read back from the item after Save, so the caller receives them as
            ' they stand after saving.
            mReturnClass = aClass.Name
            mStdClassId = aClass.Id
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ErrorControl.EchoMsg(ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        End Try
    End Sub

    Public Overloads Function ShowAndReturn(ByRef classId As Integer, ByRef superId As Integer, ByVal stdType As CESEnum_StdType, ByRef className As String) As DialogResult
        Try
            mSuperId = superId
            mStdType = stdType
            mStdClassId = classId

            mStdClassRepo.Connect(SessionContext.ConnState, "", "")
            ' When editing, the stored record's parent and type replace the superId and stdType
            ' arguments.
            If mStdClassId <> 0 Then
                Dim aClass As ESStdClassItem = Me.mStdClassRepo.GetOne(mStdClassId)

                If aClass Is Nothing Then
                    Err.Raise(mStdClassRepo.ErrNumber, , mStdClassRepo.ErrDescription)
                End If

                With aClass
                    mReturnClass = .Name
                    mSuperId = .SuperId
                    mStdType = .StdType
                    Me.mSuperFullName = .SuperFullName
                    mOriginalName = .Name
                    mOriginalSuperId = .SuperId
                End With

                Me.NameBox.Text = mReturnClass
                Me.SuperClassBox.Text = mSuperFullName
            Else
                ' A new class needs only the parent's full name, for display and for building
                ' FullName later.
                If mSuperId <> 0 Then
                    Dim superClass As ESStdClassItem = mStdClassRepo.GetOne(mSuperId)
                    mSuperFullName = superClass.FullName
                Else
                    mSuperFullName = ""
                End If

                Me.SuperClassBox.Text = mSuperFullName
            End If

            Select Case mStdType
                Case CESEnum_StdType.SaveRep2Local
                    Me.Text = DpiScaler.LocalizeText("R58605")
                Case CESEnum_StdType.ExportForm
                    Me.Text = DpiScaler.LocalizeText("R58606")
                Case CESEnum_StdType.ImportData
                    Me.Text = DpiScaler.LocalizeText("R58607")
                Case CESEnum_StdType.ExportData
                    Me.Text = DpiScaler.LocalizeText("R58608")
                Case CESEnum_StdType.ExportTmpWordPath
                    Me.Text = DpiScaler.LocalizeText("R58609", "定义二维码模型分类")
                Case CESEnum_StdType.DefCheckedListBoxer
                    Me.Text = DpiScaler.LocalizeText("R58612", "定义选择框控件分类")
                ' On an unknown type the dialog is never shown, and the function returns its
                ' default value, DialogResult.None.
                Case Else
                    Throw New Exception("unknown type" & CInt(mStdType))
            End Select

            ' The parameterless overload shows the form; its outcome is then read from
            ' DialogResult.
            Me.ShowAndReturn()
            ShowAndReturn = Me.DialogResult
            If ShowAndReturn.Equals(Windows.Forms.DialogResult.OK) Then
                classId = Me.mStdClassId
                superId = Me.mSuperId
                className = Me.mReturnClass
            End If
        Catch ex As Exception
            ErrorControl.EchoMsg(ex.Message)
        End Try
    End Function

    Private Sub btnBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        Try
            Dim changed As Boolean = False
            ' When the selector returns True, the parent box is refreshed from mSuperFullName as
            ' it stands after the call.
            If CMControl.ShowSelectStdDialog(mStdType, mSuperId, mSuperFullName, mReturnClass, False, changed) Then
                Me.SuperClassBox.Text = mSuperFullName
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Cleans the name in the box, rejects an empty name or one with a comma, and checks
    ''' uniqueness; on failure it refocuses the box and returns False.
    ''' </summary>
    Private Function CheckInput() As Boolean
        Try
            CheckInput = True
            'Lookup code to assure it's unique
            Me.NameBox.Text = DoCheck(Me.NameBox.Text)
            If (Me.NameBox.Text = "") Then
                Err.Raise(-1, , DpiScaler.LocalizeText("R51910", "分类名称不能为空"))
            End If

            If InStr(1, Me.NameBox.Text, ",") > 0 Then
                Err.Raise(-1, , DpiScaler.LocalizeText("R51911", "分类名称 @ 不能输入 ','号"), Me.NameBox.Text)
            End If

            ' With Text comparison, renaming "Sales" to "sales" under the same parent counts as
            ' unchanged and skips the uniqueness check.
            If Not ((mOriginalName = Me.NameBox.Text) And (mOriginalSuperId = mSuperId)) Then
                If Not Me.mStdClassRepo.CheckUnique(mSuperId, mStdType, NameBox.Text) Then
                    Err.Raise(-1, , mStdClassRepo.ErrDescription)
                End If
            End If
        Catch ex As Exception
            CheckInput = False
            Me.NameBox.Focus()
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Function

    ''' <summary>
    ''' Strips every CR and LF, then trims, so "a" CR LF "b " becomes "ab".
    ''' </summary>
    Private Function DoCheck(ByVal txt As String) As String
        txt = Replace(txt, vbLf, "")      'vbLF = Chr(10) Line break for Mac
        txt = Replace(txt, vbCr, "")      'vbCR = Chr(13) Line break windows and Mac
        txt = Replace(txt, vbCrLf, "")    'vbcrlf = Carriage Return and Line Feed for printing on windows
        txt = Trim(txt)
        DoCheck = txt
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' The dialog result is not set to OK here, so ShowAndReturn copies nothing back.
        Me.Close()
    End Sub

End Class
End Namespace
