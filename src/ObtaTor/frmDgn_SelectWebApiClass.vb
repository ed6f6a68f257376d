' Shows the WebApi class hierarchy as a checkable tree and returns the class the user picks, with
' an option to create new classes along the way. ShowAndReturn stores the caller's values in the
' form fields and then shows the form. Its Load event builds the tree through ShowTree, keying
' each node as "S" plus the class Id. The OK handler turns the checked node back into an Id and a
' comma-joined path. AddNode can insert classes and record that the tree changed, and
' ShowAndReturn reports that back to the caller.
Option Compare Text

Imports MetroFramework

Namespace ObtaTor
Public Class frmDgn_SelectWebApiClass
    ''' <summary>
    ''' SelectId is both the node checked when the tree opens and the Id handed back on OK, and
    ''' TreeAddNew carries the caller's addNew flag in and out.
    ''' </summary>
    Dim HiddenClass As String
    Dim SelectId As Integer
    Dim SelectName As String
    Dim TreeAddNew As Boolean

    ''' <summary>
    ''' WebApi所见分类ID
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByRef superId As Integer, ByRef superName As String,
            Optional hideClass As String = "",
            Optional newAllowed As Boolean = False,
            Optional ByRef addNew As Boolean = False _
        ) As DialogResult
        ' superId and superName are overwritten only when the result is OK, but addNew is always
        ' written back, so a cancelled dialog still reports classes added through AddButton.
        SelectId = superId
        HiddenClass = hideClass
        Me.AddButton.Visible = newAllowed
        Me.TreeAddNew = addNew
        MyBase.ShowAndReturn()
        If DialogResult.Equals(DialogResult.OK) Then
            superName = SelectName
            superId = SelectId
        End If
        addNew = Me.TreeAddNew
        Return DialogResult
    End Function

    Private Sub frmJbls_SelectStdClass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowTree()
    End Sub

    Private Sub ShowTree()
        Dim flag As Boolean

        Dim m_List As New ESWebApiClass
        m_List = TemplateService.GetWebApiClass()
        For i = 0 To m_List.Count - 1
            flag = True
            With m_List.Item(i)
                ' Wrapping both sides in commas matches HiddenClass only as whole comma-delimited
                ' items of FullName, compared case-insensitively. For example, FullName
                ' "Api,Orders" becomes ",Api,Orders," and hideClass "orders" becomes ",orders,",
                ' so that class is left out, while "Order" is not matched.
                If Len(Me.HiddenClass) > 0 AndAlso
                    InStr("," & .FullName & ",", "," & Me.HiddenClass & ",", CompareMethod.Text) >= 1 Then
                    flag = False
                End If
                If flag = True Then
                    ' A SuperId of 0 marks a root class, which is added with an empty parent key.
                    If (.SuperId = 0) Then
                        Me.ClassTree.AddNode("S" & .Id, .Name, "", "", "", False, True, False, -1)
                    Else
                        Me.ClassTree.AddNode("S" & .Id, .Name, "S" & .SuperId, "", "", False, True, False, -1)
                    End If
                End If
            End With
        Next

        If Me.SelectId <> 0 Then
            Me.ClassTree.GetNode("S" & Me.SelectId).Checked = True
        End If
    End Sub

    Private Sub SelectItem(sender As Object, e As EventArgs) Handles OkButton.Click
        Try
            Dim sv As TreeNode = Me.ClassTree.CheckedNode
            If (sv Is Nothing) Then
                Me.SelectId = 0
                Me.SelectName = ""
            Else
                ' Mid from position 2 strips the "S" key prefix, and the rest is converted
                ' implicitly to Integer, so node "S12" gives Id 12.
                Me.SelectId = Mid(sv.Name, 2)
                Me.SelectName = sv.Text
                ' Walking up to the root prefixes each ancestor's text, so leaf "Get" under "Api"
                ' under "Root" gives "Root,Api,Get".
                Do While (sv.Parent IsNot Nothing)
                    Me.SelectName = sv.Parent.Text & "," & Me.SelectName
                    sv = sv.Parent
                Loop
            End If
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ErrorControl.EchoMsg(ex.Message)
            Me.DialogResult = DialogResult.Abort
        End Try
    End Sub

    Private Sub AddNode(sender As Object, e As EventArgs) Handles AddButton.Click
        Try
            Dim retId As Integer, SuperId As Integer, s As String = ""
            Dim NextSeq As TreeNode = Me.ClassTree.CheckedNode
            ' With nothing checked, the new class is created at root level, because SuperId stays
            ' 0.
            If (NextSeq Is Nothing) Then
                SuperId = 0
            Else
                SuperId = Mid(Me.ClassTree.CheckedNode.Name, 2)
            End If
            If CMControl.ShowWebApiClassDialog(retId, SuperId, s) Then
                If (SuperId = 0) Then
                    Me.ClassTree.AddNode("S" & retId, s, "", "", "", False, True, False, -1)
                Else
                    Me.ClassTree.AddNode("S" & retId, s, "S" & SuperId, "", "", False, True, False, -1)
                End If
                Me.TreeAddNew = True
            End If
        Catch ex As Exception
            ErrorControl.EchoError(-1, ex.Message, Text, True, 0)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

End Class
End Namespace
