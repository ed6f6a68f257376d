' Shows a fixed set of key/value pairs as a pick list and hands the chosen value back to the
' caller. A ShowAndReturn overload stores the inputs in fields and opens the form modally. The
' Load handler builds the grid from those fields and then raises AfterGridLoad. OK (or a
' double-click on a row) writes the result field, and ShowAndReturn copies it out only when the
' dialog ends with OK.
Imports ControlLibrary
Imports ControlLibrary.Common
Imports ControlLibrary.MyGrid

Namespace ObtaTor
Public Class frmPub_ComboToGrid
    ''' <summary>
    ''' Lets the caller adjust the grid once it has its columns and rows.
    ''' </summary>
    Public Delegate Sub AfterGridLoadEventHandler(grid As MyGrid)

    'Occurs after the grid has been filled
    Public Event AfterGridLoad As AfterGridLoadEventHandler
    ''' <summary>
    ''' Keys go to the zero-width column 0 and values to column 1, in the dictionary's enumeration
    ''' order.
    ''' </summary>
    Dim mValues As Dictionary(Of String, String)
    Dim mHeaderName As String
    Dim mColumnName As String
    ''' <summary>
    ''' Holds column 1 text, which is the dictionary value and not the key.
    ''' </summary>
    Dim mReturnValue As String
    Dim mMultiSelect As Boolean
    ''' <summary>
    ''' The ByRef ReturnValue is left unchanged when the dialog ends with anything other than OK.
    ''' </summary>
    Public Overloads Function ShowAndReturn(headerName As String, columnName As String, values As Dictionary(Of String, String), ByRef ReturnValue As String) As System.Windows.Forms.DialogResult
        mValues = values
        mHeaderName = headerName
        mColumnName = columnName
        Dim dr = Me.ShowDialog()
        If dr = Windows.Forms.DialogResult.OK Then
            ReturnValue = mReturnValue
        End If
        Return dr
    End Function

    Public Overloads Function ShowAndReturn(headerName As String, columnName As String, values As Dictionary(Of String, String), ByRef ReturnValue As String, multiSelect As Boolean) As System.Windows.Forms.DialogResult
        ' This must be set before ShowDialog, because the Load event reads it in LoadData.
        mMultiSelect = multiSelect
        Return ShowAndReturn(headerName, columnName, values, ReturnValue)
    End Function

    Private Sub ShowComboToGrid_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = mHeaderName
        LoadData()
        ' With no rows there is nothing to pick, so OK is turned off and only Cancel can close the
        ' form.
        If mValues.Count = 0 Then
            OkButton.Enabled = False
        End If
        RaiseEvent AfterGridLoad(Me.Grid)
    End Sub

    Private Sub LoadData()
        Grid.AddCol("", 0, MyGrid.CESEnum_GridColEditStyle.eReadTxt, MyGrid.CESEnum_GridColDataType.eStr, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        Grid.AddCol(mColumnName, 200, MyGrid.CESEnum_GridColEditStyle.eReadTxt, MyGrid.CESEnum_GridColDataType.eStr, DataGridViewContentAlignment.MiddleCenter, -1, DataGridViewColumnSortMode.Automatic, False, True, False, "", DataGridViewImageCellLayout.Normal, False, 0)
        ' Native row selection stays single, and ChkMultiSelect alone controls multi-picking.
        Grid.MultiSelect = False
        SearchBox.Grid = Me.Grid
        Grid.RowCount = mValues.Count
        Dim rowindex As Integer
        For Each kvp In mValues
            Grid.SetRow(rowindex, New Object() {kvp.Key, kvp.Value})
            rowindex += 1
        Next
        Grid.ChkMultiSelect = mMultiSelect
    End Sub

    ''' <summary>
    ''' No DialogResult is set here, so a modal Close reports Cancel and the caller keeps its value.
    ''' </summary>
    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click
        If mMultiSelect Then
            Dim rowCnt = Me.Grid.Rows.Count
            For j As Integer = 0 To rowCnt - 1
                If Grid.Checked(j) Then
                    ' Each checked row's value is appended to mReturnValue with a comma separator,
                    ' so two checked rows "A" and "B" give "A,B".
                    PubFunc.AppItemToList(Grid.Text(j, 1), mReturnValue, ",", False)
                End If
            Next
        Else
            mReturnValue = Grid.Text(Grid.CurrentRowIndex, 1)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Grid_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellDoubleClick
        ' A row index of -1 means the header was double-clicked, which selects nothing.
        If e.RowIndex < 0 Then Exit Sub
        OkButton_Click(OkButton, New EventArgs)
    End Sub

End Class


End Namespace
