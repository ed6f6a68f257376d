' Lets the user pick one template class from a tree built from DeptQuery.GetESTmpClasss, returning
' its id, its own name and its comma-joined path from the root. ShowAndReturn copies the ByRef
' inputs into fields before the base display, Load calls Init to build the tree from those fields,
' and only an OK result copies the fields back to the caller. Option Compare Text makes the =
' comparison of full names in Init ignore case.
Option Compare Text
Namespace ObtaTor
Public Class frmDgn_selectTmpClass
    Private iClassId As Integer
    Private sFullName As String
    Private sSelfName As String
    Private bHideClass As Boolean
    Private sHideClass As String
    Private isAddNew As Boolean
    Public Overloads Function ShowAndReturn(ByRef iClassId As Integer, ByRef sFullName As String, ByRef sSelfName As String, bNewAllowed As Boolean, bHideClassIn As Boolean, sHideClass As String) As DialogResult
        Me.iClassId = iClassId
        Me.sFullName = sFullName
        Me.sSelfName = sSelfName
        ' This field holds whether adding is allowed, not whether something was added; Init uses
        ' it to set the add button's visibility.
        Me.isAddNew = bNewAllowed
        Me.bHideClass = bHideClassIn
        Me.sHideClass = sHideClass
        MyBase.ShowAndReturn()
        Dim a As DialogResult = MyBase.DialogResult
        If a.Equals(DialogResult.OK) Then
            iClassId = Me.iClassId
            sFullName = Me.sFullName
            sSelfName = Me.sSelfName
        End If
        Return a
    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim aa As TreeNode
        Try

            aa = TmpTree.MyTree1.CheckedNode
            If aa Is Nothing Then
                Me.iClassId = 0
                Me.sSelfName = ""
                Me.sFullName = ""
            Else
                ' Mid from position 2 strips the "T" key prefix, so "T7" yields 7; sSelfName keeps
                ' only the node text while sFullName gets every ancestor prepended, e.g.
                ' "Root,Sub,Leaf".
                Me.iClassId = CInt(Mid(aa.Name, 2))
                Me.sSelfName = aa.Text
                Me.sFullName = aa.Text

                While Not (aa.Parent Is Nothing)

                    Me.sFullName = aa.Parent.Text & "," & Me.sFullName

                    aa = aa.Parent

                End While
            End If

            MyBase.DialogResult = DialogResult.OK

        Catch ex As Exception
            MsgBox(ex.Message)
            aa = Nothing
            MyBase.DialogResult = DialogResult.Abort
        End Try
        ' Close runs after both the OK and the Abort branch, so a failed id conversion still ends
        ' the dialog, with Abort as its result.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        MyBase.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub

    Private Sub Init()
        Me.TmpTree.Scrollable = False
        Me.TmpTree.Scrollable = True
        Me.TmpTree.MyTree1.CheckBoxes = True
        '日常用表
        Dim aESTmpClasss As New ESTmpClasss
        Dim bECEnable As Boolean
        Me.btnAdd.Visible = Me.isAddNew
        Try

            aESTmpClasss = DeptQuery.GetESTmpClasss()

            '将主分类与次级分类的添加扩大到循环中。
            For iIndex As Integer = 0 To aESTmpClasss.Count - 1
                With aESTmpClasss.Item(iIndex)
                    'Enable或Disable可以由界面设定
                    bECEnable = True
                    ' VB evaluates And and AndAlso left to right at equal precedence, so hiding
                    ' applies only when bHideClass is True and sHideClass is non-empty; then a
                    ' class is skipped when ",sHideClass," occurs in its comma-wrapped FullName.
                    If bHideClass And Len(sHideClass) > 0 AndAlso InStr("," & .FullName & ",", "," & sHideClass & ",", CompareMethod.Text) >= 1 Then
                        bECEnable = False
                    End If
                    If bECEnable Then
                        If .SuperId = 0 Then
                            ' Roots are classes with SuperId 0; the eighth argument is True just
                            ' for classes whose FullName equals the incoming sFullName, compared
                            ' ignoring case.
                            Me.TmpTree.AddNode("T" & (.ClassId).ToString(), _
                                                      .ClassName, _
                                                      "", "", "", _
                                                      False, _
                                                      False, _
                                                      (.FullName = Me.sFullName), _
                                                      -1)
                        Else
                            Me.TmpTree.AddNode("T" & (.ClassId).ToString(), _
                                    .ClassName, _
                                    "T" & (.SuperId).ToString(), _
                                    "", "", _
                                    False, _
                                    False, _
                                    (.FullName = Me.sFullName), _
                                    -1)

                        End If
                    End If
                End With
            Next


            Me.btnAdd.Visible = Me.isAddNew


        Catch ex As Exception
            MsgBox(ex.Message)
            aESTmpClasss = Nothing
        End Try

    End Sub


    Private Sub btnadd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim iClassId As Integer
        Dim iSelectClass As Integer = 0
        Dim sClassName As String = ""

        iClassId = 0
        Dim sClassKind As String

        ' The checked node, if any, supplies the parent id passed to ShowTmpClassDialog; with
        ' none, 0 is passed, and when iSelectClass is 0 after the dialog the new node is added as
        ' a root with an empty parent key.
        If Not (TmpTree.MyTree1.CheckedNode Is Nothing) Then
            iSelectClass = CInt(Mid(TmpTree.MyTree1.CheckedNode.Name, 2))
        End If

        '增加分类菜单及上层分类ID选择
        If CMControl.ShowTmpClassDialog(iClassId, iSelectClass, sClassName) Then
            If iSelectClass = 0 Then
                sClassKind = ""
            Else
                sClassKind = "T" & iSelectClass.ToString
            End If

            TmpTree.AddNode("T" & iClassId.ToString(), _
                        sClassName, _
                        sClassKind, _
                        "", "", _
                        False, _
                        False, True, _
                        -1)
        End If
    End Sub

    Private Sub frmDgn_selectTmpClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Init()
    End Sub
End Class
End Namespace
