' Single-choice picker over several ESRtFields collections that returns the chosen field as
' "Name|Id", or as "DtName.Name|Id" when containDtName is true. ShowAndReturn stores the arguments
' and shows the form modally. The Load handler fills a tree without checkboxes from every
' collection, skipping the field whose Id text equals currentFld. OK, or a double-click on a node,
' reads the current node's Tag, which already holds the return text. The caller's variable is set
' only when the dialog ends with OK.
Option Compare Text
Namespace ObtaTor
Public Class frmDgn_SelectFields2
    Private _rtfs As List(Of ESRtFields)
    Private _selectedFld As String
    Private _currentFld As String
    Private _containDtName As Boolean
    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub frmSelect_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitRtFld()
    End Sub
    ''' <summary>
    ''' Pass the field being edited as currentFld so it cannot be picked, for example, as its own
    ''' source.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal arrRts As List(Of ESRtFields), ByRef selectedFld As String,
                                  Optional currentFld As String = "", Optional containDtName As Boolean = False) As DialogResult

        _rtfs = arrRts
        _currentFld = currentFld
        _containDtName = containDtName
        Dim result As Windows.Forms.DialogResult = Me.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            selectedFld = _selectedFld
        End If
        Return result
    End Function
    Private Sub InitRtFld()
        If _rtfs Is Nothing Then
            Exit Sub
        End If

        FieldTree.MyTree1.CheckBoxes = False
        FieldTree.MyTree1.MultiSelect = False

        Dim i As Integer
        ' All collections are merged into one flat tree, with each node keyed by the field's Id
        ' text.
        For Each rts As ESRtFields In _rtfs

            For i = 0 To rts.Count - 1
                Dim rtfl As ESRtField = rts.Item(i)

                ' Under Option Compare Text this comparison ignores case.
                If rts.Item(i).Id.ToString = _currentFld Then
                    Continue For
                End If

                FieldTree.AddNode(rtfl.Id.ToString, rtfl.DtName & "." & rtfl.Name, "", "", "", False, False, False, -1)
                ' The node label always includes DtName, but the Tag, which is the returned value,
                ' does so only when asked. For example, DtName "Orders", Name "Qty" and Id 5 give
                ' "Orders.Qty|5" with containDtName, otherwise "Qty|5".
                FieldTree.GetNode(rtfl.Id.ToString).Tag = IIf(_containDtName = True,
                                                       rtfl.DtName & "." & rtfl.Name & "|" & rtfl.Id.ToString, rtfl.Name & "|" & rtfl.Id.ToString)
                rtfl = Nothing
            Next
        Next
        FieldTree.Scrollable = False
        FieldTree.Scrollable = True
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        ' With no current node, OK still closes with DialogResult.OK and returns an empty string,
        ' so callers must handle that case.
        _selectedFld = ""

        If FieldTree.CurrentNode IsNot Nothing Then
            _selectedFld = FieldTree.CurrentNode.Tag.ToString
        End If

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub tv_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles FieldTree.NodeMouseDoubleClick
        ' A double-click confirms exactly like the OK button. The Nothing arguments are fine
        ' because cmdOK_Click does not read them.
        cmdOK_Click(Nothing, Nothing)
    End Sub
End Class
End Namespace
