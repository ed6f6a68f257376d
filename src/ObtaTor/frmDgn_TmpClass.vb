' Edits or creates one class record with a name and an optional parent class, and hands the saved
' values back to the caller. ShowAndReturn seeds the id and parent fields, then the Load handler
' fills the text boxes and records the starting name and parent. The OK handler validates the
' input, then saves through the shared repository. Results are copied out only when the dialog
' ends with OK. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Namespace ObtaTor
Partial Public Class frmDgn_TmpClass
    Inherits BaseDialogForm

    ''' <summary>
    ''' These fields carry data both ways: ShowAndReturn fills them before showing the dialog, and
    ''' the OK and Cancel handlers overwrite them.
    ''' </summary>
    Private lnClassId As Integer, lstrClassName As String, lSuperId As Integer

    ''' <summary>
    ''' The name and parent as loaded are kept as a baseline, so that the uniqueness check at save
    ''' runs only when one of them changed.
    ''' </summary>
    Private lastNameInput As String
    Private lInitSuperId As Integer

    Private tmpClassRepro As New ESTmpClassRepo

    Public Overloads Function ShowAndReturn(ByRef classId As Integer, _
        ByRef lSuperId As Integer, ByRef className As String) As DialogResult

        lnClassId = classId
        Me.lSuperId = lSuperId

        MyBase.ShowAndReturn()

        ' The ByRef arguments are written back only on OK, so after Cancel or Abort the caller
        ' keeps its own values.
        If DialogResult.Equals(DialogResult.OK) Then
            classId = lnClassId
            lSuperId = Me.lSuperId
            className = lstrClassName
        End If

        Return DialogResult
    End Function

    Private Sub btnOK_Click(sender As Object, e As System.EventArgs) Handles btnOK.Click
        Dim itemEntity = New ESTmpClass
        Try
            If isValid() = False Then
                ' Exit Sub inside the Try skips the Me.Close() after End Try, so after a failed
                ' check the dialog stays open for correction.
                Exit Sub
            End If

            ' An empty Tag becomes 0, so that the later CInt and the assignment to lSuperId get a
            ' number.
            If CStr(txtSuper.Tag) = "" Then
                txtSuper.Tag = 0
            End If

            ' For a new class, lnClassId is 0, and a Nothing result falls back to a fresh entity.
            itemEntity = tmpClassRepro.GetOne(lnClassId)
            If itemEntity Is Nothing Then
                itemEntity = New ESTmpClass
            End If

            With itemEntity
                .ClassName = txtSortName.Text
                .SuperId = IIf(CStr(txtSuper.Tag) = "", 0, CInt(txtSuper.Tag))
            End With

            ' Because comparisons ignore case, renaming "Tools" to "tools" under the same parent
            ' skips CheckUnique.
            If lastNameInput <> txtSortName.Text.Trim Or lInitSuperId <> itemEntity.SuperId Then
                If tmpClassRepro.CheckUnique(itemEntity) = False Then
                    ErrorControl.EchoMsg(tmpClassRepro.ErrDescription)
                    Exit Sub
                End If
            End If

            If lnClassId = 0 Then
                If tmpClassRepro.AddItem(itemEntity) = False Then
                    Err.Raise(tmpClassRepro.ErrNumber, , tmpClassRepro.ErrDescription)
                End If

            Else
                itemEntity.ClassId = lnClassId
                If tmpClassRepro.UpdateItem(itemEntity) = False Then
                    Err.Raise(tmpClassRepro.ErrNumber, , tmpClassRepro.ErrDescription)
                End If
            End If

            ' For a new item, this is whatever ClassId AddItem left on the entity.
            lnClassId = itemEntity.ClassId
            lstrClassName = txtSortName.Text
            lSuperId = txtSuper.Tag

            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ErrorControl.EchoMsg(ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        Finally
            itemEntity = Nothing
        End Try
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        ' Clearing these has no effect on the caller, since ShowAndReturn copies out only on OK.
        lnClassId = 0
        lstrClassName = ""
        lSuperId = 0

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnBrowser_Click(sender As Object, e As System.EventArgs) Handles btnBrowser.Click
        Try
            Dim ClassId As Integer = 0
            If IsNumeric(txtSuper.Tag) Then
                ClassId = txtSuper.Tag
            End If

            Dim txt As String = txtSuper.Text.Trim
            Dim oneValue As String = ""

            ' The current parent id and text go into the selection call, and the boxes change only
            ' when it returns True.
            If CMControl.ShowSelectTmpClassDialog(ClassId, txt, oneValue, False, True, txtSortName.Text.Trim) Then
                txtSuper.Text = txt
                txtSuper.Tag = ClassId
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub frmDgn_TmpClass_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub

    Private Sub LoadData()
        Dim itemEntity As ESTmpClass
        Try
            ' The connection is opened here, before any GetOne call in this form.
            tmpClassRepro.Connect(SessionContext.ConnState, "", "")

            If lnClassId <> 0 Then
                itemEntity = tmpClassRepro.GetOne(lnClassId)
                If itemEntity Is Nothing Then Err.Raise(tmpClassRepro.ErrNumber, , tmpClassRepro.ErrDescription)

                txtSortName.Text = itemEntity.ClassName
                txtSuper.Text = itemEntity.SuperFullName
                txtSuper.Tag = itemEntity.SuperId

                lInitSuperId = itemEntity.SuperId
            ElseIf lSuperId <> 0 Then
                itemEntity = tmpClassRepro.GetOne(lSuperId)
                If itemEntity Is Nothing Then Err.Raise(tmpClassRepro.ErrNumber, , tmpClassRepro.ErrDescription)

                txtSuper.Text = itemEntity.FullName
                txtSuper.Tag = itemEntity.ClassId

                lInitSuperId = itemEntity.ClassId

            Else
                lInitSuperId = 0
            End If

            lastNameInput = txtSortName.Text.Trim
        Catch ex As Exception
            MsgBox(ex.Message)
            ' A load failure sets Abort but does not close the form.
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        Finally
            itemEntity = Nothing
        End Try
    End Sub
    Private Function isValid() As Boolean
        ' Both checks always run, so a blank name and a comma can each show a message.
        Dim returnVal As Boolean = True

        ' The normalized text is written back to the box, so the save uses the cleaned name.
        txtSortName.Text = replaceNewLine(txtSortName.Text)
        If txtSortName.Text = "" Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText("R51910", "分类名称不能为空"))
            returnVal = False
        End If

        If InStr(1, txtSortName.Text, ",") > 0 Then
            ErrorControl.EchoMsg(ErrorControl.GetErrMsg(DpiScaler.LocalizeText("R51911", "分类名称 @ 不能输入 ','号"), txtSortName.Text))
            returnVal = False
        End If

        Return returnVal
    End Function
    Private Function replaceNewLine(ByVal txt As String) As String
        ' Trim runs after line breaks are removed, so "abc " & vbCrLf becomes "abc".
        txt = Replace(txt, vbLf, "")
        txt = Replace(txt, vbCr, "")
        txt = Replace(txt, vbCrLf, "")
        txt = Trim(txt)

        Return txt
    End Function

End Class
End Namespace
