' Lets the user tick several fields from a WorkflowFields collection and hands the ticked node
' keys back as one delimited string. ShowAndReturn stores the inputs and shows the form modally.
' The Load handler then builds a checkbox tree from the non-virtual fields and ticks the nodes
' named in the incoming string. OK rebuilds the string from the ticked nodes. The caller's
' variable is replaced only when the dialog ends with OK; Cancel leaves it unchanged.
Option Compare Text
Namespace ObtaTor
Public Class frmDgn_SelectFields
    Private _wftFlds As WorkflowFields
    Private _selectedFlds As String
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub frmSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitRtFld()


        ' Pre-ticking needs the tree already filled by InitRtFld, because the incoming ids are
        ' looked up as node keys.
        If _selectedFlds <> "" Then
            InitCheckedFld()
        End If

    End Sub
    ''' <summary>
    ''' selectedFlds is both input and output. For example, passing "3,7" pre-ticks nodes keyed 3
    ''' and 7 on load.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal wftFlds As WorkflowFields, ByRef selectedFlds As String) As DialogResult
        _wftFlds = wftFlds
        _selectedFlds = selectedFlds
        Dim result As Windows.Forms.DialogResult = Me.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            selectedFlds = _selectedFlds
        End If
        Return result
    End Function
    Private Sub InitRtFld()
        If _wftFlds Is Nothing Then
            Exit Sub
        End If

        FieldTree.MyTree1.CheckBoxes = True
        FieldTree.MyTree1.MultiSelect = True


        ' Virtual fields get no node, so they can never be pre-ticked or returned. Each node is
        ' keyed by RtfId and labelled "DtName.RtfName".
        For i = 0 To _wftFlds.Count - 1
            Dim rtfl As CESType_wftFld = _wftFlds.Item(i)
            If rtfl.IsVirtual Then
                Continue For
            End If
            FieldTree.AddNode(rtfl.RtfId, rtfl.DtName & "." & rtfl.RtfName, "", "", "", False, False, False, -1)
            rtfl = Nothing
        Next
        FieldTree.Scrollable = False
        FieldTree.Scrollable = True
    End Sub
    Private Sub InitCheckedFld()
        ' Each comma-separated piece is used as a node key, and pieces with no matching node are
        ' skipped silently.
        Dim arr() As String = Split(_selectedFlds, ",")
        For i As Integer = 0 To UBound(arr)
            If FieldTree.Nodes(arr(i)) IsNot Nothing Then
                FieldTree.Nodes(arr(i)).Checked = True
            End If
        Next
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' The result is rebuilt only from the nodes checked now, so ids that had no node in the
        ' incoming string are dropped.
        _selectedFlds = ""
        For i As Integer = 0 To FieldTree.Nodes.Count - 1
            If FieldTree.Nodes(i).Checked Then
                PubFunc.AppItemToList(FieldTree.Nodes(i).Name, _selectedFlds, ",", False)
            End If
        Next i
        ' Setting DialogResult to OK is what makes ShowAndReturn copy _selectedFlds back to the
        ' caller.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
