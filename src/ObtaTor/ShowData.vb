' Loads a recordset into a grid through an intermediate DataTable, and works out the page size
' from the current user's options.
Option Compare Text
Imports CLDBCommon
Imports ESCore
Imports ControlLibrary
Namespace ObtaTor
Public Class ShowData



    Friend Shared Sub BindGridData(ByVal pGrid As ControlLibrary.MyGrid, ByVal Rs As IESRecordset, Optional ByVal DisplayFields As String = "", Optional ByVal SortFldNames As String = "", Optional SortOrder As SortOrder = SortOrder.None)

        Dim strLog As String = String.Empty
        ' The recordset is first converted into a DataTable, because the grid's SetDataSource is
        ' given a table rather than the recordset.
        Dim MyTable As System.Data.DataTable = TransData.TransRs(Rs, "", Nothing, 0, 0)
        strLog &= vbNewLine & Now()
        pGrid.SetDataSource(MyTable, DisplayFields, SortFldNames, SortOrder, Nothing, True, Nothing)
        strLog &= vbNewLine & Now()

        MyTable = Nothing
    End Sub


    Friend Shared Function GetPageSize() As Integer
        ' Returns PageSize when MultiPage is on and 0 otherwise. IIf evaluates both branches, so
        ' PageSize is read in either case, and its Object result is converted to Integer.
        GetPageSize = IIf(SessionContext.UserOption.MultiPage, SessionContext.UserOption.PageSize, 0)
    End Function

End Class
End Namespace
