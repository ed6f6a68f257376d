' Runs a dialog that creates or edits one view class under a parent class. ShowAndReturn stores
' the class and parent ids, connects the repository and shows the form modally. It then copies the
' final id, parent id and name back through its ByRef arguments. On load, an existing class fills
' the fields from its record, while a new one only looks up the parent's full name. OK validates
' the name, builds the full name, adds or updates the record and closes with OK.
Option Compare Text

Namespace ExcelUI
Public Class frmDgn_ViewClass
    Inherits BaseDialogForm

    '分类信息
    Private mId As Integer

    '上级分类
    Private mSuperId As Integer

    '分类全名
    Private mSuperFullName As String

    '分类名称
    Private mName As String

    '用于修改时恢复原名称
    Private mOriginalName As String

    '用于修改时恢复原上级分类
    Private mOriginalSuperId As Integer

    '视图分类
    Private mViewClass As ESViewClassRepo

    Sub New()
        mViewClass = New ESViewClassRepo

        InitializeComponent()

    End Sub

    Public Overloads Function ShowAndReturn(ByRef superId As Integer, ByRef classId As Integer, ByRef name As String) As Boolean
        mSuperId = superId
        mId = classId

        ' The repository must be connected before the dialog opens, because the OK handler and
        ' CheckInput use it.
        mViewClass.Connect(SessionContext.ConnState, "", "")
        Me.ShowDialog()

        classId = mId
        superId = mSuperId
        name = mName

        ' The ByRef arguments are overwritten even on cancel, so callers should rely on them only
        ' when this returns True.
        Return Me.DialogResult = Windows.Forms.DialogResult.OK

    End Function

    Private Sub frmDgn_ViewClass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim bSet As New ESViewClassRepo
        Dim bItem As ESViewClassItem

        bSet.Connect(SessionContext.ConnState, "", "")

        '编辑已有的分类
        If mId <> 0 Then
            bItem = bSet.GetOne(mId)

            ' When editing, the stored parent replaces the superId passed in. The original name
            ' and parent are kept so CheckInput can skip the duplicate check when neither changes.
            mSuperId = bItem.SuperId

            mOriginalSuperId = bItem.SuperId
            mName = bItem.Name
            mOriginalName = bItem.Name
            mSuperFullName = bItem.SuperFullName

            '新建一个分类
        ElseIf mSuperId = 0 Then
            mSuperFullName = ""
        Else
            bItem = bSet.GetOne(mSuperId)
            mSuperFullName = bItem.FullName
        End If

        Me.SuperTextBox.Text = mSuperFullName
        Me.NameTextBox.Text = mName

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

        '检查输入的正确性
        If CheckInput() = False Then
            Exit Sub
        End If

        Dim bItem As New ESViewClassItem
        ' For a new class mId is 0; if GetOne returns Nothing, a blank item is used instead.
        bItem = mViewClass.GetOne(mId)

        If bItem Is Nothing Then
            bItem = New ESViewClassItem()
        End If

        With bItem
            .Id = mId
            .Name = Me.NameTextBox.Text
            .SuperId = mSuperId
            If mSuperFullName <> "" Then
                ' Full names join the ancestors with commas, so parent "A,B" and name "C" give
                ' "A,B,C". This is why CheckInput rejects commas in names.
                .FullName = mSuperFullName & "," & .Name
            Else
                .FullName = .Name
            End If
        End With

        '新增
        If mId = 0 Then
            mViewClass.AddItem(bItem)
            '编辑
        Else
            mViewClass.Update(bItem)
        End If

        ' The saved item's Id and Name are copied back so that ShowAndReturn hands them to the
        ' caller.
        mId = bItem.Id
        mName = bItem.Name

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub btnBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click

        Dim sel As New frmDgn_SelectViewClass

        ' On success only the parent text box is refreshed from mSuperFullName.
        If sel.ShowAndReturn(mSuperId, mSuperFullName, mName, False, False) = True Then
            Me.SuperTextBox.Text = mSuperFullName
        End If

    End Sub

    Private Function CheckInput() As Boolean
        Try
            CheckInput = True

            '修剪分类
            Me.NameTextBox.Text = TrimName(Me.NameTextBox.Text)

            '检查名称不能为空
            If Me.NameTextBox.Text = "" Then
                ' Err.Raise throws into the Catch below, which shows the message, focuses the name
                ' box and returns False.
                Err.Raise(-1, , DpiScaler.LocalizeText("R51910", "分类名称不能为空"))
            End If

            '分类名称不能包含逗号
            If InStr(1, Me.NameTextBox.Text, ",", CompareMethod.Text) > 0 Then
                Err.Raise(-1, , DpiScaler.LocalizeText("R51911", "分类名称 @ 不能输入 ','号"), Me.NameTextBox.Text)
            End If

            '修改时没有改名称的不检查是否有重名
            If (Me.mOriginalName = Me.NameTextBox.Text And Me.mOriginalSuperId = Me.mSuperId) = False Then
                '重名检查
                If Me.mViewClass.CheckUnique(mSuperId, Me.NameTextBox.Text) = False Then
                    Err.Raise(-1, , Me.mViewClass.ErrDescription)
                End If
            End If

        Catch ex As Exception
            CheckInput = False
            Me.NameTextBox.Focus()

            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Function

    Private Function TrimName(ByVal value As String) As String
        ' LF and CR are removed separately, so "  A" CrLf "B " becomes "AB".
        value = Replace(value, vbLf, "")
        value = Replace(value, vbCr, "")
        value = Replace(value, vbCrLf, "")
        value = Trim(value)

        TrimName = value
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()
    End Sub

End Class
End Namespace
