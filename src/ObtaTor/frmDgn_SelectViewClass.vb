' Shows a modal tree of view classes so the designer can pick one and get back its id and a
' comma-joined name path. ShowAndReturn loads the private fields from its arguments, shows the
' dialog, then copies the fields back to the caller. On load, FillTree builds the tree, leaving
' out classes that match hidClass. OK reads the checked node into the fields. Add creates a child
' class through a second dialog and sets the flag returned as addNew.
Option Compare Text
Imports ESCore
Imports ControlLibrary
Namespace ObtaTor
''' <summary>
''' 在设计器中，选择一个视图分类，返回分类Id和名称
''' </summary>
''' <remarks></remarks>
Public Class frmDgn_SelectViewClass
    Dim _ClassId As Integer
    Dim _ClassName As String
    Dim _Namespace As String
    Dim _NewAdded As Boolean

    Public Overloads Function ShowAndReturn(ByRef classId As Integer, _
                                  ByRef className As String, _
                                  Optional ByVal hidClass As String = "", _
                                  Optional ByVal newAllowed As Boolean = False, _
                                  Optional ByRef addNew As Boolean = False _
        ) As Boolean

        _ClassId = classId
        _ClassName = className
        _Namespace = hidClass
        Me.AddButton.Visible = newAllowed

        Me.ShowDialog()

        classId = _ClassId
        className = _ClassName
        ' True only when OK closed the dialog; addNew still reports an added class even after
        ' Cancel.
        ShowAndReturn = (Me.DialogResult = DialogResult.OK)
        addNew = _NewAdded

    End Function

    Private Sub frmDgn_SelectViewClass_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        FillTree()
    End Sub

    Private Sub FillTree()
        Try
            Dim isShown As Boolean
            Dim cls As New ESViewClass
            Dim c As Integer

            cls = TemplateService.GetViewClass()
            For c = 0 To cls.Count - 1
                isShown = True  '暂定显示

                With cls.Item(c) '得到完整路径

                    ' Both sides are wrapped in commas so only a whole comma-separated item
                    ' matches: FullName "A,B,C" with hidClass "B" tests ",A,B,C," for ",B," and
                    ' hides the class, while "Bx" would not match.
                    If Len(_Namespace) > 0 Then
                        If InStr("," & .FullName & ",", _
                                "," & _Namespace & ",", _
                                CompareMethod.Text) >= 1 Then
                            isShown = False
                        End If
                    End If

                    If isShown Then '输出
                        ' A SuperId of 0 passes an empty parent key, which places the class at the
                        ' top level.
                        ViewTree.AddNode(.Id, .Name, IIf((.SuperId = 0), "", .SuperId), "", "", True, False, False, -1)
                    End If

                End With
            Next

            ' Pre-checks the node for the id passed in so it starts as the selection.
            If _ClassId <> 0 Then
                ViewTree.GetNode(_ClassId).Checked = True
            End If

        Catch ex As Exception : EchoError(ex, -1, "", 0)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        Try
            Dim aNode As TreeNode = ViewTree.CheckedNode

            If aNode Is Nothing Then
                _ClassId = 0 : _ClassName = ""
            Else
                ' The node Name holds the class id and is converted implicitly to Integer.
                _ClassId = aNode.Name
                _ClassName = aNode.Text
                ' Prepends each ancestor's text, so C under B under A yields "A,B,C".
                Do Until aNode.Parent Is Nothing
                    _ClassName = aNode.Parent.Text & "," & _ClassName
                    aNode = aNode.Parent
                Loop
            End If
            DialogResult = DialogResult.OK

        Catch ex As Exception : EchoMsg(ex.Message) : DialogResult = DialogResult.Abort

        End Try

    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddButton.Click
        Try
            Dim nClass As Integer, path As String = ""
            Dim aNode As TreeNode = ViewTree.CheckedNode, parrentId As Integer
            Dim nvc As ExcelUI.frmDgn_ViewClass

            ' With nothing checked the new class is created at the root, parent id 0.
            If aNode Is Nothing Then
                parrentId = 0
            Else
                parrentId = ViewTree.CheckedNode.Name
            End If

            nvc = New ExcelUI.frmDgn_ViewClass
            ' The child dialog returns the new id and name through its ByRef arguments.
            If nvc.ShowAndReturn(parrentId, nClass, path) Then
                If parrentId = 0 Then
                    ViewTree.AddNode(nClass, path, "", "", "", False, True, False, -1)
                Else
                    ViewTree.AddNode(nClass, path, parrentId, "", "", False, True, False, -1)
                End If
                _NewAdded = True
            End If

        Catch ex As Exception : EchoError(-1, ex.Message, Me.Text, True, 0)

        End Try
    End Sub


    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        ' ShowAndReturn then returns False and leaves the fields as they were passed in.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
End Namespace
