' Shows a modal dialog where the user picks one tree from the list the template service returns,
' then one of that tree's fields, and hands the choice back through ShowAndReturn. The caller's
' IDs are stored before ShowDialog. Load fills the combos and preselects the tree. Choosing a tree
' rebuilds the field and field-type lists according to the tree's style. OK validates the picks
' and stores the result, which ShowAndReturn then copies back. Under Option Compare Text, the
' comparisons of combo text with localized strings ignore case.
Option Compare Text

Imports ESBaseDef
Imports CESEnum_ModuleId = ESBaseDef.CESEnum_ModuleId

Imports System.Data.SqlClient
Imports ESCore

Imports System.ComponentModel
Imports ESCore.MetaData


Namespace ObtaTor
Public Class frmPub_SelectTree
    Inherits BaseDialogForm

    ''' <summary>
    ''' Results are staged here between the form's handlers and ShowAndReturn. The two IDs also
    ''' carry the caller's starting selection into Load.
    ''' </summary>
    Private retTreeId As Integer
    Private retTreeFldId As Integer
    Private retTreeName As String
    Private retTreeFldName As String


    ''' <summary>
    ''' The ByRef arguments change only when the dialog ends with OK. On cancel or close they keep
    ''' the caller's values, and the incoming names are never read.
    ''' </summary>
    Public Overloads Function ShowAndReturn( _
        ByRef treeId As Integer, ByRef treeFldId As Integer, _
        ByRef treeName As String, ByRef treeFldName As String _
        ) As DialogResult

        retTreeId = treeId
        retTreeFldId = treeFldId

        Me.ShowDialog()
        If (Me.DialogResult = Windows.Forms.DialogResult.OK) Then
            treeId = retTreeId
            treeFldId = retTreeFldId

            treeName = retTreeName
            treeFldName = retTreeFldName
        End If
        Return (Me.DialogResult)
    End Function


    Private Sub cboFldType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFldType.SelectedIndexChanged
        ' Load fills cboFldType before any tree is chosen, so a change that arrives then finds no
        ' tree and is ignored.
        If (m_Tree Is Nothing) Then Exit Sub

        Dim fldId As Integer

        ' Item data 1 selects the system tree's code field or another non-grade tree's key field.
        ' For a grade tree, fldId stays 0.
        If (cboFldType.ItemData = 1) Then
            '用代码
            If (m_Tree.Style = CESEnum_TreeStyle.ESC_TreeStyle_Sys) Then
                fldId = m_Tree.CodeFldId
            ElseIf (m_Tree.Style <> CESEnum_TreeStyle.ESC_TreeStyle_Grade) Then
                fldId = m_Tree.KeyFldId
            End If
        Else
            fldId = m_Tree.DispFldId
            If (cboFldType.Text = DpiScaler.LocalizeText("R36153")) Then
                fldId = cboTreeFld.ItemData
            End If
        End If
        cboTreeFld.ItemData = fldId

    End Sub

    Private trees As New ESStdTrees
    Private m_Tree As ESStdTree
    Private m_Flag As Boolean

    Private Sub cboTree_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTree.SelectedIndexChanged
        Dim fldId As Integer
        Dim fldOrd As Integer
        Dim fldName As String = ""

        If (cboTree.Text <> "") Then
            ' Trees are looked up by "K" plus the tree ID, so tree 12 is found under key "K12".
            m_Tree = trees.Item("K" & cboTree.ItemData)
            With cboTreeFld
                .Clear()
                cboFldType.Clear()
                If (m_Tree.Style = CESEnum_TreeStyle.ESC_TreeStyle_Sys) Then
                    .AddItem(m_Tree.CodeFldId, m_Tree.CodeFldName, True)
                    ' When the code field and the display field are the same, it is listed only
                    ' once.
                    If (m_Tree.CodeFldId <> m_Tree.DispFldId) Then
                        .AddItem(m_Tree.DispFldId, m_Tree.DispFldName, True)
                    End If
                    cboFldType.AddItem(0, CStr(DpiScaler.LocalizeText(36144)), True)
                    cboFldType.AddItem(1, CStr(DpiScaler.LocalizeText(36152)), True)
                    cboFldType.SelectedIndex = 0
                ElseIf (m_Tree.Style = CESEnum_TreeStyle.ESC_TreeStyle_Grade) Then
                    ' Grade trees offer only their last grade field, read through the values
                    ' GradeFld leaves in fldId and fldName.
                    m_Tree.GradeFld(m_Tree.GradeFldsCount - 1, fldId, fldName, fldOrd)

                    .AddItem(fldId, fldName, True)
                    .ItemData = fldId
                    cboFldType.AddItem(0, CStr(DpiScaler.LocalizeText(36153)), True)
                    cboFldType.SelectedIndex = 0
                Else
                    .AddItem(m_Tree.KeyFldId, m_Tree.KeyFldName, True)
                    If (m_Tree.KeyFldId <> m_Tree.DispFldId) Then
                        .AddItem(m_Tree.DispFldId, m_Tree.DispFldName, True)
                    End If
                    cboFldType.AddItem(0, CStr(DpiScaler.LocalizeText(36144)), True)
                    cboFldType.AddItem(1, CStr(DpiScaler.LocalizeText(36145)), True)
                    cboFldType.SelectedIndex = 0
                End If
            End With

        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Both checks show a message, focus the empty combo and keep the dialog open.
        If (cboTree.Text = "") Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(36142))
            cboTree.Focus()
            Exit Sub
        End If
        If (cboTreeFld.Text = "") Then
            ErrorControl.EchoMsg(DpiScaler.LocalizeText(36143))
            cboTreeFld.Focus()
            Exit Sub
        End If

        retTreeId = cboTree.ItemData
        retTreeName = cboTree.Text
        ' The chosen field ID is returned unless the field-type text matches this localized entry.
        ' In that case the field ID is 0, while the field name is still returned.
        If (cboFldType.Text <> DpiScaler.LocalizeText("R36144")) Then
            retTreeFldId = cboTreeFld.ItemData
        Else
            retTreeFldId = 0
        End If
        retTreeFldName = cboTreeFld.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub frmPub_SelectTree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandle
        Dim treeId As Integer

        With Me.cboFldType
            .AddItem(0, DpiScaler.LocalizeText(36144), True)
            .AddItem(1, DpiScaler.LocalizeText(36145), True)
            ' This sets the caller's starting field ID on cboFldType, not on the field combo.
            .ItemData = retTreeFldId
        End With

        trees = TemplateService.hmn(0, SessionContext.User.Id, False, True)

        ' With no trees the tree combo stays empty, and OK then stops at the empty-tree message.
        If (trees.Count = 0) Then Exit Sub

        With Me.cboTree

            ' Each tree's ID is kept as item data; cmdOk returns it, and the tree-change handler
            ' builds the lookup key from it.
            For treeId = 0 To trees.Count - 1
                .AddItem(trees.Item(treeId).Id, trees.Item(treeId).Name, True)
            Next

            ' A zero ID means there is no starting tree, so nothing is preselected.
            If (retTreeId <> 0) Then .ItemData = retTreeId
        End With

        Exit Sub
ErrHandle:
        ' Any error during loading is reported under the form's caption, and the rest of the load
        ' is skipped.
        ErrorControl.EchoError(Err.Number, Err.Description, Me.Text, True, 0)
    End Sub
End Class
End Namespace
