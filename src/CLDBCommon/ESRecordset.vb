Namespace CLDBCommon
    ''' <summary>
    ''' In-memory recordset: the rows are read at once and the reader is closed.
    ''' </summary>
    Public Class ESRecordset
        Implements IESRecordset
        Private ReadOnly mNames As String()
        Private ReadOnly mTypes As ESDataTypes()
        Private mRows As List(Of Object())
        Private mPos As Integer

        Public Sub New(ByVal names As String(), ByVal types As ESDataTypes(), ByVal rows As List(Of Object()))
            mNames = names
            mTypes = types
            mRows = rows
        End Sub

        ''' <summary>Reads every row of the reader.</summary>
        Friend Shared Function FromReader(ByVal reader As IDataReader) As ESRecordset
            Dim n As Integer = reader.FieldCount
            Dim names(n - 1) As String, types(n - 1) As ESDataTypes
            For i As Integer = 0 To n - 1
                names(i) = reader.GetName(i)
                types(i) = DBHelper.TypeOf_(reader.GetFieldType(i))
            Next
            Dim rows As New List(Of Object())
            While reader.Read()
                Dim r(n - 1) As Object
                reader.GetValues(r)
                rows.Add(r)
            End While
            Return New ESRecordset(names, types, rows)
        End Function

        Public ReadOnly Property eof As Boolean Implements IESRecordset.eof
            Get
                Return mPos >= mRows.Count
            End Get
        End Property

        Public ReadOnly Property rowCount As Integer Implements IESRecordset.rowCount
            Get
                Return mRows.Count
            End Get
        End Property

        Public ReadOnly Property fieldCount As Integer Implements IESRecordset.fieldCount
            Get
                Return mNames.Length
            End Get
        End Property

        Public ReadOnly Property fields(ByVal key As Object, Optional ByVal defaultValue As Object = Nothing) As Object Implements IESRecordset.fields
            Get
                Dim i As Integer = ColumnIndex(key)
                If eof Then Return defaultValue
                Dim v As Object = mRows(mPos)(i)
                If v Is Nothing OrElse TypeOf v Is DBNull Then Return defaultValue
                Return v
            End Get
        End Property

        Public ReadOnly Property fieldName(ByVal index As Integer) As String Implements IESRecordset.fieldName
            Get
                Return mNames(index)
            End Get
        End Property

        Public ReadOnly Property fieldType(ByVal index As Integer) As ESDataTypes Implements IESRecordset.fieldType
            Get
                Return mTypes(index)
            End Get
        End Property

        Private Function ColumnIndex(ByVal key As Object) As Integer
            If TypeOf key Is String Then
                Dim i As Integer = Array.FindIndex(mNames, Function(s) String.Equals(s, CStr(key), StringComparison.OrdinalIgnoreCase))
                If i < 0 Then Throw New ArgumentException("Unknown column: " & CStr(key))
                Return i
            End If
            Return CInt(key)
        End Function

        Public Sub MoveNext() Implements IESRecordset.MoveNext
            If mPos < mRows.Count Then mPos += 1
        End Sub

        Public Sub MoveFirst() Implements IESRecordset.MoveFirst
            mPos = 0
        End Sub

        Public Function GetRows(Optional ByVal rows As Integer = 0, Optional ByVal start As Integer = 0, Optional ByVal fromCurrent As Boolean = False) As Object(,) Implements IESRecordset.GetRows
            If fromCurrent Then start += mPos
            Dim last As Integer = If(rows > 0, Math.Min(mRows.Count, start + rows), mRows.Count)
            Dim res(mNames.Length - 1, Math.Max(last - start, 0) - 1) As Object
            For r As Integer = start To last - 1
                For c As Integer = 0 To mNames.Length - 1
                    res(c, r - start) = If(TypeOf mRows(r)(c) Is DBNull, Nothing, mRows(r)(c))
                Next
            Next
            Return res
        End Function

        Public Sub Close() Implements IESRecordset.Close
            mRows = New List(Of Object())
            mPos = 0
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class
End Namespace
