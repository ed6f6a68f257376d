' Shows a DataTable in a grid so the user can pick one row or, in multi mode, check several, and
' returns chosen column values as text. ShowAndReturn stores the table, mode and column list in
' fields before ShowDialog, and the Load handler binds the grid from them. The OK handler, also
' reached by double-clicking the grid, builds the result string and closes with OK.
Option Compare Text

Namespace ObtaTor
Partial Public Class frmDgn_SelectObject
    Inherits BaseDialogForm
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub

    Private ds As DataTable
    Private multi As Boolean
    Private hiddenCol As String
    Private retCol As String
    ''' <summary>
    ''' retCol is a comma-separated list of column indexes, each converted with CInt in the OK
    ''' handler. selectedFlds is written only when the dialog returns OK, so after a cancel the
    ''' caller's variable keeps its value.
    ''' </summary>
    Public Overloads Function ShowAndReturn(ByVal ds As DataTable, ByVal multi As Boolean, ByVal retCol As String, ByRef selectedFlds As String, Optional ByVal hiddenCol As String = "") As System.Windows.Forms.DialogResult
        Me.ds = ds
        Me.multi = multi
        Me.hiddenCol = hiddenCol
        Me.retCol = retCol
        Dim ret = Me.ShowDialog
        If ret = Windows.Forms.DialogResult.OK Then selectedFlds = Me.selectedFlds
        Return ret
    End Function

    Private Sub LoadData()
        Grid.SetDataSource(Me.ds, Me.hiddenCol, "", SortOrder.None, Nothing, True, Nothing)
        Grid.MultiSelect = Me.multi
        If Grid.RowCount > 0 Then Grid.SelectedRow(0)
        SearchBox.Grid = Grid
    End Sub

    Private selectedFlds As String
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        selectedFlds = ""
        Dim arr = Split(retCol, ",")
        Dim i As Integer
        Dim sTmp As String
        For i = 0 To Grid.RowCount - 1
            If multi Then
                If Grid.Checked(i) Then
                    sTmp = ""
                    For Each item In arr
                        ' Columns of one checked row are joined with "|" and rows with ","; retCol
                        ' "0,2" with two checked rows yields a shape like "A|X,B|Y".
                        PubFunc.AppItemToList(Grid.Text(i, CInt(item)), sTmp, "|", True)
                    Next
                    PubFunc.AppItemToList(sTmp, selectedFlds, ",", True)
                End If
            Else
                For Each item In arr
                    PubFunc.AppItemToList(Grid.Text(Grid.CurrentRowIndex, CInt(item)), selectedFlds, "|", True)
                Next
            End If
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub grd_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseDoubleClick
        cmdOK_Click(sender, e)
    End Sub
End Class
End Namespace
