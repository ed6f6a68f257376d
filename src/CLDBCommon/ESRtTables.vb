Namespace CLDBCommon
    ''' <summary>The data tables of a template, in order. Item takes an index or a table name.</summary>
    Public Class ESRtTables
        Inherits List(Of ESRtTable)
        Public RtId As String = ""

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ESRtTable
            Get
                Return Find(Function(t) String.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        Public Function ItemById(ByVal id As Integer) As ESRtTable
            Return Find(Function(t) t.Id = id)
        End Function

        Public Function ContainsId(ByVal id As Integer) As Boolean
            Return ItemById(id) IsNot Nothing
        End Function

        Public Overloads Function Remove(ByVal name As String) As Boolean
            Dim t As ESRtTable = Item(name)
            Return t IsNot Nothing AndAlso MyBase.Remove(t)
        End Function

        ''' <summary>
        ''' A field by id (number), by "table.field", or by table and field name.
        ''' </summary>
        Public Function FindFld(ByVal key As Object, Optional ByVal fldName As String = Nothing) As ESRtField
            If fldName IsNot Nothing Then
                Dim t As ESRtTable = Item(CStr(key))
                Return If(t Is Nothing, Nothing, t.Fields.Find(Function(f) String.Equals(f.Name, fldName, StringComparison.OrdinalIgnoreCase)))
            End If
            If IsNumeric(key) Then
                For Each t As ESRtTable In Me
                    Dim f As ESRtField = t.Fields.ItemById(CInt(key))
                    If f IsNot Nothing Then Return f
                Next
                Return Nothing
            End If
            Dim parts() As String = CStr(key).Split("."c)
            Return If(parts.Length = 2, FindFld(parts(0), parts(1)), Nothing)
        End Function

        ''' <summary>
        ''' Whether fields of different tables on one sheet cover a common cell; msg lists the pairs.
        ''' </summary>
        Public Function FldsOverlap(ByRef msg As String) As Boolean
            msg = ""
            Dim all As New List(Of KeyValuePair(Of ESRtTable, ESRtField))
            For Each t As ESRtTable In Me
                For Each f As ESRtField In t.Fields
                    If f.DataRng <> "" Then all.Add(New KeyValuePair(Of ESRtTable, ESRtField)(t, f))
                Next
            Next
            For i As Integer = 0 To all.Count - 1
                For j As Integer = i + 1 To all.Count - 1
                    Dim a As ESRtField = all(i).Value, b As ESRtField = all(j).Value
                    If all(i).Key Is all(j).Key OrElse all(i).Key.SheetId <> all(j).Key.SheetId Then Continue For
                    If a.Rf <= b.Rt AndAlso b.Rf <= a.Rt AndAlso a.Cf <= b.Ct AndAlso b.Cf <= a.Ct Then
                        msg &= If(msg = "", "", vbCrLf) & all(i).Key.Name & "." & a.Name & "[" & a.DataRng & "] - " & all(j).Key.Name & "." & b.Name & "[" & b.DataRng & "]"
                    End If
                Next
            Next
            Return msg <> ""
        End Function
    End Class
End Namespace
