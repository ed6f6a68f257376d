' Presents the standard classes of one standard type as a tree so the user can pick a parent
' class, and hands the pick back through ByRef arguments. ShowAndReturn stores the inputs in
' fields, Load runs Init to fill the tree and pre-check the incoming id, and the OK handler turns
' the checked node into an id and a comma-joined path from the root. The add button can create a
' new class under the checked node, inserting it into the tree and raising the flag returned
' through addNew.
Namespace ObtaTor
Public Class frmDgn_SelectStdClass
    Private esSC As CESEnum_StdType
    Private sHideClass As String
    Private iSuperId As Integer
    Private sSuperName As String
    Private bAddNew As Boolean
    ''' <summary>
    ''' superId and superName are overwritten only when the dialog ends with OK, while addNew is
    ''' written back whatever the result, so a caller sees True if a class was added even when the
    ''' dialog was cancelled afterwards.
    ''' </summary>
    Public Overloads Function ShowAndReturn(stdType As CESEnum_StdType, ByRef superId As Integer, ByRef superName As String, Optional hideClass As String = "", Optional ByVal newAllowed As Boolean = False, Optional ByRef addNew As Boolean = False) As DialogResult
        esSC = stdType
        iSuperId = superId
        Me.sHideClass = hideClass
        AddButton.Visible = newAllowed
        bAddNew = addNew
        MyBase.ShowAndReturn()
        Dim z As DialogResult = MyBase.DialogResult
        If z.Equals(DialogResult.OK) Then
            superName = sSuperName
            superId = iSuperId
        End If
        addNew = bAddNew
        Return z
    End Function
    Private Sub frmDgn_SelectStdClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub Init()
        Dim bECEnable As Boolean
        Dim aESStdclasss As New ESStdClass
        aESStdclasss = TemplateService.LoadStdClass(Me.esSC)

        For iIndex As Integer = 0 To aESStdclasss.Count - 1
            With aESStdclasss.Item(iIndex)
                'Enable或Disable可以由界面设定
                bECEnable = True
                ' A class is left out when the comma-wrapped sHideClass occurs in its
                ' comma-wrapped FullName, compared ignoring case; for example FullName "A,B,C"
                ' with sHideClass "B" gives ",A,B,C," containing ",B,", so it is hidden, while
                ' sHideClass "BB" would not match.
                If Len(sHideClass) > 0 AndAlso (InStr("," & .FullName & ",", "," & sHideClass & ",", CompareMethod.Text) >= 1) Then
                    bECEnable = False
                End If
                If bECEnable Then
                    '有主分类请添加

                    If .SuperId = 0 Then
                        ' Node keys are "S" plus the class id; a class with SuperId 0 becomes a
                        ' root, and any other class is attached under the key built from its
                        ' SuperId.
                        StdClassTree.AddNode("S" & (.Id).ToString(), _
                            .Name, _
                            "", "", "", False, True, False, -1)
                    Else
                        StdClassTree.AddNode("S" & (.Id).ToString(), _
                            .Name, _
                            "S" & (.SuperId).ToString(), _
                            "", "", False, True, False, -1)
                    End If

                End If
            End With
        Next


        If Me.iSuperId <> 0 Then
            StdClassTree.GetNode("S" & (Me.iSuperId).ToString).Checked = True
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        Dim aa As TreeNode

        Try

            aa = StdClassTree.CheckedNode
            If aa Is Nothing Then
                Me.iSuperId = 0
                Me.sSuperName = ""
            Else
                ' Mid from position 2 drops the "S" prefix, so a node named "S12" yields id 12;
                ' the loop then prepends each ancestor's text, so C under B under A gives "A,B,C".
                Me.iSuperId = CInt(Mid(aa.Name, 2))
                Me.sSuperName = aa.Text

                While Not (aa.Parent Is Nothing)
                    Me.sSuperName = aa.Parent.Text & "," & Me.sSuperName
                    aa = aa.Parent
                End While
            End If

            MyBase.DialogResult = DialogResult.OK

        Catch ex As Exception
            ErrorControl.EchoMsg(ex.Message)
            Me.DialogResult = DialogResult.Abort
        End Try

    End Sub

    '增加数据规范分类
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles AddButton.Click
        Dim iClassId As Integer
        Dim iSelectClass As Integer
        Dim sClassName As String = ""

        Try
            Dim aa As TreeNode = StdClassTree.CheckedNode
            If aa Is Nothing Then
                iSelectClass = 0
            Else
                iSelectClass = CInt(Mid(StdClassTree.CheckedNode.Name, 2))
            End If

            '增加分类菜单及上层分类ID选择
            If CMControl.ShowStdClassDialog(iClassId, iSelectClass, Me.esSC, sClassName) Then
                If iSelectClass = 0 Then
                    StdClassTree.AddNode("S" & iClassId.ToString(), _
                                sClassName, _
                                "", "", "", _
                                False, _
                                True, False, _
                                -1)
                Else
                    StdClassTree.AddNode("S" & iClassId.ToString(), _
                                sClassName, _
                                "S" & iSelectClass.ToString, _
                                "", "", _
                                False, _
                                True, False, _
                                -1)
                End If

                bAddNew = True
            End If

        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Me.Text, True, 0)
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
End Namespace
