Namespace ObtaTor
Partial Friend Class ComboGridDialog
    ''' <summary>
    ''' One search for a fill field of ListGrid: the list's captions and field ids, and the
    ''' copy of the chosen caption (and its field id) into ListGrid's current row.
    ''' </summary>
    Private Class FieldSearchState
        Public Owner As ComboGridDialog
        Public LookupMap As Dictionary(Of String, String)

        Public Sub CopyRowFromGrid(ByVal grid As ControlLibrary.MyGrid)
            If grid.CurrentRow Is Nothing OrElse Owner.ListGrid.CurrentRow Is Nothing Then Return
            Dim capt As String = CStr(grid.CurrentRow.Cells(grid.ColumnCount - 1).Value)
            If Not LookupMap.ContainsKey(capt) Then Return
            Owner.ListGrid.Text(Owner.ListGrid.CurrentRowIndex, ListColumn.eColListFld) = LookupMap(capt)
            Owner.ListGrid.Text(Owner.ListGrid.CurrentRowIndex, ListColumn.eColListFldName) = capt
        End Sub
    End Class
End Class
End Namespace
