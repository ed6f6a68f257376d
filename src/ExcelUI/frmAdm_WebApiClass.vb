' A dialog for creating or editing a Web API class record made of a name and a parent class.
' ShowAndReturn loads either the existing record or the parent's full name into the text boxes and
' calls the parameterless ShowAndReturn overload. It then returns the DialogResult and, only on
' OK, copies the id, parent id and name back through its ByRef parameters. The OK button runs
' Valid, loads or creates the item through the shared repository and saves it. The browse button
' changes the parent fields that Valid and the OK button later read.
Option Compare Text
Imports EsTMLib
Imports CLDBCommon
Namespace ExcelUI
Public Class frmAdm_WebApiClass
    ''' <summary>
    ''' mSuperIdSrc and mFullNameSrc keep the parent id and name as loaded for an edit, so Valid can
    ''' skip the uniqueness check when neither has changed.
    ''' </summary>
    Private mSuperIdSrc As Integer
    Private mSuperId As Integer
    Private mFullName As String
    Private mFullNameSrc As String
    Private mClassName As String
    Private mClassId As Integer
    ''' <summary>
    ''' One repository serves loading, validation and saving, and each entry point calls Connect
    ''' before using it.
    ''' </summary>
    Private gobjClass As ESWebApiClassRepo = New ESWebApiClassRepo

    Public Sub New()
        ' 此调用是设计器的一部分。
        InitializeComponent()
        ' 在InitializeComponent()调用之后添加任何初始化。
    End Sub

    ''' <summary>
    ''' 确定
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Dim objItem As ESWebApiClassItem
        Dim blnSuccess As Boolean
        Try
            ''输入校验
            If Not Valid() Then Exit Sub
            ''保存代码
            gobjClass.Connect(SessionContext.ConnState, "", "")
            objItem = gobjClass.GetOne(mClassId)
            ' When no record is found, a blank item is used, so a new class is saved with the id
            ' the dialog was given.
            If objItem Is Nothing Then objItem = New ESWebApiClassItem
            With objItem
                .Id = mClassId
                .Name = NameTextBox.Text
                .SuperId = mSuperId
                ' A non-empty mFullName means a parent was chosen, and the full name joins the
                ' parent text and the name with a comma: parent "A,B" and name "C" give "A,B,C".
                If mFullName <> "" Then
                    .FullName = SuperTextBox.Text & "," & .Name
                Else
                    .FullName = .Name
                End If
            End With
            blnSuccess = gobjClass.Save(objItem)
            If Not blnSuccess Then
                ' A failed save is turned into an exception, so the Catch shows the message and
                ' sets the result to Abort.
                Err.Raise(gobjClass.ErrNumber, , gobjClass.ErrDescription)
            End If
            ' These values are read back after Save, so the caller gets whatever Id the item holds
            ' once it is saved.
            mClassName = objItem.Name
            mClassId = objItem.Id
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            ErrorControl.EchoMsg(ex.Message)
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        End Try
    End Sub

    ''' <summary>
    ''' 显示界面
    ''' </summary>
    ''' <param name="classId">类ID</param>
    ''' <param name="superId">父类ID</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Function ShowAndReturn(ByRef classId As Integer, ByRef superId As Integer, ByRef className As String) As System.Windows.Forms.DialogResult
        Dim objItem As ESWebApiClassItem
        Try
            mSuperId = superId
            mClassId = classId
            gobjClass.Connect(SessionContext.ConnState, "", "")
            ' A non-zero classId means edit mode, and the parent box shows the record's
            ' SuperFullName.
            If mClassId <> 0 Then
                objItem = gobjClass.GetOne(mClassId)
                If objItem Is Nothing Then
                    Err.Raise(gobjClass.ErrNumber, , gobjClass.ErrDescription)
                End If
                With objItem
                    mClassName = .Name
                    mSuperId = .SuperId
                    mFullName = .SuperFullName
                    mFullNameSrc = .Name
                    mSuperIdSrc = .SuperId
                End With
                Me.NameTextBox.Text = mClassName
                Me.SuperTextBox.Text = mFullName
            Else
                ' For a new class under a parent, the parent's own full name is shown so it can be
                ' the prefix for the new full name.
                If mSuperId <> 0 Then
                    objItem = gobjClass.GetOne(mSuperId)
                    mFullName = objItem.FullName
                Else
                    mFullName = ""
                End If
                Me.SuperTextBox.Text = mFullName
            End If
            Me.ShowAndReturn()

            ShowAndReturn = Me.DialogResult
            ' The ByRef arguments change only on OK. If an exception is caught, the function
            ' returns its default value.
            If ShowAndReturn.Equals(Windows.Forms.DialogResult.OK) Then
                classId = mClassId
                superId = mSuperId
                className = mClassName
            End If
        Catch ex As Exception
            ErrorControl.EchoMsg(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' 显示父类列表
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        Try
            ' The selection dialog is given the parent fields, and on True the text box is
            ' refreshed from mFullName.
            If CMControl.ShowSelectWebApiDialog(Me.mSuperId, Me.mFullName, mClassName, False, False) Then
                SuperTextBox.Text = mFullName
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    ''' <summary>
    ''' 输入信息合法校验
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function Valid() As Boolean
        Try
            Valid = True
            ''消除空格
            Me.NameTextBox.Text = TrimAll(Me.NameTextBox.Text)
            If Me.NameTextBox.Text = "" Then
                Err.Raise(-1, , DpiScaler.LocalizeText("R51910", "分类名称不能为空"))
            End If
            ' Commas are rejected because the full name uses the comma as its separator.
            If InStr(1, NameTextBox.Text, ",") > 0 Then
                Err.Raise(-1, , DpiScaler.LocalizeText("R51911", "分类名称 @ 不能输入 ','号"), NameTextBox.Text)
            End If
            ' If the name and parent are unchanged from what was loaded, the uniqueness check is
            ' skipped, so saving an edit does not clash with its own record.
            If (mFullNameSrc = NameTextBox.Text) And mSuperId = mSuperIdSrc Then
                '''输入信息没有改变
            Else
                If Not gobjClass.CheckUnique(mSuperId, NameTextBox.Text) Then Err.Raise(-1, , gobjClass.ErrDescription)
            End If

        Catch ex As Exception
            Valid = False
            Me.NameTextBox.Focus()
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Function

    ''' <summary>
    ''' 消除输入字符的空格,回车,换行符
    ''' </summary>
    ''' <param name="srcStr">源字符串</param>
    ''' <returns>处理后的字符串</returns>
    ''' <remarks></remarks>
    Private Function TrimAll(ByVal srcStr As String) As String
        ' Every line feed and carriage return is removed and the outer spaces are then trimmed, so
        ' " a" & vbCrLf & "b " becomes "ab".
        TrimAll = Replace(srcStr, vbLf, "")
        TrimAll = Replace(TrimAll, Chr(13), "")
        TrimAll = Replace(TrimAll, vbCrLf, "")
        TrimAll = Trim(TrimAll)
    End Function

    ''' <summary>
    ''' 取消
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
End Namespace
