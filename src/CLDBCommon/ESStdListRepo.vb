Namespace CLDBCommon
    ''' <summary>Reads, saves and runs standard lists.</summary>
    Public Class ESStdListRepo
        Inherits ESStdRepoBase

        Public Function GetOne(ByVal name As String) As ESStdList
            Return WithBaseTypes(LoadDef(Of ESStdList)(CESEnum_StdType.StdList, name))
        End Function

        Public Function GetOne(ByVal id As Integer) As ESStdList
            Return WithBaseTypes(LoadDef(Of ESStdList)(CESEnum_StdType.StdList, "", id))
        End Function

        ''' <summary>Gives each column the base type of its data-table field.</summary>
        Private Function WithBaseTypes(ByVal list As ESStdList) As ESStdList
            If list Is Nothing Then Return Nothing
            For Each f As CESType_ListFld In list.ListFlds
                Dim o As Object = Scalar("select BaseType from es_dtf where DtfId = ?", f.FldId)
                If o IsNot Nothing AndAlso Not IsDBNull(o) Then f.BaseType = CInt(o)
            Next
            Return list
        End Function

        Public Function Add(ByVal obj As ESStdList) As Boolean
            Return SaveDef(obj, CESEnum_StdType.StdList, True, obj.Ds.DtName)
        End Function

        Public Function Update(ByVal obj As ESStdList) As Boolean
            Return SaveDef(obj, CESEnum_StdType.StdList, False, obj.Ds.DtName)
        End Function

        Public Function CheckUnique(ByVal obj As ESStdList, ByRef info As String) As Boolean
            Return IsUnique(obj, CESEnum_StdType.StdList, info)
        End Function

        ''' <summary>
        ''' Runs the list: its columns (named by their captions) from its data table, filtered by the
        ''' table filter, the caller's ExpSpec and "qryFld like/= qryText", sorted by the columns'
        ''' orders (or sortFld), distinct when asked. pageSize above 0 returns page pageNo (from 1) and
        ''' totalRows is the count of all rows; pageSize 0 returns every row.
        ''' </summary>
        Public Function Execute(ByVal list As ESStdList, ByRef totalRows As Integer, ByVal pageSize As Integer, ByVal pageNo As Integer,
                                ByVal filterParams As cESParams, ByVal opts As Object, ByVal qryFld As String, ByVal qryText As String,
                                ByVal ordType As CESEnum_OrdType, ByVal rtId As String, ByVal kk As String, ByVal sortFld As String) As IESRecordset
            ClearErr()
            Try
                Dim cols As New List(Of String), ords As New List(Of String)
                For Each f As CESType_ListFld In list.ListFlds
                    Dim col As String = Q(RealField(f.FldId, f.FldName))
                    Dim capt As String = If(String.IsNullOrEmpty(f.DispName), f.FldName, f.DispName)
                    If list.Ds.UseIsNull Then col = "ifnull(" & col & ", '')"
                    cols.Add(col & " as " & Q(capt))
                    If f.OrdType = CESEnum_OrdType.Asc Then ords.Add(Q(capt))
                    If f.OrdType = CESEnum_OrdType.Desc Then ords.Add(Q(capt) & " desc")
                Next
                Dim where As New List(Of String), vals As New List(Of Object)
                If Not String.IsNullOrEmpty(list.Ds.DtFilter) Then where.Add("(" & list.Ds.DtFilter & ")")
                If Not String.IsNullOrEmpty(list.ExpSpec) Then where.Add("(" & list.ExpSpec & ")")
                If Not String.IsNullOrEmpty(qryFld) AndAlso Not String.IsNullOrEmpty(qryText) Then
                    If list.QryType = CESEnum_StdListQryType.DefaultEqual Then
                        where.Add(Q(qryFld) & " = ?") : vals.Add(qryText)
                    Else
                        where.Add(Q(qryFld) & " like ?") : vals.Add("%" & qryText & "%")
                    End If
                End If
                Dim inner As String = "select " & If(list.Distinct, "distinct ", "") & String.Join(", ", cols) &
                    " from " & Q(RealTable(list.Ds.DtId, list.Ds.DtName)) & If(where.Count > 0, " where " & String.Join(" and ", where), "")
                totalRows = CInt(Dba.ExecScalar("select count(*) from (" & inner & ") t", Params(vals)))
                Dim sql As String = "select * from (" & inner & ") t"
                If Not String.IsNullOrEmpty(sortFld) Then
                    sql &= " order by " & Q(sortFld) & If(ordType = CESEnum_OrdType.Desc, " desc", "")
                ElseIf ords.Count > 0 Then
                    sql &= " order by " & String.Join(", ", ords)
                End If
                If pageSize > 0 Then sql &= " limit " & pageSize & " offset " & (Math.Max(pageNo, 1) - 1) * pageSize
                Return Dba.ExecQuery(sql, Params(vals))
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function
    End Class
End Namespace
