Namespace CLDBCommon
    ''' <summary>
    ''' Rows read from the database, walked with a current row. fields() reads the current row by
    ''' column name or index; a NULL value (or no current row) gives the default.
    ''' </summary>
    Public Interface IESRecordset
        Inherits IDisposable
        ReadOnly Property eof As Boolean
        ReadOnly Property rowCount As Integer
        ReadOnly Property fieldCount As Integer
        ReadOnly Property fields(ByVal key As Object, Optional ByVal defaultValue As Object = Nothing) As Object
        ReadOnly Property fieldName(ByVal index As Integer) As String
        ReadOnly Property fieldType(ByVal index As Integer) As ESDataTypes
        Sub MoveNext()
        Sub MoveFirst()
        ''' <summary>Values as (column, row); rows = 0 takes all rows from start (or from the current row).</summary>
        Function GetRows(Optional ByVal rows As Integer = 0, Optional ByVal start As Integer = 0, Optional ByVal fromCurrent As Boolean = False) As Object(,)
        Sub Close()
    End Interface
End Namespace
