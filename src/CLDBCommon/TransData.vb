Namespace CLDBCommon
    ''' <summary>Turns recordsets into DataTables for grids.</summary>
    Public Class TransData
        ''' <summary>
        ''' The rows of rs (from row start, at most rows of them; rows 0 takes all) as a table with
        ''' one column per field, named as the field. Binary fields stay bytes, the rest become text
        ''' so that grid filters can match them. keyCol names a column to make the primary key.
        ''' </summary>
        Public Shared Function TransRs(ByVal rs As IESRecordset, ByVal keyCol As String, ByVal opts As Object, ByVal start As Integer, ByVal rows As Integer) As DataTable
            Dim dt As New DataTable
            If rs Is Nothing Then Return dt
            For i As Integer = 0 To rs.fieldCount - 1
                dt.Columns.Add(rs.fieldName(i), If(rs.fieldType(i) = ESDataTypes.ES_BINARY, GetType(Byte()), GetType(String)))
            Next
            If rs.rowCount > 0 Then rs.MoveFirst()
            Dim n As Integer = 0
            Do Until rs.eof
                If n >= start Then
                    Dim dr As DataRow = dt.NewRow
                    For i As Integer = 0 To rs.fieldCount - 1
                        Dim v As Object = rs.fields(i, DBNull.Value)
                        dr(i) = If(v Is Nothing, DBNull.Value, If(TypeOf v Is Byte() OrElse IsDBNull(v), v, CObj(CStr(v))))
                    Next
                    dt.Rows.Add(dr)
                    If rows > 0 AndAlso dt.Rows.Count >= rows Then Exit Do
                End If
                n += 1
                rs.MoveNext()
            Loop
            If Not String.IsNullOrEmpty(keyCol) AndAlso dt.Columns.Contains(keyCol) Then dt.PrimaryKey = {dt.Columns(keyCol)}
            Return dt
        End Function
    End Class
End Namespace
