Namespace CLDBCommon
    ''' <summary>Reads, saves and runs standard dropdowns.</summary>
    Public Class ESStdDropdownRepo
        Inherits ESStdRepoBase

        Public Function GetOne(ByVal name As String) As ESStdDropdown
            Return LoadDef(Of ESStdDropdown)(CESEnum_StdType.StdDropdown, name)
        End Function

        Public Function GetOne(ByVal id As Integer) As ESStdDropdown
            Return LoadDef(Of ESStdDropdown)(CESEnum_StdType.StdDropdown, "", id)
        End Function

        Public Function Add(ByVal obj As ESStdDropdown) As Boolean
            Return SaveDef(obj, CESEnum_StdType.StdDropdown, True, obj.Ds.DtName)
        End Function

        Public Function Update(ByVal obj As ESStdDropdown) As Boolean
            Return SaveDef(obj, CESEnum_StdType.StdDropdown, False, obj.Ds.DtName)
        End Function

        Public Function CheckUnique(ByVal obj As ESStdDropdown, ByRef info As String) As Boolean
            Return IsUnique(obj, CESEnum_StdType.StdDropdown, info)
        End Function

        ''' <summary>The values of the dropdown, one column "v": its fixed values in order, or the distinct values of its field.</summary>
        Public Function Execute(ByVal obj As ESStdDropdown) As IESRecordset
            ClearErr()
            Try
                If obj.Ds.DsType = 0 Then
                    If obj.ValSet.Count = 0 Then Return Dba.ExecQuery("select '' as v from dual where 1 = 0", New cESParams)
                    Dim vals As New List(Of Object)
                    For Each v As ESStdValItem In obj.ValSet
                        vals.Add(v.Val)
                    Next
                    Return Dba.ExecQuery(String.Join(" union all ", Enumerable.Repeat("select ? as v", vals.Count)), Params(vals))
                End If
                Dim vf As String = Q(RealField(obj.VFldId, obj.VFldName))
                Dim ofld As String = If(obj.OrderFldId = 0 AndAlso obj.OrderFldName = "", vf, Q(RealField(obj.OrderFldId, obj.OrderFldName)))
                Dim sql As String = "select " & vf & " as v from " & Q(RealTable(obj.Ds.DtId, obj.Ds.DtName)) & " where " & vf & " is not null"
                If Not String.IsNullOrEmpty(obj.Ds.DtFilter) Then sql &= " and (" & obj.Ds.DtFilter & ")"
                sql &= " group by " & vf & " order by min(" & ofld & ")" & If(obj.OrderType = CESEnum_OrdType.Desc, " desc", "")
                Return Dba.ExecQuery(sql, New cESParams)
            Catch ex As Exception
                SetErr(ex) : Return Nothing
            End Try
        End Function
    End Class
End Namespace
