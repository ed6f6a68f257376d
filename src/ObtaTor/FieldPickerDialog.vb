Option Compare Text
Namespace ObtaTor
''' <summary>
''' Picks fields of a template (CMControl.ShowSelFlds): a field tree as in frmDgn_SelectFields,
''' ticked for several fields or one current node for one. The ids and the names (table.field, as
''' the tree shows them and the callers show and read them) go back as comma lists; DetailNumOnly
''' keeps the numeric fields of the tables that are not simple.
''' </summary>
Friend Class FieldPickerDialog
    Inherits BaseDialogForm

    Friend WithEvents FieldTree As New ControlLibrary.MyNewTree
    Friend WithEvents OkButton As New MetroFramework.Controls.MetroButton
    Friend WithEvents CancelButton As New MetroFramework.Controls.MetroButton
    Private _fldIds As String = ""
    Private _fldNames As String = ""
    Private _multi As Boolean

    Public Sub New()
        Text = "选择..."
        Tag = "35021"
        ClientSize = New Size(443, 512)
        FieldTree.Location = New Point(14, 69)
        FieldTree.Size = New Size(415, 393)
        FieldTree.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        OkButton.Text = "ok" : OkButton.Tag = "1" : OkButton.Name = "OkButton"
        OkButton.SetBounds(14, 468, 75, 25) : OkButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CancelButton.Text = "cancel" : CancelButton.Tag = "2" : CancelButton.Name = "CancelButton"
        CancelButton.SetBounds(95, 468, 75, 25) : CancelButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        CancelButton.DialogResult = DialogResult.Cancel
        Controls.AddRange(New Control() {FieldTree, OkButton, CancelButton})
    End Sub

    ''' <summary>fldIds and fldNames are written only on OK; the ids passed in come up ticked.</summary>
    Public Overloads Function ShowAndReturn(ByVal rtId As String, ByVal caption As String, ByRef fldIds As String, ByRef fldNames As String,
                                            Optional ByVal detailNumOnly As Boolean = False, Optional ByVal multiSel As Boolean = True) As DialogResult
        Dim repo As New ESRtTableRepo
        repo.Connect(SessionContext.ConnState, "", "")
        Dim tabs As ESRtTables = repo.GetAll(rtId, True)
        If tabs Is Nothing Then Err.Raise(repo.ErrNumber, , repo.ErrDescription)
        _multi = multiSel
        FieldTree.CheckBoxes = multiSel
        FieldTree.MultiSelect = multiSel
        For Each t As ESRtTable In tabs
            If detailNumOnly AndAlso t.Style = CESEnum_TabStyle.simple Then Continue For
            For Each f As ESRtField In t.Fields
                If f.IsVirtual OrElse (detailNumOnly AndAlso f.BaseType <> CESEnum_BaseType.cplNUMBER) Then Continue For
                FieldTree.AddNode(CStr(f.Id), t.Name & "." & f.Name, "", "", "", False, False, PubFunc.ItemExists(CStr(f.Id), fldIds, ","), -1)
            Next
        Next
        If caption <> "" Then Text = caption
        Dim r As DialogResult = ShowDialog()
        If r = DialogResult.OK Then
            fldIds = _fldIds
            fldNames = _fldNames
        End If
        Return r
    End Function

    Private Sub OnOk(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        _fldIds = "" : _fldNames = ""
        For Each n As TreeNode In FieldTree.Nodes
            If If(_multi, n.Checked, n Is FieldTree.CurrentNode) Then
                PubFunc.AppItemToList(n.Name, _fldIds, ",", False)
                PubFunc.AppItemToList(n.Text, _fldNames, ",", False)
            End If
        Next
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
End Namespace
